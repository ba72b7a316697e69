''' <summary>
''' Image mode's Save image (cmdSalvar, answered in Mono's own save dialog) in each format, and
''' Barcode, Check reading (frmLeitura) on a readable and on a too small EAN 13.
''' </summary>
Public Class ImagemTests

    ''' <summary>The main window as the program loads it, in image mode, EAN 13 of the given width (mm).</summary>
    Private Shared Function Principal(ByVal largura As Integer, ByVal valor As String) As frmPrincipal
        Ui.NovoPrincipal().Show()
        FlagTipoTrabalho = 0
        With g_frmPrincipal
            ' Choosing EAN 13 again writes its type into temp2.xml, which frmLeitura reads.
            .cboSimbologias.SelectedIndex = 4
            .cboSimbologias.SelectedIndex = 5
            .numLargura.Value = largura
            .txtValor.Text = valor
        End With
        Return g_frmPrincipal
    End Function

    ''' <summary>
    ''' Finds cmdSalvar by name through every nested container. If no control has that name,
    ''' indexing the empty result throws.
    ''' </summary>
    Private Shared Sub Salvar(ByVal p As frmPrincipal)
        DirectCast(p.Controls.Find("cmdSalvar", True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub SaveImageWritesEachFormatWhereTheDialogSays()
        ' A fresh, empty folder each run, so the listing below sees only the files this test
        ' saves.
        Dim pasta As String = Path.Combine(Path.GetTempPath(), "imagem-teste")
        If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
        Directory.CreateDirectory(pasta)
        Dim tamanho As Size
        Ui.Fechados.Clear()
        Try
            Ui.Run(Sub()
                       Dim p = Principal(30, "789123456789")
                       For tipo As Integer = 0 To 4
                           ' The handler reads t, a copy made on this pass, so each Save As picks
                           ' its own pass's file type.
                           Dim t As Integer = tipo
                           ' As a user: the type of file (the dialog lists the folder again, so
                           ' Ui comes back a second later), then the name, then Save.
                           Ui.Responder = Function(f As Form)
                                              If f.Text <> "Save As" Then Return False
                                              Dim combos = f.Controls.OfType(Of ComboBox)()
                                              ' The file-type box is the combo with an item
                                              ' starting with TIFF. Passes 0 to 4 select its first
                                              ' five entries.
                                              Dim tipos = combos.First(Function(c) c.Items.Cast(Of Object)().Any(Function(item) item.ToString().StartsWith("TIFF")))
                                              If tipos.SelectedIndex <> t Then
                                                  tipos.SelectedIndex = t
                                                  Return True
                                              End If
                                              ' The editable (DropDown) combo is the name box. The
                                              ' name has no extension, so each file's extension
                                              ' comes from the chosen type.
                                              combos.First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.Combine(pasta, "code")
                                              f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                              Return True
                                          End Function
                           Salvar(p)
                       Next
                       ' The drawn barcode's size, which the saved images and the PDF scale are
                       ' checked against.
                       tamanho = p.picImage.Image.Size
                   End Sub)
        Finally
            Ui.Responder = Nothing
        End Try
        Assert.Equal(5, Ui.Fechados.Where(Function(m) m = "Ok: File created").Count())
        ' GetFiles returns names in no set order, so they are sorted to match this list. Five
        ' distinct extensions show that each type wrote a different format.
        Assert.Equal({"code.jpg", "code.pcx", "code.pdf", "code.png", "code.tif"},
                     Directory.GetFiles(pasta).Select(Function(a) Path.GetFileName(a)).OrderBy(Function(a) a))
        ' Each image at the size drawn, and the PCX holding the PNG's pixels.
        Dim png As Bitmap = Nothing
        For Each ext In {"tif", "jpg", "png"}
            Dim b As New Bitmap(Path.Combine(pasta, "code." & ext))
            Assert.Equal(tamanho, b.Size)
            If ext = "png" Then png = b
        Next
        Dim pcx = File.ReadAllBytes(Path.Combine(pasta, "code.pcx"))
        ' PCX stores the last x and y inclusively, so an image 300 wide holds 299 and the +1
        ' restores the width.
        Dim w = BitConverter.ToUInt16(pcx, 8) + 1, h = BitConverter.ToUInt16(pcx, 10) + 1
        Dim porLinha = BitConverter.ToUInt16(pcx, 66)
        ' Manufacturer 10, version 5, encoding 1 (RLE) and 8 bits per pixel. Byte 65 is the plane
        ' count, 3 for separate R, G and B planes.
        Assert.Equal({10, 5, 1, 8}, pcx.Take(4).Select(Function(x) CInt(x)))
        Assert.Equal(3, CInt(pcx(65)))
        Assert.Equal(tamanho, New Size(w, h))
        Dim dados As New List(Of Byte)
        ' Pixel data follows the 128-byte header. A byte of C0 or above is a repeat count, in its
        ' low six bits, for the next byte. Any other byte stands for itself once.
        Dim i = 128
        While i < pcx.Length
            Dim n = 1
            If pcx(i) >= &HC0 Then n = pcx(i) And &H3F : i += 1
            dados.AddRange(Enumerable.Repeat(pcx(i), n)) : i += 1
        End While
        ' Every decoded byte must fall within h rows of three planes, each porLinha bytes wide.
        Assert.Equal(h * 3 * porLinha, dados.Count)
        For y = 0 To h - 1 Step 7
            For x = 0 To w - 1 Step 3
                Dim c = png.GetPixel(x, y)
                ' Each row holds red, then green, then blue. With porLinha 400, pixel (3, 7) reads
                ' red at 21*400+3 = 8403, green at 8803 and blue at 9203. Steps of 7 and 3 sample
                ' a grid.
                Assert.Equal({c.R, c.G, c.B}, {dados((y * 3) * porLinha + x), dados((y * 3 + 1) * porLinha + x), dados((y * 3 + 2) * porLinha + x)})
            Next
        Next
        Dim pdf = File.ReadAllText(Path.Combine(pasta, "code.pdf"))
        Assert.StartsWith("%PDF-", pdf)
        Assert.Contains("/Subtype/Image", pdf)
        ' On the page the barcode measures what the PNG's pixels do at PDpi (points are 1/72 inch).
        Dim pagina = PdfSharp.Pdf.IO.PdfReader.Open(Path.Combine(pasta, "code.pdf"), PdfSharp.Pdf.IO.PdfDocumentOpenMode.ReadOnly).Pages(0)
        Dim conteudo = Text.Encoding.ASCII.GetString(pagina.Contents.CreateSingleContent().Stream.UnfilteredValue)
        ' In the page content, "a b c d e f cm" sets the matrix the image is drawn with, and a and
        ' d are its width and height in points.
        Dim escala = Text.RegularExpressions.Regex.Match(conteudo, "([\d.]+) 0 0 ([\d.]+) [\d.]+ [\d.]+ cm")
        ' Precision 1 compares to one decimal place. For example, 600 pixels at 300 dpi would be
        ' 600*72/300 = 144 points.
        Assert.Equal(tamanho.Width * 72 / PDpi, Double.Parse(escala.Groups(1).Value, Globalization.CultureInfo.InvariantCulture), 1)
        Assert.Equal(tamanho.Height * 72 / PDpi, Double.Parse(escala.Groups(2).Value, Globalization.CultureInfo.InvariantCulture), 1)
    End Sub

    <Fact>
    Public Sub SaveImageWithNoValueAsksForIt()
        Dim dialogo As Boolean = False
        Ui.Responder = Function(f As Form)
                           ' OrElse keeps the flag True once any form titled Save As appears.
                           ' Returning False leaves every form to Ui.
                           dialogo = dialogo OrElse f.Text = "Save As"
                           Return False
                       End Function
        Try
            Ui.Run(Sub()
                       Dim p = Principal(30, "")
                       Salvar(p)
                       ' An empty value is refused before any dialog, and the message goes on
                       ' txtValor.
                       Assert.Equal("Required field.", p.ErrorProvider1.GetError(p.txtValor))
                   End Sub)
        Finally
            Ui.Responder = Nothing
        End Try
        Assert.False(dialogo)
    End Sub

    <Fact>
    Public Sub CheckReadingReadsAReadableBarcodeOnly()
        ' The second run overwrites the first answer, so its assert passes only if that dialog
        ' gave a new one.
        Dim resposta As String = Nothing
        Ui.Responder = Function(f As Form)
                           Dim leitura = TryCast(f, frmLeitura)
                           If leitura Is Nothing Then Return False
                           ' Verify fills txtResposta, which is copied before Close. Returning
                           ' True tells Ui the form was handled.
                           leitura.cmdVerificar.PerformClick()
                           resposta = leitura.txtResposta.Text
                           leitura.Close()
                           Return True
                       End Function
        Try
            Ui.Run(Sub() Principal(40, "789123456789").VerificarLeituraToolStripMenuItem.PerformClick())
            Assert.StartsWith("Your bar code was scanned and read.", resposta)
            ' 8 mm leaves less than a pixel at 300 dpi for each of EAN 13's 95 modules.
            Ui.Run(Sub() Principal(8, "789123456789").VerificarLeituraToolStripMenuItem.PerformClick())
            Assert.StartsWith("Unable to read the barcode.", resposta)
        Finally
            Ui.Responder = Nothing
        End Try
    End Sub

End Class
