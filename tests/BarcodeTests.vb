Imports ZXing

''' <summary>
''' The barcode preview as frmPrincipal.Dimensao draws it, read back with ZXing.Net, and the rules
''' the drawing rests on: the check digits ValCod adds, the GS1-128 text and the Code 128 sets.
''' </summary>
Public Class BarcodeTests

    ''' <summary>
    ''' The main window in image mode, loaded as a run of the program loads it (its start dialogs
    ''' are closed by Ui).
    ''' </summary>
    Private Shared Function Principal() As frmPrincipal
        Dim p As frmPrincipal = Ui.NovoPrincipal()
        p.Show()
        FlagTipoTrabalho = 0
        Return p
    End Function

    ''' <summary>Dimensao at 100%, black on white, caption in Arial 10 centred, no margin.</summary>
    Private Shared Function Preview(ByVal p As frmPrincipal, ByVal tipo As Integer, ByVal valor As String, ByVal altura As Double, ByVal largura As Double) As Bitmap
        p.Dimensao(largura, altura, 100, tipo, Color.Black, Color.White, True, "Arial", 10, FontStyle.Regular, 1, 0, altura, largura, valor, "")
        Return New Bitmap(p.picBarCode.Image)
    End Function

    ''' <summary>What a scanner reads from the image laid on white paper.</summary>
    Private Shared Function Ler(ByVal img As Bitmap, ByVal formato As BarcodeFormat) As Result
        Dim folha As New Bitmap(img.Width + 200, img.Height + 200)
        Using g As Graphics = Graphics.FromImage(folha)
            g.Clear(Color.White)
            g.DrawImage(img, 100, 100, img.Width, img.Height)
        End Using
        Dim leitor As New BarcodeReader()
        leitor.Options.TryHarder = True
        leitor.Options.AssumeGS1 = True
        leitor.Options.PossibleFormats = New List(Of BarcodeFormat) From {formato}
        Return leitor.Decode(folha)
    End Function

    <Fact>
    Public Sub Ean13PreviewKeepsTheDigitsAndAddsTheCheckDigit()
        Ui.Run(Sub()
                   Dim img = Preview(Principal(), 5, "789-1000 A 00001", 20, 40)
                   Assert.Equal("7891000000014", Ler(img, BarcodeFormat.EAN_13).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DataMatrixPreviewReadsBackAsTyped()
        Ui.Run(Sub()
                   Dim p = Principal()
                   ' 2D: X 30 mils, Y 3; the Data Matrix entry.
                   Dim img = Preview(p, 21, "BarraFacil2D Data Matrix sample", 3, 30)
                   Assert.Equal("BarraFacil2D Data Matrix sample", Ler(img, BarcodeFormat.DATA_MATRIX).Text)
                   Assert.Equal(CInt(p.BarCode2D.ImageWidth), img.Width)
               End Sub)
    End Sub

    <Fact>
    Public Sub Mod11AndDun14CheckDigits()
        Dim a As New AutenticarCodigo
        ' Interleaved 2 of 5 Mod 11: 4·2 + 3·3 + 2·4 + 1·5 = 30, 30 Mod 11 = 8, digit 3, padded even.
        Assert.Equal("012343", a.ValCod(3, "1234"))
        ' A remainder of 1 gives 0: 6·2 = 12, 12 Mod 11 = 1.
        Assert.Equal("60", a.ValCod(3, "6"))
        ' DUN 14: a typed check digit is dropped and recomputed.
        Assert.Equal("(01)01234567890128", a.ValCod(16, "1234567890125"))
    End Sub

    <Fact>
    Public Sub Gs1128EncodesFnc1AndLeavesTheBracketsOut()
        Ui.Run(Sub()
                   Dim p = Principal()
                   Dim img = Preview(p, 17, "(10)ABC123(21)XYZ", 20, 60)
                   ' ValCod puts Ì after the variable-length AI 10; the caption shows the brackets.
                   Assert.Equal("(10)ABC123Ì(21)XYZ", p.BarCode.Caption)
                   Assert.Equal("]C110ABC123" & ChrW(29) & "21XYZ", Ler(img, BarcodeFormat.CODE_128).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Code128SetFollowsValCodsLeadingCharacter()
        Ui.Run(Sub()
                   Dim p = Principal()
                   ' Entries 8, 9, 10 start in set A, B, C (start codes 103, 104, 105).
                   For Each caso In {({8, 103}), ({9, 104}), ({10, 105})}
                       Dim r = Ler(Preview(p, caso(0), "1234", 20, 50), BarcodeFormat.CODE_128)
                       Assert.Equal("1234", r.Text)
                       Assert.Equal(caso(1), CInt(r.RawBytes(0)))
                   Next
               End Sub)
    End Sub
End Class
