' Stand-in for the 2D barcode component Abcnet2dLib.Abcnet2d and for the namespaces
' Abcnet2dLib.Classes and Abcnet2dLib.Classes.CodigosTipo2D that the program imports. The
' symbols come from ZXing.Net's writers (PDF417, Data Matrix, QR Code, Aztec). No served
' writer makes Micro PDF417 or Micro QR: Micro PDF is drawn as a compact PDF417 of at most
' four data columns and Micro QR as a QR Code at error level L.
' Sizes: Xunit is the module width in mils (the program's "X (mils)"), Ymultiplier the
' height of a stacked (PDF417) row in modules, whatever the Unit. The Graphics given to Barcode
' is the device the image is for: its resolution turns mils into pixels, and the image carries
' that resolution, so it draws at its true size there.
Imports System.ComponentModel
Imports ZXing
Imports ZXing.Common
Imports Abcnet2dLib.Classes
Imports Abcnet2dLib.Classes.CodigosTipo2D

Namespace Abcnet2dLib

    Public Class Abcnet2d
        Inherits Component

        ''' <summary>The program's 2D entries; every name it uses has the number of its entry.</summary>
        Public Enum bCode
            ' PDF 417
            PDF_417_Compact_w_protect = 0
            bcDataMatrix = 0
            bDataMatrix = 0
            PDF417 = 0
            ' Micro PDF
            PDF_417_Compact_w_protect_w_macro = 1
            bcECC200Ascii = 1
            bPDF417 = 1
            MicroPDF417 = 1
            ' PDF Compact
            QrCode = 2
            Datamatrix_ECC_200 = 2
            bcMaxicode = 2
            bQrCode = 2
            ' Data Matrix
            DataMatrix = 3
            QRCode_ECC_200 = 3
            bcPDF417 = 3
            bAztec = 3
            ' QR Code
            DataBarStacked = 4
            Aztec_Code = 4
            bcCompositeC = 4
            bMaxicode = 4
            DotCode = 4
            ' Micro QR
            DataBarExpandedStacked = 5
            Maxicode = 5
            bcCompositeAB = 5
            bMicroPDF417 = 5
            ' Aztec
            PDF_417_2d = 6
            bcCodablockF = 6
            bAzcA = 6
            Aztec = 6
        End Enum

        Public Enum bStartMode
            bsmAutoCode = 0
            bsmEAN128a = 2
        End Enum

        Public Enum Start
            Automatico = 0
            SemIncremento = 2
        End Enum

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Caption As String = ""
        Public Property CodeType As bCode = bCode.DataMatrix
        ''' <summary>Kept as set: Xunit is in mils whatever the Unit.</summary>
        Public Property Unit As GraphicsUnit = GraphicsUnit.Millimeter
        Public Property Xunit As Single = 20
        Public Property Ymultiplier As Single = 3
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.White
        Public Property Mirror As Boolean
        ''' <summary>Size in pixels of the last image drawn.</summary>
        Public Property ImageWidth As Single
        Public Property ImageHeight As Single
        ''' <summary>0 when the last drawing succeeded, else 1 with the reason in Status.</summary>
        Public Property ErrorCode As Integer
        Public Property Status As String = ""
        ' Kept as set and checked by nothing.
        Public Property SerialNo As String = ""
        ' Kept as the program and its designers set them; the served writers choose their own
        ' start mode, columns, security level and aspect.
        Public Property StartMode As Integer
        Public Property CodeTypeValue As Integer
        Public Property AspectFlag As Integer
        Public Property AzFlag As Boolean
        Public Property AzMenu As Boolean
        Public Property AzRvideo As Boolean
        Public Property BorderWidth As Single
        Public Property ByteNumber As Integer
        Public Property Columns As Integer
        Public Property Flag As Boolean
        Public Property Orientation As Integer
        Public Property Reduction As Integer
        Public Property SecurityLevel As Integer
        Public Property String2 As String = ""

        ''' <summary>
        ''' Draws Caption as CodeType into a new image for the device of g, with the symbology's
        ''' quiet zone around it. Data the symbology cannot take gives a blank image and sets
        ''' ErrorCode and Status.
        ''' </summary>
        Public Function Barcode(ByVal g As Graphics) As Image
            Dim dpi As Single = Matriz2D.Resolucao(g)
            ' Xunit is in thousandths of an inch; a module is never narrower than a pixel.
            Dim modulo As Single = Math.Max(1.0F, Xunit * dpi / 1000.0F)
            Dim zona As Integer = 0
            Dim empilhado As Boolean = False
            Dim m As BitMatrix = Nothing
            ErrorCode = 0
            Status = ""
            Try
                m = Codificador2D.Codificar(CInt(CodeType), If(Caption, ""), zona, empilhado)
            Catch ex As Exception
                ErrorCode = 1
                Status = ex.Message
            End Try
            If m Is Nothing Then
                ' The size of the smallest QR Code, blank.
                Dim lado As Integer = CInt(Math.Ceiling(21 * modulo))
                ImageWidth = lado
                ImageHeight = lado
                Return Matriz2D.NovaImagem(lado, lado, dpi, BackColor)
            End If
            Dim alturaLinha As Single = If(empilhado, modulo * Math.Max(1.0F, Ymultiplier), modulo)
            Dim w As Integer = CInt(Math.Round((m.Width + 2 * zona) * modulo))
            Dim h As Integer = CInt(Math.Round(2 * zona * modulo + m.Height * alturaLinha))
            Dim bmp As Bitmap = Matriz2D.NovaImagem(w, h, dpi, BackColor)
            Using gr As Graphics = Graphics.FromImage(bmp), pincel As New SolidBrush(ForeColor)
                If Mirror Then gr.Transform = Matriz2D.Espelho(w)
                Matriz2D.Pintar(gr, m, zona * modulo, zona * modulo, modulo, alturaLinha, pincel)
            End Using
            ImageWidth = w
            ImageHeight = h
            Return bmp
        End Function

    End Class

End Namespace

Namespace Abcnet2dLib.Classes

    ''' <summary>Paints module matrices into images, for the 2D and the linear component.</summary>
    Public NotInheritable Class Matriz2D

        ''' <summary>Pixels per inch of the image: the device's.</summary>
        Friend Shared Function Resolucao(ByVal g As Graphics) As Single
            If g Is Nothing Then Return 96.0F
            Return g.DpiX
        End Function

        ''' <summary>How many pixels of a dpi image one Unit is.</summary>
        Friend Shared Function PixelsPorUnidade(ByVal unidade As GraphicsUnit, ByVal dpi As Single) As Single
            Select Case unidade
                Case GraphicsUnit.Millimeter : Return dpi / 25.4F
                Case GraphicsUnit.Inch : Return dpi
                Case GraphicsUnit.Point : Return dpi / 72.0F
                Case GraphicsUnit.Document : Return dpi / 300.0F
                Case Else : Return 1.0F
            End Select
        End Function

        ''' <summary>Draws right to left over an image w pixels wide (Mirror).</summary>
        Friend Shared Function Espelho(ByVal w As Integer) As Drawing2D.Matrix
            Return New Drawing2D.Matrix(-1, 0, 0, 1, w, 0)
        End Function

        Friend Shared Function NovaImagem(ByVal w As Integer, ByVal h As Integer, ByVal dpi As Single, ByVal fundo As Color) As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, w), Math.Max(1, h))
            bmp.SetResolution(dpi, dpi)
            Using gr As Graphics = Graphics.FromImage(bmp)
                gr.Clear(fundo)
            End Using
            Return bmp
        End Function

        ''' <summary>
        ''' Fills the dark modules of m, each largura × altura pixels from (x0, y0); module edges
        ''' fall on whole pixels, so fractional module sizes keep the symbol's proportions.
        ''' </summary>
        Friend Shared Sub Pintar(ByVal g As Graphics, ByVal m As BitMatrix, ByVal x0 As Single, ByVal y0 As Single, ByVal largura As Single, ByVal altura As Single, ByVal pincel As Brush)
            For y As Integer = 0 To m.Height - 1
                Dim topo As Integer = CInt(Math.Round(y0 + y * altura))
                Dim fundo As Integer = CInt(Math.Round(y0 + (y + 1) * altura))
                Dim x As Integer = 0
                While x < m.Width
                    If m(x, y) Then
                        Dim fim As Integer = x
                        While fim < m.Width AndAlso m(fim, y)
                            fim += 1
                        End While
                        Dim esq As Integer = CInt(Math.Round(x0 + x * largura))
                        Dim dir As Integer = CInt(Math.Round(x0 + fim * largura))
                        g.FillRectangle(pincel, esq, topo, dir - esq, fundo - topo)
                        x = fim
                    Else
                        x += 1
                    End If
                End While
            Next
        End Sub

    End Class

End Namespace

Namespace Abcnet2dLib.Classes.CodigosTipo2D

    ''' <summary>Turns a 2D entry number and its data into the symbol's modules, through ZXing.Net.</summary>
    Public NotInheritable Class Codificador2D

        ''' <summary>
        ''' The modules of texto as symbology tipo (Abcnet2d.bCode), without quiet zone; zona gets
        ''' the quiet zone in modules and empilhado tells a stacked symbol (rows one module high).
        ''' Throws when the data cannot be encoded.
        ''' </summary>
        Friend Shared Function Codificar(ByVal tipo As Integer, ByVal texto As String, ByRef zona As Integer, ByRef empilhado As Boolean) As BitMatrix
            Dim dicas As New Dictionary(Of EncodeHintType, Object)
            dicas(EncodeHintType.MARGIN) = 0
            Dim formato As BarcodeFormat
            empilhado = False
            Select Case tipo
                Case 0, 1, 2
                    ' PDF417; 1 (Micro PDF) and 2 (PDF Compact) are compact PDF417, Micro PDF
                    ' within the four data columns Micro PDF417 has.
                    formato = BarcodeFormat.PDF_417
                    dicas(EncodeHintType.PDF417_ASPECT_RATIO) = ZXing.PDF417.Internal.PDF417AspectRatio.A1
                    If tipo > 0 Then dicas(EncodeHintType.PDF417_COMPACT) = True
                    If tipo = 1 Then dicas(EncodeHintType.PDF417_DIMENSIONS) = New ZXing.PDF417.Internal.Dimensions(1, 4, 3, 90)
                    zona = 2
                    empilhado = True
                Case 3
                    formato = BarcodeFormat.DATA_MATRIX
                    zona = 1
                Case 4, 5
                    ' 5 (Micro QR) takes the smallest QR Code, error level L.
                    formato = BarcodeFormat.QR_CODE
                    dicas(EncodeHintType.ERROR_CORRECTION) = If(tipo = 5, ZXing.QrCode.Internal.ErrorCorrectionLevel.L, ZXing.QrCode.Internal.ErrorCorrectionLevel.M)
                    zona = 4
                Case 6
                    formato = BarcodeFormat.AZTEC
                    zona = 1
                Case Else
                    Throw New ArgumentException("Unknown 2D code type " & tipo & ".")
            End Select
            If texto = "" Then Throw New ArgumentException("No data to encode.")
            Return New MultiFormatWriter().encode(texto, formato, 0, 0, dicas)
        End Function

    End Class

End Namespace
