Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Win32
Imports Atalasoft.Imaging.WinControls
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.Codec
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing


Partial Public Class frmPrincipal
Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ' -------------------------------------------------------------------------------
    ' cmdSalvar_Click: Salva o código de barras gerado. A imagem gerada pode ser TIFF ou PDF
    ' -------------------------------------------------------------------------------
    Private Sub cmdSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalvar.Click
        Dim bmSource As Bitmap
        Dim bmSource1 As Bitmap
        Dim bm1 As Bitmap
        Dim tb1 As TextureBrush
        Dim g2 As Graphics

        ' Clears an earlier error icon before the field is checked again.
        ErrorProvider1.SetError(txtValor, "")

        ' Checa campo obrigatorio
        If txtValor.Text = "" Then
            ErrorProvider1.SetError(txtValor, "Required field.")
            Exit Sub
        End If

        ' FlagTipoTrabalho 0 saves a barcode image and 1 saves a label design. Any other value
        ' does nothing.
        Select Case FlagTipoTrabalho

            Case 0
                ' Novo trabalho - código de barras
                Dim DialogoSalvar As New SaveFileDialog
                Dim Folder As String
                Dim GraphVar As Graphics
                Dim hrt As HiResTimer
                Dim iH1 As Integer
                Dim iW1 As Integer
                Dim XW As Double
                Dim YH As Double
                Dim SaveName As Integer
                Dim Extension As Integer
                Dim ExtensionName As String
                Dim ExtensionType As String
                Dim iH2 As Double
                Dim iW2 As Double

                DialogoSalvar.AddExtension = True
                ' There is no overwrite warning, so a file that already exists under the chosen
                ' name is replaced.
                DialogoSalvar.OverwritePrompt = False

                ' Only 1D codes get the typed value as the default file name.
                If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                    ' Codigos de Barras 1D
                    DialogoSalvar.FileName = txtValor.Text
                    ' Nome padrão para o arquvio (Não é abrir o arquivo)
                End If

                ' Filtros existentes
                DialogoSalvar.Filter = "TIFF (*.tif)|*.tif|JPEG (*.jpg)|*.jpg|PNG (*.png)|*.png|" & _
                                        "PCX (*.pcx)|*.pcx|PDF (*.pdf)|*.pdf"

                If DialogoSalvar.ShowDialog = DialogResult.OK Then

                    If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                        ' Codigos de Barras 1D

                        ' Tamanho da imagem final em milímetros
                        iW2 = Convert.ToDouble(numLargura.Value) / 25.4
                        ' Millimetres divided by 25.4 give inches, and inches times PDpi give
                        ' pixels, rounded into the Integer. For example, 50.8 mm at 300 dpi is 2
                        ' in, which is 600 px.
                        iH2 = Convert.ToDouble(numAltura.Value) / 25.4

                        ' Largura lógica da imagem em pixels
                        iW1 = iW2 * PDpi

                        ' Altura lógica da imagem em pixels
                        iH1 = iH2 * PDpi

                    Else
                        ' Codigos de Barras 2D

                        ' Tamanho da imagem final em pixels
                        iW2 = Convert.ToDouble(numLargura.Value) / 0.001
                        iH2 = Convert.ToDouble(numAltura.Value) / 0.001

                        ' Largura lógica da imagem em pixels
                        iW1 = iW2 * PDpi

                        ' Altura lógica da imagem em pixels
                        iH1 = iH2 * PDpi

                    End If

                    GraphVar = picBarCode.CreateGraphics

                    If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                        ' Codigos de Barras 1D de Alta densidade
                        BarCode.SerialNo = BarSerial
                        BarCode.Unit = GraphicsUnit.Pixel
                        BarCode.BarcodeWidth = iW1
                        BarCode.BarcodeHeight = iH1
                        BarCode.ForeColor = BarCode.ForeColor
                        BarCode.BackColor = BarCode.BackColor

                    Else
                        ' Codigos de Barras 2D 
                        BarCode2D.SerialNo = BarSerial2
                        BarCode2D.Unit = GraphicsUnit.Pixel

                        ' For 2D, the width and height fields go as whole numbers into Xunit and
                        ' Ymultiplier. The output pixel size is then read from ImageWidth and
                        ' ImageHeight.
                        iW1 = CType(numLargura.Value, Integer)
                        iH1 = CType(numAltura.Value, Integer)

                        BarCode2D.Xunit = iW1
                        BarCode2D.Ymultiplier = iH1
                        BarCode2D.ForeColor = BarCode2D.ForeColor
                        BarCode2D.BackColor = BarCode2D.BackColor

                    End If

                    Dim fas As New AutenticarCodigo

                    picImage.Image = Nothing

                    Dim wTexto As String = txtValor.Text
                    ' buc and ValCod both receive the combo index, so the Case numbers below must
                    ' stay the same as the combo positions.
                    Dim varCodigo As String = buc(cboSimbologias.SelectedIndex)

                    ' The cases drive BarCode for indices 0 to 17 and BarCode2D for 18 to 24. The
                    ' 1D/2D tests against PUltimoCod1D only agree with them when it is 17. The
                    ' combo order must follow the same numbering.
                    Select Case cboSimbologias.SelectedIndex
                        Case 0
                            ' UPC A
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcUPCA
                            BarCode.AutoCheckdigit = False
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(0, varCodigo)
                        Case 1
                            ' EAN 13
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcEAN13
                            BarCode.AutoCheckdigit = False
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(1, varCodigo)
                        Case 2
                            ' ISBN
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcEAN13plus2
                            BarCode.AutoCheckdigit = False
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(2, varCodigo)
                        Case 3
                            ' ISSN
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcEAN13plus2
                            BarCode.AutoCheckdigit = False
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(3, varCodigo)
                        Case 4
                            ' GTIN14(ITF 14)
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcITF
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = True
                            BarCode.Caption = fas.ValCod(4, varCodigo)
                        Case 5
                            ' UCC SERIAL SHIPPING
                            ' Codigo Interleaved
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcSUPP2plus5
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = True
                            BarCode.Caption = fas.ValCod(5, varCodigo)
                        Case 6
                            ' Codigo AZTEC
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcOnecode
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = True
                            BarCode.Caption = fas.ValCod(6, varCodigo)
                        Case 7
                            ' CODE 128
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcPDF417
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(7, varCodigo)
                        Case 8
                            ' CODE 128A
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode128
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(8, varCodigo)
                        Case 9
                            ' CODE 128B
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode128
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(9, varCodigo)
                        Case 10
                            ' CODE 128C
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode128
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(10, varCodigo)
                        Case 11
                            ' SSCC 18
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode128
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(11, varCodigo)
                        Case 12
                            ' Code 39
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode39Ext
                            BarCode.AutoCheckdigit = False
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(12, varCodigo)
                        Case 13
                            ' Code 39MOD43
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode39
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(13, varCodigo)
                        Case 14
                            ' Code93
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCode93Ext
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(14, varCodigo)
                        Case 15
                            ' 2 de 5 NR MOD10
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcI2of5
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = True
                            BarCode.Caption = fas.ValCod(15, varCodigo)
                            ' Code Codabar
                        Case 16
                            ' bcCodabarB
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCodabarB
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(16, varCodigo)
                        Case 17
                            ' Codabar A
                            BarCode.CodeType = AbcnetLib.Abcnet.bCode.bcCodabarB
                            BarCode.AutoCheckdigit = True
                            BarCode.ShowCheckdigit = False
                            BarCode.Caption = fas.ValCod(17, varCodigo)
                        Case 18
                            ' Data Matrix - Code200
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmAutoCode
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcDataMatrix
                            BarCode2D.Caption = fas.ValCod(18, varCodigo)
                        Case 19
                            ' Data Matrix - Ascii
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmAutoCode
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcECC200Ascii
                            BarCode2D.Caption = fas.ValCod(19, varCodigo)
                        Case 20
                            ' MaxiCode
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmAutoCode
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcMaxicode
                            BarCode2D.Caption = fas.ValCod(20, varCodigo)
                        Case 21
                            ' PDF417
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmAutoCode
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcPDF417
                            BarCode2D.Caption = fas.ValCod(21, varCodigo)
                        Case 22
                            ' Ucc Composta C
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmEAN128a
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcCompositeC
                            BarCode2D.Caption = fas.ValCod(22, varCodigo)
                        Case 23
                            ' Ucc Composta AB
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmEAN128a
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcCompositeAB
                            BarCode2D.Caption = fas.ValCod(23, varCodigo)
                        Case 24
                            ' Codablock F
                            BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.bStartMode.bsmAutoCode
                            BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bcCodablockF
                            BarCode2D.Caption = fas.ValCod(24, varCodigo)
                    End Select

                    If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                        ' Codigos de Barras 1D
                        If chkLegenda.Checked Then
                            ' Mostra legenda
                            BarCode.ShowText = True

                            Dim pFont As Font
                            ' The legend size from numTamanhoFonte is rounded to whole points. The
                            ' style comes from FontEditFonte.Font, which
                            ' FontEditFonte_SelectedIndexChanged resets to Regular.
                            pFont = New Font(FontEditFonte.Text, CType(numTamanhoFonte.Value, Integer), FontEditFonte.Font.Style)
                            BarCode.Font = pFont

                            ' Alinhamento do Conteúdo
                            Select Case Alinhamento
                                ' Alinhamento 0, 1 and 2 map to Near, Center and Far. Any other
                                ' value leaves TextAlign as it was.
                                Case 0
                                    BarCode.TextAlign = StringAlignment.Near
                                Case 1
                                    BarCode.TextAlign = StringAlignment.Center
                                Case 2
                                    BarCode.TextAlign = StringAlignment.Far
                            End Select
                        Else
                            ' Não mostra legenda
                            BarCode.ShowText = False
                        End If

                        ' Imprime o código de barras
                        If PEspelhar Then
                            BarCode.Mirror = True
                        Else
                            BarCode.Mirror = False
                        End If
                        BarCode.MarginSize = Margem

                        ' Mostrar indicador ?
                        If FlagIndicador Then
                            BarCode.Indicators = True
                        Else
                            BarCode.Indicators = False
                        End If

                        ' Borda
                        If FlagBorda Then
                            ' Sim
                            BarCode.BothBearers = True
                            BarCode.BearerSize = PExpessuraBorda
                        Else
                            ' Não
                            BarCode.BothBearers = False
                            ' With bearers off, the size is set to zero so an earlier thickness is
                            ' not kept.
                            BarCode.BearerSize = 0.0F
                        End If
                        ' The code below reads the rendered image back from picBarCode.Image.
                        picBarCode.Image = BarCode.Barcode(GraphVar)

                    Else
                        ' Codigos de Barras 2D
                        If PEspelhar Then
                            BarCode2D.Mirror = True
                        Else
                            BarCode2D.Mirror = False
                        End If
                        picBarCode.Image = BarCode2D.Barcode(GraphVar)
                    End If

                    Dim srcImg As Bitmap
                    bmSource1 = Nothing

                    Try
                        ' Tratamento feio devido a uma falha de memória do VB.Net
                        hrt = New HiResTimer()

                        Console.WriteLine("{0} {1}", hrt.HasHiResCounter, hrt.Frequency)
                        hrt.StartTimer()
                        ' 1D output is rescaled to the pixel size computed from millimetres. 2D
                        ' keeps the size the library reports.
                        If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                            ' Codigos de Barras 1D
                            srcImg = New Bitmap(picBarCode.Image, iW1, iH1)
                        Else
                            ' Codigos de Barras 2D

                            srcImg = New Bitmap(picBarCode.Image, CType(BarCode2D.ImageWidth, Integer), CType(BarCode2D.ImageHeight, Integer))

                            ' Convertendo de pixel para milímetros
                            YH = 0.084667 * (BarCode2D.ImageHeight)
                            ' 0.084667 mm is 25.4 / 300, the size of one pixel at 300 dpi. For
                            ' example, 600 px gives 50.8 mm.
                            XW = 0.084667 * (BarCode2D.ImageWidth)
                        End If

                        ' DrawImage(image, x, y) draws at the image's physical size. Giving srcImg
                        ' the same resolution as bmSource copies it one pixel to one pixel.
                        srcImg.SetResolution(PDpi, PDpi)
                        ' A 24bpp bitmap has no alpha channel, so clearing it and drawing onto it
                        ' flattens any transparency onto the background colour.
                        If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                            ' Codigos de Barras 1D
                            bmSource = New Bitmap(iW1, iH1, Imaging.PixelFormat.Format24bppRgb)
                        Else
                            ' Codigos de Barras 2D
                            bmSource = New Bitmap(CInt(BarCode2D.ImageWidth), CInt(BarCode2D.ImageHeight), Imaging.PixelFormat.Format24bppRgb)
                        End If
                        bmSource.SetResolution(PDpi, PDpi)

                        Dim grSource As Graphics = Graphics.FromImage(bmSource)
                        grSource.Clear(BarCode.BackColor)
                        grSource.DrawImage(srcImg, 0, 0) ' upper-left corner

                        ' Gerar linha de impacto
                        If BarSerial = "" Then
                            Dim hBrush As Drawing2D.HatchBrush
                            Dim rDiamondRect As Rectangle
                            Dim corFundoHachura As Color
                            If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                                ' The hatch covers the lower half: the rectangle starts at half
                                ' the height and runs past the bottom edge, where drawing is
                                ' clipped. corFundoHachura is never assigned, so it is the default
                                ' Color with all components zero and only the hatch lines show.
                                hBrush = New Drawing2D.HatchBrush( _
                                Drawing2D.HatchStyle.DiagonalCross, BarCode.ForeColor, corFundoHachura)
                                rDiamondRect = New Rectangle(0, CInt(iH1 / 2), iW1, iH1)
                            Else
                                hBrush = New Drawing2D.HatchBrush( _
                                Drawing2D.HatchStyle.DiagonalCross, BarCode2D.ForeColor, corFundoHachura)
                                rDiamondRect = New Rectangle(0, CInt(BarCode2D.ImageHeight / 2), BarCode2D.ImageWidth, BarCode2D.ImageHeight)
                            End If

                            grSource.FillRectangle(hBrush, rDiamondRect)

                        End If

                        grSource.Dispose()

                        srcImg.Dispose()

                        hrt.StopTimer()

                        Dim Num As String
                        Dim DirExistente As String
                        Num = String.Format("{0}", hrt.ElapsedTime)
                        Folder = System.Windows.Forms.Application.StartupPath & "/temp/"
                        DirExistente = Folder & Num

                        ' The temporary file goes in the temp folder under the startup path, named
                        ' with the elapsed timer value. That folder must already exist for Save to
                        ' succeed.
                        bmSource.Save(DirExistente, Imaging.ImageFormat.Tiff)

                        ' Image.FromFile keeps the file open for as long as picImage holds this
                        ' image.
                        picImage.Image = Image.FromFile(System.Windows.Forms.Application.StartupPath & "/temp/" & Num)
                        ' AutoSize, as Windows does it; Mono leaves a hidden picture box at its old size.
                        picImage.Size = picImage.Image.Size

                        bmSource.Dispose()
                        bmSource = Nothing
                        ' Tratamento feio acima !!!

                        ' Para PDF gerar em 300 dpi
                        bmSource1 = New Bitmap(picImage.Width, picImage.Height)

                        ' The texture brush fills the whole picImage area from the origin.
                        ' bmSource1 therefore takes the picture box size, not the barcode's own
                        ' size.
                        bm1 = New Bitmap(picImage.Image)
                        tb1 = New TextureBrush(bm1)
                        g2 = Graphics.FromImage(bmSource1)

                        g2.Clear(BarCode.BackColor)
                        g2.FillRectangle(tb1, 0, 0, picImage.Width, picImage.Height)

                        ' XGraphics.DrawImage sizes the bitmap from its resolution, so this must
                        ' be set before the PDF branch. At 300 dpi, 600 px wide prints as 2 in
                        ' (50.8 mm).
                        bmSource1.SetResolution(PDpi, PDpi)


                        ' Buscar nome do diretorio e nome do arquivo
                        Dim tam, tam1, difDirFile As Integer
                        Dim firstX, secondX As String

                        ' Splits the chosen path by scanning backwards. Extension ends on the
                        ' first dot after the last backslash, and the scan stops at that
                        ' backslash. For "C:\out\code.png", firstX is "C:\out" and secondX is
                        ' "code". For "C:\out\a.b.png", secondX is "a".
                        tam = Len(DialogoSalvar.FileName)

                        tam1 = tam
                        While tam1 >= 1
                            Dim letra As String = Mid(DialogoSalvar.FileName, tam1, 1)
                            If letra = "." Then
                                ' Extenção
                                Extension = tam1
                            End If
                            If letra = IO.Path.DirectorySeparatorChar Then
                                ' SaveName.
                                SaveName = tam1 - 1
                                ' Difereça entre o diretorio e o arquivo.
                                difDirFile = tam - SaveName
                                ' Armazena caminho
                                firstX = Mid(DialogoSalvar.FileName, 1, SaveName)
                                ' Armazena o nome do arquivo
                                secondX = Mid(DialogoSalvar.FileName, tam1 + 1, Extension - (tam1 + 1))
                                ' Força a saída
                                Exit While
                            End If
                            tam1 = tam1 - 1
                        End While

                        ExtensionName = firstX & "/" & secondX & ".tif"

                        ' FilterIndex is 1-based in the order of the Filter string: 1 TIFF, 2
                        ' JPEG, 3 PNG, 4 PCX, 5 PDF.
                        If DialogoSalvar.FilterIndex = 1 Then
                            bmSource1.Save(ExtensionName, Imaging.ImageFormat.Tiff)
                        End If

                        If DialogoSalvar.FilterIndex <> 1 Then
                            ' Every format except TIFF goes through an intermediate ".ttif" file
                            ' beside the target. The file is written, opened in wkViewer, encoded
                            ' to the chosen format and then deleted. The delete is only reached if
                            ' the encoding did not throw.
                            ExtensionType = firstX & "/" & secondX & ".ttif"
                            bmSource1.Save(ExtensionType, Imaging.ImageFormat.Tiff)
                            wkViewer.Open(ExtensionType)

                            ' Prepara grafico
                            Dim encoder As ImageEncoder = Nothing
                            ' Define formato
                            Select Case DialogoSalvar.FilterIndex
                                Case 2
                                    ' 100 asks the encoder for its highest JPEG quality.
                                    encoder = New JpegEncoder(100)
                                    ' Salva em JPEG
                                    wkViewer.Save(firstX & "\" & secondX & ".jpg", encoder)
                                Case 3
                                    encoder = New PngEncoder()
                                    ' Salva em PNG
                                    wkViewer.Save(firstX & "\" & secondX & ".png", encoder)
                                Case 4
                                    encoder = New PcxEncoder()
                                    ' Salva em PCX
                                    wkViewer.Save(firstX & "\" & secondX & ".pcx", encoder)
                                ' An A4 landscape page is 297 x 210 mm and the image is placed 10
                                ' points from its top-left corner. The size limit quoted in the
                                ' OutOfMemoryException message comes from this page.
                                Case 5
                                    Dim document As New PdfSharp.Pdf.PdfDocument
                                    document.Info.Title = "TelraRex Easy Barcode"
                                    ' versão formal do pdf(1.3) será obsoleta em breve.
                                    document.Version = 13
                                    ' Tem que ter assinatura e se tiver garantia.
                                    document.Info.Creator = "TelraRex (www.telrarex.example)"
                                    Dim page As PdfSharp.Pdf.PdfPage = document.AddPage

                                    page.Size = PdfSharp.PageSize.A4
                                    page.Orientation = PdfSharp.PageOrientation.Landscape
                                    ' Desenha uma página
                                    Dim gPDF As XGraphics = XGraphics.FromPdfPage(page)
                                    ' Força a imagem no PDF
                                    gPDF.DrawImage(bmSource1, 10, 10)
                                    ' Salva em PDF
                                    Dim nameURL2 As String
                                    ' The PDF is written to the dialog's file name as chosen.
                                    ' JPEG, PNG and PCX are rebuilt from firstX and secondX with a
                                    ' fixed extension.
                                    nameURL2 = DialogoSalvar.FileName
                                    document.Save(nameURL2)
                            End Select
                            System.IO.File.Delete(ExtensionType)
                        End If

                        Dim ss5 As String
                        ss5 = "File created"
                        MsgBox(ss5, MsgBoxStyle.Information, "Ok")

                    Catch ex As System.IO.IOException
                        Dim salvarItem As String = "Unable to create the barcode image."
                        MsgBox(salvarItem, MsgBoxStyle.Critical, "Error")
                    Catch ex As System.OutOfMemoryException
                        Dim salvarItem As String = "Unable to create the barcode image. The PDF image should not be higher than 280 x 200 mm (W x H)"
                        MsgBox(salvarItem, MsgBoxStyle.Critical, "Error")
                    Finally
                        ' bmSource1, bm1, tb1 and g2 are released however the block ends. GraphVar
                        ' came from CreateGraphics and has to be disposed here as well.
                        If bmSource1 IsNot Nothing Then bmSource1.Dispose()
                        If bm1 IsNot Nothing Then bm1.Dispose()
                        If tb1 IsNot Nothing Then tb1.Dispose()
                        If g2 IsNot Nothing Then g2.Dispose()
                        GraphVar.Dispose()
                    End Try
                End If

            Case 1

                ' Novo trabalho - etiquetas
                Dim DialogoSalvarEtiqueta As New SaveFileDialog
                ' The label file is a copy of temp2.xml from the startup folder. CopyTo with True
                ' replaces an existing file of the same name.
                Dim xmlCaminhoPadraoEtiq2 As New FileInfo(System.Windows.Forms.Application.StartupPath & "\temp2.xml")

                ' A label that already has a name opens the dialog on that name with the title
                ' "Save". A new label gets "Save as".
                If PNomeEtiqueta = "" Then
                    With DialogoSalvarEtiqueta
                        .Title = "Save as"
                        .AddExtension = True
                        .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                        .FilterIndex = 1
                    End With
                Else
                    With DialogoSalvarEtiqueta
                        .Title = "Save"
                        .AddExtension = True
                        .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                        .FilterIndex = 1
                        .FileName = PNomeEtiqueta
                    End With
                End If

                If DialogoSalvarEtiqueta.ShowDialog = DialogResult.OK Then
                    If DialogoSalvarEtiqueta.FileName = PNomeEtiqueta Then
                        DialogoSalvarEtiqueta.OverwritePrompt = True
                    Else
                        DialogoSalvarEtiqueta.OverwritePrompt = False
                    End If

                    Try
                        Dim fiClone As FileInfo = xmlCaminhoPadraoEtiq2.CopyTo(DialogoSalvarEtiqueta.FileName, True)

                        ' FlagEtiquetaNova turns False only after the copy succeeds. On
                        ' IOException it is set back to True, so the label is still treated as
                        ' new.
                        FlagEtiquetaNova = False

                        PNomeEtiqueta = DialogoSalvarEtiqueta.FileName
                        lblStripNomeArquivo.Text = "Label name: " & PNomeEtiqueta
                        ' Habilita o botão somente após salvar a etiqueta
                        mnuImprimir.Enabled = True
                        mnuImpressaoSequencial.Enabled = True
                        mnuImpressaoListagem.Enabled = True
                        mnuImpressaoQuantidade.Enabled = True
                        ' Inbititando uma nova impressão provisória
                        mnuGerarManual.Enabled = False
                        mnuGerarSeq.Enabled = False
                        mnuGerarListagem.Enabled = False

                        toolbtnImprimir.Enabled = True
                        toolbtnImagem.Enabled = False

                    Catch ex As System.IO.IOException
                        Dim salvarItem As String = "Unable to write the label file."
                        MsgBox(salvarItem, MsgBoxStyle.Critical, "Error")
                        FlagEtiquetaNova = True
                    End Try
                End If

        End Select

    End Sub

    ' -------------------------------------------------------------------------------
    ' Troca fabricante consiste apenas em trocar o tamanho da medida de etiqueta
    ' -------------------------------------------------------------------------------
    Private Sub cboFabricante_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFabricante.SelectedIndexChanged
        ' OBS: Nessa troca de fabricante o fator de escala volta para 100% evitando confusão

        ResetZoom()

        ' The zoom is reset for both job types. The manufacturer swap runs only for label jobs and
        ' only while FlagExecutaTrocaFabricante allows it.
        If FlagTipoTrabalho = 1 Then
            Dim fabricante As String = cboFabricante.SelectedItem

            If FlagExecutaTrocaFabricante = True Then
                Call TrocaFabricante(fabricante)
            End If
        End If


    End Sub

    ' -------------------------------------------------------------------------------
    ' Efetua a troca da etiqueta no combo ajustando informações da medida
    ' antiga pela nova e contorna erro ao trocar de medida sem mexer
    ' em CM1, CM2, CM3 e CM4.
    ' Um ticket no msdn foi aberto para informar tal falha.
    ' -------------------------------------------------------------------------------
    Private Sub cboModeloEtiqueta_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboModeloEtiqueta.SelectedIndexChanged
        If FlagTipoTrabalho = 1 Then
            ' Parte acessada. Apenas para novos trabalhos
            ' Altera informaçoes no array

            Dim oleDBConn As OleDbConnection
            Dim oleDBReader As OleDbDataReader

            ' The model index and item are stored before DetalhesParciais is called.
            PIdxEtiqueta = cboModeloEtiqueta.SelectedIndex
            PCodigo = cboModeloEtiqueta.SelectedItem
            ' A model change shows the zoom back at 100, as a manufacturer change does.
            lblZoom.Text = "100"
            ZoomTrackBar.Value = 100

            oleDBConn = New OleDbConnection(CaminhoDef)
            oleDBConn.Open()

            ' Stops cboFabricante_SelectedIndexChanged from calling TrocaFabricante while
            ' DetalhesParciais runs. It is set back to True only when DetalhesParciais returns
            ' normally. After an InvalidCastException it stays False, so manufacturer changes skip
            ' TrocaFabricante until a later model change succeeds.
            FlagExecutaTrocaFabricante = False

            Try
                Call DetalhesParciais()
                ' FlagEscreveXMl is raised only when the details loaded without an
                ' InvalidCastException.
                FlagEscreveXMl = True
                FlagExecutaTrocaFabricante = True
                ' The label and temp2.xml take the new template even when its barcode size is the
                ' old one, so that no size box changes and none redraws.
                Call IntDimensao()
            Catch ex As InvalidCastException
                ' nada
            End Try

            oleDBConn.Close()
            oleDBReader = Nothing
            oleDBConn = Nothing
        End If
    End Sub

    ' -------------------------------------------------------------------------------
    ' Enter para dimensionar a etiqueta
    ' -------------------------------------------------------------------------------
    Private Sub txtValor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyDown
        Dim previewStyle = FontEditFonte.Font.Style

        ' Pressing Enter with an empty field puts "1234" in it, so the preview always has a value
        ' to draw.
        If e.KeyCode = Keys.Enter Then
            If txtValor.Text = "" Then
                txtValor.Text = "1234"
            End If
            ' Modifica o valor
            Call IntDimensao()
        End If
    End Sub

    ' The base image's path, like the value, takes effect only when the label is redrawn:
    ' cmdCaminho_Click redraws after choosing it.
    Private Sub txtValor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValor.TextChanged, txtCaminho.TextChanged
    End Sub

    ' -------------------------------------------------------------------------------
    ' Botão para dimensionar a etiqueta
    ' -------------------------------------------------------------------------------
    Private Sub cmdCriarCodigoBarras_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCriarCodigoBarras.Click
        Dim previewStyle = FontEditFonte.Font.Style


        ' As with Enter, an empty field is filled with "1234" before the preview is rebuilt.
        If txtValor.Text = "" Then
            txtValor.Text = "1234"
        End If
        ' Modifica valor
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Habilita/Desabilita Legendas
    ' -------------------------------------------------------------------------------
    Private Sub chkLegenda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLegenda.CheckedChanged
        ' Controla a abiliação dos objetos abaixo:
        If chkLegenda.Checked = True Then
            ' The font controls are enabled only while the legend is shown. The preview is redrawn
            ' in both cases.
            lblTitFonteLegenda.Enabled = True
            lblTitTamLegenda.Enabled = True
            FontEditFonte.Enabled = True
            numTamanhoFonte.Enabled = True
            cmdFonte.Enabled = True
        End If
        If chkLegenda.Checked = False Then
            lblTitFonteLegenda.Enabled = False
            lblTitTamLegenda.Enabled = False
            FontEditFonte.Enabled = False
            numTamanhoFonte.Enabled = False
            cmdFonte.Enabled = False
        End If
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Dimensiona legenda
    ' -------------------------------------------------------------------------------
    Private Sub FontEditFonte_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontEditFonte.SelectedIndexChanged, FontEditTexto.SelectedIndexChanged
        ' The caption's font editor or the free text's.
        Dim fonte As Control = CType(sender, Control)
        Dim Name As String = fonte.Text
        Dim tamFont As Single = 10
        ' The editor's own font becomes the chosen face at 10 pt Regular. The size still comes
        ' from numTamanhoFonte or numTamanhoFonteTexto.
        Dim pFont As New Font(Name, tamFont, FontStyle.Regular) ' coloquei regular aqui
        fonte.Font = pFont
        Call IntDimensao()
    End Sub

    ''' <summary>
    ''' A number box that is left with an edited text takes its Value from that text, within its limits,
    ''' as the box parses it on Windows; Mono can drop an edit of one keystroke.
    ''' </summary>
    Private Sub numCaixa_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numAltura.Leave, numLargura.Leave, numTamanhoFonte.Leave, numTamanhoFonteTexto.Leave, numAlturaImagem.Leave, numLarguraImagem.Leave, numPosLatCod.Leave, numPosSupCod.Leave, numPosLatTextoLivre.Leave, numPosSupTextoLivre.Leave, numPosLatImagem.Leave, numPosSupImagem.Leave
        Dim valor As Decimal
        If sender.Text <> CDec(sender.Value).ToString("F" & sender.DecimalPlaces) AndAlso Decimal.TryParse(sender.Text, valor) Then sender.Value = Math.Max(sender.Minimum, Math.Min(sender.Maximum, valor))
    End Sub

    ''' <summary>
    ''' Every appearance control (sizes, font sizes, colours and positions of the barcode, the free
    ''' text and the base image) redraws the preview through IntDimensao.
    ''' </summary>
    Private Sub numTamanhoFonte_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTamanhoFonte.ValueChanged, numTamanhoFonteTexto.ValueChanged, numAltura.ValueChanged, numLargura.ValueChanged
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Troca a cor das barras e do texto livre
    ' -------------------------------------------------------------------------------
    Private Sub ColorEditBarras_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorEditBarras.EditValueChanged, ColorEditTexto.EditValueChanged

        Call IntDimensao()
    End Sub


    Private Sub ColorEditFundo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorEditFundo.EditValueChanged
        Call IntDimensao()
    End Sub


    Private Sub numPosSupCod_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPosSupCod.ValueChanged, numPosSupTextoLivre.ValueChanged, numPosSupImagem.ValueChanged
        Call IntDimensao()
    End Sub

    Private Sub numPosLatCod_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPosLatCod.ValueChanged, numPosLatTextoLivre.ValueChanged, numPosLatImagem.ValueChanged
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Troca a simbologia: medidas, dica e exemplo
    ' -------------------------------------------------------------------------------
    Private Sub cboSimbologias_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSimbologias.SelectedIndexChanged
        Dim index As Integer = cboSimbologias.SelectedIndex

        ' Indices up to PUltimoCod1D are sized in millimetres and may show a caption; higher ones
        ' take the module size in mils. A label fits the sizes to its template (DetalhesParciais).
        If index <= PUltimoCod1D Then
            lblAltura.Text = "Height (mm):"
            lblLargura.Text = "Width (mm):"
        Else
            lblAltura.Text = "Y (mils):"
            lblLargura.Text = "X (mils):"
        End If
        GroupControlLegenda.Enabled = index <= PUltimoCod1D
        If FlagTipoTrabalho = 1 Then
            DetalhesParciais()
        ElseIf index <= PUltimoCod1D Then
            numAltura.Maximum = 500
            numLargura.Maximum = 500
            numAltura.Value = 20
            numLargura.Value = 30
        Else
            numAltura.Maximum = 255
            numLargura.Maximum = 255
            numAltura.Value = 3
            numLargura.Value = 30
        End If

        ' The hint and the typing limit. The sample itself is written into txtValor by buc, which
        ' IntDimensao calls.
        txtValor.MaxLength = 0
        Select Case index
            Case 0, 1, 8, 9, 11, 13, 14
                lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
            Case 2, 10
                lblDescricao.Text = "Numeric barcode. Enter an even number of digits."
            Case 3, 7, 12
                lblDescricao.Text = "Numeric barcode. Enter any number of digits."
            Case 4
                lblDescricao.Text = "Numeric barcode. Enter the first 7 digits of the code."
                txtValor.MaxLength = 7
            Case 5, 16
                lblDescricao.Text = "Numeric barcode. Enter the first 12 digits of the code."
                txtValor.MaxLength = 12
            Case 6
                lblDescricao.Text = "Numeric barcode. Enter the first 11 digits of the code."
                txtValor.MaxLength = 11
            Case 15
                lblDescricao.Text = "Numeric barcode. Enter the first 13 digits of the code."
                txtValor.MaxLength = 13
            Case 17
                lblDescricao.Text = "Logistics barcode."
            Case 18 To 24
                lblDescricao.Text = "2D barcode alphanumeric."
        End Select
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Habilita/Desabilita o texto livre
    ' -------------------------------------------------------------------------------
    Private Sub chkTextoLivre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTextoLivre.CheckedChanged
        Dim Incluir As Boolean = chkTextoLivre.Checked

        ' The text, its font, size, colour and position can be edited only while the text is on
        ' the label. The preview is redrawn in both cases.
        lblTitTextoEx.Enabled = Incluir
        txtTextoLivreEx.Enabled = Incluir
        lblTitCor.Enabled = Incluir
        ColorEditTexto.Enabled = Incluir
        lblTitFonte.Enabled = Incluir
        FontEditTexto.Enabled = Incluir
        cmdFonteTextoLivre.Enabled = Incluir
        lblTitTamanho.Enabled = Incluir
        numTamanhoFonteTexto.Enabled = Incluir
        GroupControlTexto.Enabled = Incluir
        lblTitLateral.Enabled = Incluir
        numPosLatTextoLivre.Enabled = Incluir
        lblTitSuperior.Enabled = Incluir
        numPosSupTextoLivre.Enabled = Incluir
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Texto livre: Enter, ou qualquer alteração, redimensiona a etiqueta
    ' -------------------------------------------------------------------------------
    Private Sub txtTextoLivreEx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTextoLivreEx.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call IntDimensao()
        End If
    End Sub

    ' The label, and the temp2.xml a save copies, always hold the text as typed.
    Private Sub txtTextoLivreEx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTextoLivreEx.TextChanged
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Habilita/Desabilita a imagem base
    ' -------------------------------------------------------------------------------
    Private Sub chkImagemBase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImagemBase.CheckedChanged
        Dim Incluir As Boolean = chkImagemBase.Checked

        ' The picture is chosen with cmdCaminho; txtCaminho only shows its path. IntDimensao
        ' enables the size and position inputs and the padlock with the box.
        lblCaminho.Enabled = Incluir
        cmdCaminho.Enabled = Incluir
        grpImgPreview.Enabled = Incluir
        GroupControlFigura.Enabled = Incluir
        ' An empty path cannot be drawn, so a ticked box waits for cmdCaminho_Click to redraw.
        If Incluir = False Or txtCaminho.Text <> "" Then
            Call IntDimensao()
        End If
    End Sub

    ' -------------------------------------------------------------------------------
    ' Escolhe a imagem base
    ' -------------------------------------------------------------------------------
    Private Sub cmdCaminho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCaminho.Click
        Dim abrir As New OpenFileDialog
        Dim Escala As Double

        With abrir
            .CheckFileExists = True
            .Filter = "Images (*.bmp;*.jpg;*.gif;*.png;*.tif)|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.tiff"
            .FilterIndex = 1
        End With
        If abrir.ShowDialog = DialogResult.OK Then
            ' Preview, proportion (height / width) and path, as lerTemporarioEtiqueta restores them.
            wkImgPreview.Visible = True
            wkImgPreview.Open(abrir.FileName)
            wkImgPreview.AutoZoom = AutoZoomMode.BestFit
            PProporcao = wkImgPreview.Image.Height / wkImgPreview.Image.Width
            txtCaminho.Text = abrir.FileName

            ' Evitar imagens maiores que a etiqueta: the label's size in DimensaoEtiqueta's pixels
            ' (72 a inch) bounds the picture, which starts at its own size, reduced at its
            ' proportion to fit. FlagChamaDimensao holds the redraw until both sizes are set.
            Escala = Math.Min(1, Math.Min(PAltura / 25.4 * 72 / wkImgPreview.Image.Height, PLargura / 25.4 * 72 / wkImgPreview.Image.Width))
            FlagChamaDimensao = False
            numAlturaImagem.Maximum = CInt(PAltura / 25.4 * 72)
            numLarguraImagem.Maximum = CInt(PLargura / 25.4 * 72)
            numAlturaImagem.Value = CInt(wkImgPreview.Image.Height * Escala)
            numLarguraImagem.Value = CInt(wkImgPreview.Image.Width * Escala)
            FlagChamaDimensao = True
            Call IntDimensao()
        End If
    End Sub

    ' -------------------------------------------------------------------------------
    ' Cadeado da imagem base: mantém a proporção
    ' -------------------------------------------------------------------------------
    Private Sub chkProporcao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProporcao.CheckedChanged
        ' As AbreCadeado and FechaCadeado swap picCadeado's image, the closed padlock shows while
        ' the height and width keep the picture's proportion.
        picComCadeado.Visible = chkProporcao.Checked
        picSemCadeado.Visible = Not chkProporcao.Checked
    End Sub

    ' -------------------------------------------------------------------------------
    ' Tamanho da imagem base
    ' -------------------------------------------------------------------------------
    Private Sub numTamanhoImagem_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numAlturaImagem.ValueChanged, numLarguraImagem.ValueChanged
        ' With the padlock closed the other size follows at PProporcao (height / width). Setting it
        ' here with FlagChamaDimensao off keeps its own change from coming back; while a label
        ' loads the flag is off too, and the sizes are taken as saved.
        If chkProporcao.Checked = True And FlagChamaDimensao = True Then
            FlagChamaDimensao = False
            If sender Is numAlturaImagem Then
                numLarguraImagem.Value = Math.Min(numLarguraImagem.Maximum, CInt(numAlturaImagem.Value / PProporcao))
            Else
                numAlturaImagem.Value = Math.Min(numAlturaImagem.Maximum, CInt(numLarguraImagem.Value * PProporcao))
            End If
            FlagChamaDimensao = True
        End If
        Call IntDimensao()
    End Sub

    ' -------------------------------------------------------------------------------
    ' Borracha: recomeça a etiqueta
    ' -------------------------------------------------------------------------------
    Private Sub cmdBorracha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBorracha.Click
        ' Free text and base image come off, the template list and zoom are reloaded, and the
        ' label starts again on the default template, as a new label does.
        chkTextoLivre.Checked = False
        chkImagemBase.Checked = False
        resetEtiqueta()
        SelecaoEtiqueta()
        Call IntDimensao()
    End Sub

End Class
