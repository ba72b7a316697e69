' Stand-in for Atalasoft.Barcoding (the barcode reader): BarReader, ReadOpts, Symbologies,
' Directions and BarCode, reading through ZXing.Net. The program picks a member by its combo entry,
' and each member reads that entry's family of symbols (listed at Familias). Code 11 (Ean8) has no
' reader in ZXing.Net, so nothing is read for it.
Imports Atalasoft.Imaging
Imports ZXing

Namespace Atalasoft.Barcoding

    Public Enum Symbologies
        Code128
        Datamatrix
        DataBarOmnidirectional
        DataBarExpanded
        DataBarStacked
        Ean8
        Code39
        UpcA
        CodeInterleaved2Of5
        Maxicode
        Code93
        PDF417
        Aztec
    End Enum

    ''' <summary>East reads the image as it is, West turned half round.</summary>
    Public Enum Directions
        East
        West
    End Enum

    Public Class ReadOpts
        Public Direction As Directions
        Public Symbology As Symbologies
    End Class

    ''' <summary>One barcode found.</summary>
    Public Class BarCode
        Friend Sub New()
        End Sub
    End Class

    Public Class BarReader
        Private ReadOnly Imagem As AtalaImage

        Public Sub New(ByVal image As AtalaImage)
            Imagem = image
        End Sub

        ' In the order of Symbologies, with the combo entries that use each member.
        Private Shared ReadOnly Familias As BarcodeFormat()() = {
            New BarcodeFormat() {BarcodeFormat.CODE_39},        ' Code128: 0, 1 Code 39
            New BarcodeFormat() {BarcodeFormat.ITF},            ' Datamatrix: 2, 3 Interleaved 2 of 5, 15 ITF-14
            New BarcodeFormat() {BarcodeFormat.EAN_8},          ' DataBarOmnidirectional: 4 EAN 8
            New BarcodeFormat() {BarcodeFormat.EAN_13},         ' DataBarExpanded: 5 EAN 13
            New BarcodeFormat() {BarcodeFormat.UPC_A},          ' DataBarStacked: 6 UPC A
            New BarcodeFormat() {},                             ' Ean8: 7 Code 11
            New BarcodeFormat() {BarcodeFormat.CODE_128},       ' Code39: 8-11 Code 128, 16, 17 GS1-128
            New BarcodeFormat() {BarcodeFormat.CODABAR},        ' UpcA: 12 Codabar
            New BarcodeFormat() {BarcodeFormat.CODE_93},        ' CodeInterleaved2Of5: 13, 14 Code 93
            New BarcodeFormat() {BarcodeFormat.PDF_417},        ' Maxicode: 18-20 PDF417
            New BarcodeFormat() {BarcodeFormat.DATA_MATRIX},    ' Code93: 21 Data Matrix
            New BarcodeFormat() {BarcodeFormat.QR_CODE},        ' PDF417: 22, 23 QR
            New BarcodeFormat() {BarcodeFormat.AZTEC}}          ' Aztec: 24 Aztec

        Public Function ReadBars(ByVal options As ReadOpts) As BarCode()
            Dim formatos = Familias(options.Symbology)
            If formatos.Length = 0 Then Return New BarCode() {}
            ' The image is read as it lies on white paper: a white border gives the symbol its quiet
            ' zone where it is drawn right to the edge.
            Dim borda = Math.Max(Imagem.Width, Imagem.Height) \ 8 + 8
            Using bmp As New Bitmap(Imagem.Width + 2 * borda, Imagem.Height + 2 * borda)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.DrawImage(Imagem.Bitmap, borda, borda, Imagem.Width, Imagem.Height)
                End Using
                If options.Direction = Directions.West Then bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Dim leitor As New BarcodeReader()
                leitor.AutoRotate = False
                leitor.Options.TryHarder = True
                leitor.Options.PossibleFormats = formatos
                ' Interleaved 2 of 5 of any length: ZXing reads 2 and 4 digits only when asked to.
                leitor.Options.AllowedLengths = {2, 4, 6, 8, 10, 12, 14}
                Dim lidos = leitor.DecodeMultiple(bmp)
                If lidos Is Nothing Then Return New BarCode() {}
                Return lidos.Select(Function(r) New BarCode()).ToArray()
            End Using
        End Function
    End Class

End Namespace
