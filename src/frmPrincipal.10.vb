' Builds barcode preview images and switches the main form into label mode, drawing its settings
' from three places: the form's controls, conf.xml in the startup folder, and the OleDb database
' at CaminhoDef. SalvaImgTemp renders the typed value with the 1D (BarCode) or 2D (BarCode2D)
' generator, chosen by the symbology index. It then writes the result as TIFF files into the temp
' folder under the startup path and shows it in picImage. TrocaFabricante and TrocaFabricante2
' refill the model combo with the label codes of one manufacturer and then call DetalhesParciais.
' SelecaoEtiqueta stores the current model in PIdxEtiqueta and PCodigo, which TrocaFabricante2
' later uses to reselect the same model, and finally shows the print notice that
' MostrarAvisoImpressao controls through conf.xml.
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Globalization
Imports System.IO
Imports Abcnet2dLib.Abcnet2d
Imports AbcnetLib.Abcnet
Imports Atalasoft.dotImage.Lib
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.Codec
Imports Atalasoft.Imaging.WinControls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.LookAndFeel

Partial Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Renders the value in txtValor as a barcode, flattens it onto a 24-bit canvas at PDpi, and
    ''' saves two TIFFs in the temp folder. The first is named after a timer reading and is loaded
    ''' into picImage; the second is a fixed temp.tif copied from picImage. An empty value only sets
    ''' the error marker and draws nothing.
    ''' </summary>
    Private Sub SalvaImgTemp()
        ' Clears any earlier error marker first, so a fixed field stops showing it after the next
        ' try.
        ErrorProvider1.SetError(Me.txtValor, "")
        Dim Altura As Double
        Dim AlturaPixel As Integer
        If txtValor.Text = "" Then
            ErrorProvider1.SetError(Me.txtValor, "Required field.")
        Else
            Dim Largura As Double
            Dim LarguraPixel As Integer

            Dim objAutenticarCodigo As AutenticarCodigo

            ' Indices at or below PUltimoCod1D take the 1D path through BarCode; higher indices
            ' take the 2D path through BarCode2D. The same test repeats at each later branch, so
            ' all of them agree on one path.
            If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                ' Converts millimetres to inches and then to pixels. For example, a width of 50 at
                ' a PDpi of 300 gives 50 / 25.4 = 1.9685 in, times 300 = 590.55, and CInt rounds
                ' this to 591 px.
                Largura = Convert.ToDouble(numLargura.Value) / 25.4
                Altura = Convert.ToDouble(numAltura.Value) / 25.4
                LarguraPixel = CInt(Largura * PDpi)
                AlturaPixel = CInt(Altura * PDpi)
            Else
                Largura = Convert.ToDouble(numLargura.Value) / 0.001
                Altura = Convert.ToDouble(numAltura.Value) / 0.001
                LarguraPixel = CInt(Largura * PDpi)
                AlturaPixel = CInt(Altura * PDpi)
            End If

            ' The Graphics from picBarTemp serves as the device context for both generators and is
            ' disposed in the Finally block below.
            Dim graph As Graphics = picBarTemp.CreateGraphics()

            If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                ' Set the properties.
                BarCode.SerialNo = BarSerial
                ' Pixel units make BarcodeWidth and BarcodeHeight match LarguraPixel and
                ' AlturaPixel, which later size the bitmaps on the 1D path.
                BarCode.Unit = GraphicsUnit.Pixel
                BarCode.BarcodeWidth = CSng(LarguraPixel)
                BarCode.BarcodeHeight = CSng(AlturaPixel)

                BarCode.ForeColor = BarCode.ForeColor
                BarCode.BackColor = BarCode.BackColor

            Else
                ' Set the properties.
                BarCode2D.SerialNo = BarSerial2
                BarCode2D.Unit = GraphicsUnit.Pixel

                ' For 2D codes the two numeric fields are passed unconverted as module width
                ' (Xunit) and row height multiplier (Ymultiplier). The final image size is then
                ' read back from BarCode2D.ImageWidth and ImageHeight.
                Dim ImageWidth As Integer = CInt(numLargura.Value)
                Dim ImageHeight As Integer = CInt(numAltura.Value)

                BarCode2D.Xunit = CSng(ImageWidth)
                BarCode2D.Ymultiplier = CSng(ImageHeight)

                BarCode2D.ForeColor = BarCode2D.ForeColor

                BarCode2D.BackColor = BarCode2D.BackColor

            End If

            ' ValCod receives the symbology index together with the raw text, so each case passes
            ' the same number it matches on and gets back the caption for that symbology.
            objAutenticarCodigo = New AutenticarCodigo()

            ' Releases the previous preview before the new temp file is loaded into picImage.
            picImage.Image = Nothing

            Dim myText As String = Me.txtValor.Text

            ' Each index picks the generator's code type and check-digit handling. Several indices
            ' share a code type (2 and 3 are cEan13, 8 to 11 are Code_128, 16 and 17 are
            ' Interleaved_25) and differ only in the index passed to ValCod. An index outside 0 to
            ' 24 leaves CodeType and Caption as the last run set them.
            Select Case cboSimbologias.SelectedIndex
                Case 0
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.pharmacode
                    BarCode.AutoCheckdigit = False
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(0, myText)
                Case 1
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.pharmacode_TS
                    BarCode.AutoCheckdigit = False
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(1, myText)
                Case 2
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.cEan13
                    BarCode.AutoCheckdigit = False
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(2, myText)
                Case 3
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.cEan13
                    BarCode.AutoCheckdigit = False
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(3, myText)
                ' From here the generator computes the check digit itself (AutoCheckdigit) and
                ' prints it under the bars (ShowCheckdigit), unlike cases 0 to 3, which turn off
                ' both.
                Case 4
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.ean13_I25
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = True
                    BarCode.Caption = objAutenticarCodigo.ValCod(4, myText)
                Case 5
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.ean13
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = True
                    BarCode.Caption = objAutenticarCodigo.ValCod(5, myText)
                Case 6
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.UPCE
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = True
                    BarCode.Caption = objAutenticarCodigo.ValCod(6, myText)
                Case 7
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.MSI
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False

                    BarCode.Caption = objAutenticarCodigo.ValCod(7, myText)
                Case 8
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Code_128
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(8, myText)
                Case 9
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Code_128
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(9, myText)
                Case 10
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Code_128
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(10, myText)
                Case 11
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Code_128
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(11, myText)
                Case 12
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.EAN_8
                    BarCode.AutoCheckdigit = False
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(12, myText)
                Case 13
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.codabar
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(13, myText)
                Case 14
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Code_39
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(14, myText)
                Case 15
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.PostNet
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = True
                    BarCode.Caption = objAutenticarCodigo.ValCod(15, myText)
                Case 16
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Interleaved_25
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(16, myText)
                Case 17
                    BarCode.CodeType = AbcnetLib.Abcnet.bCode.Interleaved_25
                    BarCode.AutoCheckdigit = True
                    BarCode.ShowCheckdigit = False
                    BarCode.Caption = objAutenticarCodigo.ValCod(17, myText)

                    '2D
                Case 18
                    ' StartMode is 0 for the PDF417, Data Matrix and QR cases and 2 for Aztec and
                    ' MaxiCode.
                    BarCode2D.StartMode = 0
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.PDF_417_Compact_w_protect
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(18, myText)
                Case 19
                    BarCode2D.StartMode = 0
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.PDF_417_Compact_w_protect_w_macro
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(19, myText)
                Case 20
                    BarCode2D.StartMode = 0
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.Datamatrix_ECC_200
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(20, myText)

                Case 21
                    BarCode2D.StartMode = 0
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.QRCode_ECC_200
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(21, myText)

                Case 22
                    BarCode2D.StartMode = 2
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.Aztec_Code
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(22, myText)

                Case 23
                    'MaxiCode
                    BarCode2D.StartMode = 2
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.Maxicode
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(23, myText)

                Case 24
                    BarCode2D.StartMode = 0
                    BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.PDF_417_2d
                    BarCode2D.Caption = objAutenticarCodigo.ValCod(24, myText)

            End Select

            'Legendas a serem vistas pelo usuário
            If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                ' The human-readable legend applies only to 1D codes. The font takes its name and
                ' style from FontEditFonte and its size from numTamanhoFonte.
                If chkLegenda.Checked = True Then
                    BarCode.ShowText = True

                    Dim lTamFont As Integer = CInt(numTamanhoFonte.Value)
                    BarCode.Font = New Font(FontEditFonte.Text, CSng(lTamFont), FontEditFonte.Font.Style)

                    ' Alinhamento 0, 1 and 2 map to Near, Center and Far. Any other value leaves
                    ' TextAlign as it was.
                    Select Case Alinhamento
                        Case 0 'Inferior à esquerda
                            BarCode.TextAlign = StringAlignment.Near
                        Case 1
                            BarCode.TextAlign = StringAlignment.Center
                        Case 2
                            BarCode.TextAlign = StringAlignment.Far
                    End Select

                Else
                    BarCode.ShowText = False
                End If

                If PEspelhar = True Then
                    BarCode.Mirror = True
                Else
                    BarCode.Mirror = False
                End If

                ' Margem, PEspelhar and FlagIndicador are form-level settings applied to each 1D
                ' render; for 2D codes only the mirror flag is applied.
                BarCode.MarginSize = Margem

                If FlagIndicador = True Then
                    BarCode.Indicators = True
                Else
                    BarCode.Indicators = False
                End If

                BarCode.BearerSize = 0

                ' The 1D result goes into picBarTemp while the 2D result goes into picBarCode. The
                ' bitmap built below reads back from whichever box matches the branch.
                picBarTemp.Image = BarCode.Barcode(graph)
            Else
                If PEspelhar = True Then
                    BarCode2D.Mirror = True
                Else
                    BarCode2D.Mirror = False
                End If

                picBarCode.Image = BarCode2D.Barcode(graph)
            End If

            Dim TempFileName As String
            Dim bImage As System.Drawing.Bitmap = Nothing
            Dim bmptmp As Bitmap = Nothing
            Dim brushTextura As TextureBrush = Nothing
            Dim g As Graphics = Nothing

            Try
                ' The timer's elapsed time serves only as the name of the first temp file. It is
                ' also written to the console together with the counter's availability and
                ' frequency.
                Dim t As New HiResTimer()
                Console.WriteLine("{0} {1}", t.HasHiResCounter, t.Frequency)
                t.StartTimer()

                Dim bImagetemp As System.Drawing.Bitmap
                If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                    ' Scales the rendered 1D image to exactly LarguraPixel by AlturaPixel. For 2D,
                    ' the generator's own reported size is used instead.
                    bImagetemp = New Bitmap(picBarTemp.Image, LarguraPixel, AlturaPixel)
                Else
                    bImagetemp = New Bitmap(picBarCode.Image, CInt(BarCode2D.ImageWidth), CInt(BarCode2D.ImageHeight))
                End If

                ' Setting the same resolution on this bitmap and on the canvas makes DrawImage at
                ' the origin copy it at its pixel size, with no scaling by DPI.
                bImagetemp.SetResolution(CSng(PDpi), CSng(PDpi))

                'fundo do código
                Dim bImageCode As Bitmap
                If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                    ' A 24bpp RGB canvas has no alpha channel, so the Clear below sets the final
                    ' background. BarCode.BackColor is used for this on both paths.
                    bImageCode = New Bitmap(LarguraPixel, AlturaPixel, Imaging.PixelFormat.Format24bppRgb)
                Else
                    bImageCode = New Bitmap(CInt(BarCode2D.ImageWidth), CInt(BarCode2D.ImageHeight), Imaging.PixelFormat.Format24bppRgb)
                End If
                bImageCode.SetResolution(CSng(PDpi), CSng(PDpi))

                Dim gTemp As Graphics
                gTemp = Graphics.FromImage(bImageCode)
                gTemp.Clear(BarCode.BackColor)

                gTemp.DrawImage(bImagetemp, 0, 0)

                ' When BarSerial is empty, a diagonal cross-hatch in the bar colour is laid over
                ' the lower half of the image.
                If BarSerial = "" Then
                    Dim CorFundo As Color
                    Dim hb As New HatchBrush(HatchStyle.DiagonalCross, _
                                             BarCode.ForeColor, _
                                             CorFundo)

                    Dim r As Rectangle
                    If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
                        ' The rectangle starts at half the height and is a full height tall, so
                        ' the bitmap edge clips it. For example, with AlturaPixel 200 it covers
                        ' rows 100 to 199.
                        r = New Rectangle(0, CInt(AlturaPixel / 2), LarguraPixel, AlturaPixel)
                    Else
                        r = New Rectangle(0, CInt(BarCode2D.ImageHeight / 2), CInt(BarCode2D.ImageWidth), CInt(BarCode2D.ImageHeight))
                    End If

                    gTemp.FillRectangle(hb, r)
                End If

                ' The canvas Graphics must be disposed before bImageCode is saved, so that all
                ' drawing is complete; bImagetemp is no longer needed after the copy.
                gTemp.Dispose()

                bImagetemp.Dispose()

                t.StopTimer()

                Dim saveFiletemp As String = String.Format("{0}", t.ElapsedTime)

                ' The file has no extension; its name is the formatted elapsed time, and its
                ' format is set explicitly as TIFF.
                TempFileName = Application.StartupPath & "/temp/" & saveFiletemp

                bImageCode.Save(TempFileName, ImageFormat.Tiff)

                picImage.Image = System.Drawing.Image.FromFile(Application.StartupPath & "/temp/" & saveFiletemp)
                ' AutoSize, as Windows does it; Mono leaves a hidden picture box at its old size.
                picImage.Size = picImage.Image.Size

                bImageCode.Dispose()
                bImageCode = Nothing

                bImage = New Bitmap(picImage.Width, picImage.Height)

                bmptmp = New Bitmap(picImage.Image)
                brushTextura = New TextureBrush(bmptmp) ''' Creating new instance of texturebrush with bmptmp
                g = Graphics.FromImage(bImage)
                g.Clear(BarCode.BackColor)
                g.FillRectangle(brushTextura, 0, 0, picImage.Width, picImage.Height)

                bImage.SetResolution(CSng(PDpi), CSng(PDpi))

                TempFileName = Application.StartupPath & "/temp/"   ''''save the created image as Tiff format''''
                Dim saveFile As String = TempFileName & "temp.tif"
                bImage.Save(saveFile, ImageFormat.Tiff)

            Catch ex As IO.IOException
                Dim Text As String = "Unable to save the settings file."
                MsgBox(Text, MsgBoxStyle.Critical, "Error")

            Finally
                ' Each of these objects may still be Nothing if an exception was thrown before it
                ' was created, hence the checks.
                If bImage IsNot Nothing Then bImage.Dispose()
                If bmptmp IsNot Nothing Then bmptmp.Dispose()
                If brushTextura IsNot Nothing Then brushTextura.Dispose()
                If g IsNot Nothing Then g.Dispose()
                graph.Dispose()

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Reads the Margem element from conf.xml in the startup folder into MargemImpressora,
    ''' accepting either '.' or ',' as the decimal mark in the file regardless of the machine's
    ''' culture. If Margem appears more than once, the last occurrence wins.
    ''' </summary>
    Public Sub LerMargem()
        Dim arqTemp As String = Application.StartupPath & "\conf.xml"
        Dim tempTextReader As XmlTextReader = New XmlTextReader(arqTemp)
        ' With no resolver, the reader does not fetch external resources referenced by the XML.
        tempTextReader.XmlResolver = Nothing
        Dim StrTexto As String
        Try
            tempTextReader.MoveToContent()

            'Parse the file.
            Do While (tempTextReader.Read())

                If tempTextReader.NodeType = XmlNodeType.Element And tempTextReader.Name = "Margem" Then
                    ' Moves from the element's start tag to its text child, whose Value holds the
                    ' margin string.
                    tempTextReader.Read()

                    Dim lenMargem As Integer = Len(tempTextReader.Value)
                    Dim separador As String = Nothing
                    ' Finds the first '.' or ',' in the text and treats that character as the
                    ' decimal mark of the file.
                    For i = 1 To lenMargem
                        StrTexto = Mid(tempTextReader.Value, i, 1)

                        If StrTexto = "." Or StrTexto = "," Then
                            separador = StrTexto
                            Exit For
                        End If
                    Next

                    Dim y As CultureInfo = CultureInfo.CurrentCulture
                    Dim separadordecimal As String = y.NumberFormat.NumberDecimalSeparator
                    Dim strStringFinal As String
                    ' Replaces the file's mark with the current culture's separator before
                    ' converting. For example, "2.5" read on a culture that uses a comma becomes
                    ' "2,5", which CDbl parses as 2.5.
                    strStringFinal = Microsoft.VisualBasic.Replace(tempTextReader.Value, separador, separadordecimal)

                    MargemImpressora = CDbl(strStringFinal)
                End If

            Loop
            'Close the reader.
            tempTextReader.Close()

        Catch e As XmlException
            Dim Text As String = "Unable to open the settings file."
            MsgBox(Text, MsgBoxStyle.Critical, "Error")
            tempTextReader.Close()
        Catch ex As FileNotFoundException
            Dim Text As String = "Unable to open the temporary file. This program will be closed."
            MsgBox(Text, MsgBoxStyle.Critical, "Error")
            tempTextReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the label codes of the given manufacturer in cboModeloEtiqueta and, when FlagDefault
    ''' is set, selects the code marked EtiquetaDefault=1, then refreshes the details through
    ''' DetalhesParciais. Zoom is reset to 100 first.
    ''' </summary>
    Public Sub TrocaFabricante(ByVal Fabricante As String)
        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100

        Me.cboModeloEtiqueta.Items.Clear()

        Cursor.Current = Cursors.WaitCursor

        '''ABRINDO A PRIMEIRA CONEXÃO
        Dim varConnectionEx As OleDbConnection
        Dim varCommandEx As OleDbCommand
        Dim varDataReaderEx As OleDbDataReader

        varConnectionEx = New OleDbConnection(CaminhoDef)
        varConnectionEx.Open()

        Try
            Dim strSQL As String
            ' The OleDb provider binds '?' markers by position, so the parameter name given to
            ' AddWithValue does not matter. A Nothing manufacturer is sent as an empty string.
            strSQL = "Select Codigo From tblEtiqueta Where Fabricante=?"
            varCommandEx = New OleDbCommand(strSQL, varConnectionEx)
            varCommandEx.Parameters.AddWithValue("?", If(Fabricante, String.Empty))
            varDataReaderEx = varCommandEx.ExecuteReader

            Dim codigoetiqueta As String
            While varDataReaderEx.Read
                codigoetiqueta = varDataReaderEx("Codigo")
                Me.cboModeloEtiqueta.Items.Add(codigoetiqueta)
            End While
            varDataReaderEx.Close()

            '------------------------------------------------------
            'Preenche a combobox com o modelo padrao
            strSQL = "Select Codigo From tblEtiqueta Where Fabricante=? And EtiquetaDefault=1"
            varCommandEx = New OleDbCommand(strSQL, varConnectionEx)
            varCommandEx.Parameters.AddWithValue("?", If(Fabricante, String.Empty))
            varDataReaderEx = varCommandEx.ExecuteReader

            Dim Index As String
            ' Only the first row of the default query is used. FindString returns the first item
            ' that starts with that code, or -1, and -1 clears the selection.
            varDataReaderEx.Read()
            Index = varDataReaderEx("Codigo")
            If FlagDefault = True Then
                cboModeloEtiqueta.SelectedIndex = cboModeloEtiqueta.FindString(Index)
            End If

            varDataReaderEx.Close()
            '------------------------------------------------------

            Try
                ' An InvalidCastException from DetalhesParciais is caught and ignored, so the
                ' model list stays filled.
                DetalhesParciais()
            Catch exinvalidcast As InvalidCastException

            End Try
        Catch objException As OleDbException
            Dim Text As String = "Unable to open the settings file."
            MsgBox(Text, MsgBoxStyle.Critical, "Error")
            varConnectionEx.Close()
            varDataReaderEx = Nothing
            varConnectionEx = Nothing
            Exit Sub
        End Try

        Cursor.Current = Cursors.Default

        varDataReaderEx.Close()
        varConnectionEx.Close()

        varDataReaderEx = Nothing
        varConnectionEx = Nothing
    End Sub

    ''' <summary>
    ''' Same listing as TrocaFabricante, except that the model reselected afterwards is PCodigo,
    ''' stored by SelecaoEtiqueta, rather than the database default.
    ''' </summary>
    Public Sub TrocaFabricante2(ByVal Fabricante As String)
        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100

        Me.cboModeloEtiqueta.Items.Clear()

        Cursor.Current = Cursors.WaitCursor

        '''ABRINDO A PRIMEIRA CONEXÃO
        Dim varConnectionEx As OleDbConnection
        Dim varCommandEx As OleDbCommand
        Dim varDataReaderEx As OleDbDataReader

        varConnectionEx = New OleDbConnection(CaminhoDef)
        varConnectionEx.Open()

        Try
            Dim strSQL As String
            strSQL = "Select Codigo From tblEtiqueta Where Fabricante=?"
            varCommandEx = New OleDbCommand(strSQL, varConnectionEx)
            varCommandEx.Parameters.AddWithValue("?", If(Fabricante, String.Empty))
            varDataReaderEx = varCommandEx.ExecuteReader

            Dim codigoetiqueta As String
            While varDataReaderEx.Read
                codigoetiqueta = varDataReaderEx("Codigo")
                Me.cboModeloEtiqueta.Items.Add(codigoetiqueta)
            End While

            varDataReaderEx.Close()

            Dim Index As String
            ' FindString returns an Integer that is stored in a String and converted back when
            ' assigned to SelectedIndex. For example, 3 becomes "3" and then 3 again. A missing
            ' code gives -1, which leaves nothing selected.
            Index = Me.cboModeloEtiqueta.FindString(PCodigo)
            cboModeloEtiqueta.SelectedIndex = Index

            Try
                DetalhesParciais()
            Catch ex As InvalidCastException

            End Try
        Catch objException As OleDbException
            Dim Text As String = "Unable to open the settings file."
            MsgBox(Text, MsgBoxStyle.Critical, "Error")
            varConnectionEx.Close()
            varDataReaderEx = Nothing
            varConnectionEx = Nothing
            Exit Sub
        End Try

        Cursor.Current = Cursors.Default

        varDataReaderEx.Close()
        varConnectionEx.Close()

        varDataReaderEx = Nothing
        varConnectionEx = Nothing
    End Sub

    ''' <summary>
    ''' Puts the form in label mode (FlagTipoTrabalho = 1). It enables the label, barcode and
    ''' printing controls, turns off the generation menus and the image and free-text editors, and
    ''' resets the free text to black Arial 10 and the image fields to zero. It then loads the
    ''' model's details, selects PModeloPadrao and may show the print notice.
    ''' </summary>
    Public Sub SelecaoEtiqueta()
        FlagTipoTrabalho = 1

        FlagEtiquetaNova = True

        Me.mnuNovoEtiqueta.Checked = True
        Me.mnuNovoImagem.Checked = False

        Me.mnuNovoEtiqueta.Enabled = False
        Me.mnuNovoImagem.Enabled = True
        Me.ImagemToolStripMenuItem.Enabled = True
        Me.EtiquetaToolStripMenuItem.Enabled = False

        Me.GroupControlEtiqueta.Enabled = True
        Me.GroupControlCodBarras.Enabled = True
        Me.lblModeloEtiqueta.Enabled = True
        Me.cboModeloEtiqueta.Enabled = True
        Me.lblTitPosSupCod.Enabled = True
        Me.lblTitPosInfCod.Enabled = True
        Me.numPosSupCod.Enabled = True
        Me.numPosLatCod.Enabled = True

        Me.mnuAbrir.Enabled = True
        Me.mnuSalvar.Enabled = True
        Me.mnuImprimir.Enabled = True

        Me.mnuImpressaoSequencial.Enabled = True
        Me.mnuImpressaoListagem.Enabled = True
        Me.mnuImpressaoQuantidade.Enabled = True
        Me.mnuGerarManual.Enabled = False
        Me.mnuGerarSeq.Enabled = False
        Me.mnuGerarListagem.Enabled = False

        Me.mnuEtiqueta.Enabled = True
        Me.mnuArqGerar.Enabled = False

        Me.cmdSalvar.Enabled = True

        Me.cmdSalvar.Text = "Save label"
        Me.lblStripTipo.Text = "Mode: Label"

        Me.lblStripNomeArquivo.Text = "Label name: No label name"

        Me.toolbtnNovo.Enabled = True
        Me.toolbtnImagem.Enabled = False
        Me.toolbtnAbrir.Enabled = True
        Me.toolbtnSalvar.Enabled = True
        Me.toolbtnImprimir.Enabled = True
        Me.toolbtnLeitura.Enabled = True

        Me.lblTextoLivre.Visible = False

        ' The free-text label sizes itself to its text and sits above the other controls on a
        ' white background, but stays hidden until text editing is enabled again.
        Me.lblTextoLivre.AutoSize = True
        Me.lblTextoLivre.BackColor = Color.White

        Me.lblTextoLivre.BackColor = Color.White
        Me.lblTextoLivre.BringToFront()

        Me.FontEditTexto.Font = New Font("Arial", 10, FontStyle.Regular)
        Me.FontEditTexto.Text = "Arial"
        Me.numTamanhoFonteTexto.Value = 10
        Dim rtnStyle As FontStyle
        rtnStyle = Me.FontEditTexto.Font.Style

        Me.ColorEditTexto.Color = Color.Black

        Me.txtTextoLivreEx.Text = "Text"

        Me.GroupControlFigura.Enabled = False
        Me.GroupControlTexto.Enabled = False

        Me.lblTitTextoEx.Enabled = False
        Me.txtTextoLivreEx.Enabled = False
        Me.lblTitCor.Enabled = False
        Me.ColorEditTexto.Enabled = False
        Me.lblTitFonte.Enabled = False
        Me.FontEditTexto.Enabled = False
        Me.lblTitTamanho.Enabled = False
        Me.numTamanhoFonteTexto.Enabled = False

        Me.numPosLatTextoLivre.Value = 0
        Me.numPosSupTextoLivre.Value = 0

        Me.lblCaminho.Enabled = False
        Me.txtCaminho.Enabled = False
        Me.txtCaminho.Text = ""
        Me.cmdCaminho.Enabled = False

        Me.chkProporcao.Enabled = False
        Me.lblAlturaImagem.Enabled = False
        Me.lblLarguraImagem.Enabled = False
        Me.numAlturaImagem.Enabled = False
        Me.numLarguraImagem.Enabled = False

        Me.picSemCadeado.Visible = False
        Me.picComCadeado.Visible = False

        Me.wkImgPreview.Image = Nothing

        Me.grpImgPreview.Enabled = False

        Me.numAlturaImagem.Value = 0
        Me.numLarguraImagem.Value = 0

        Me.numPosLatImagem.Value = 0
        Me.numPosSupImagem.Value = 0

        Me.picImagemBase.Visible = False
        Me.picBorracha.Visible = True
        Me.cmdBorracha.Visible = True

        PIdxEtiqueta = cboModeloEtiqueta.SelectedIndex
        PCodigo = cboModeloEtiqueta.SelectedItem

        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100

        '''ABRINDO A PRIMEIRA CONEXÃO
        Dim varConnectionEx As OleDbConnection
        Dim varCommandEx As OleDbCommand
        Dim varDataReaderEx As OleDbDataReader

        ' The connection opened here is closed right after DetalhesParciais, and no command is run
        ' on it in this method.
        varConnectionEx = New OleDbConnection(CaminhoDef)
        varConnectionEx.Open()

        Try
            DetalhesParciais()
        Catch exinvalidcast As InvalidCastException

        End Try

        varConnectionEx.Close()

        varDataReaderEx = Nothing
        varConnectionEx = Nothing

        picEtiqueta.Visible = True

        picEtiqueta.BackColor = Color.White

        ' Places the label preview at the top-left corner of its container, and picBarCode is
        ' drawn above it.
        picEtiqueta.Location = New Point(0, 0)

        picBarCode.BringToFront()

        Dim index As Integer
        index = cboModeloEtiqueta.FindString(PModeloPadrao)
        cboModeloEtiqueta.SelectedIndex = index
        'Mostra tela de ultimo aviso para as realizações da impressão
        MostrarAvisoImpressao()
    End Sub

    ''' <summary>
    ''' Shows frmAvisoImpressao as a dialog centred over this form when the last MostrarAvisos
    ''' element in conf.xml holds "1". If the element is missing, Mostrar stays Nothing, the
    ''' comparison is False and no dialog appears.
    ''' </summary>
    Private Sub MostrarAvisoImpressao()
        Dim arqTemp As String = Application.StartupPath & "\conf.xml"
        Dim tempTextReader As XmlTextReader = New XmlTextReader(arqTemp)
        tempTextReader.XmlResolver = Nothing

        Dim Mostrar As String
        Try
            tempTextReader.MoveToContent()

            'Parse the file.
            Do While (tempTextReader.Read())

                If tempTextReader.NodeType = XmlNodeType.Element And tempTextReader.Name = "MostrarAvisos" Then
                    ' Steps onto the element's text child; an element with no text gives Mostrar
                    ' the value of whichever node comes next.
                    tempTextReader.Read()
                    Mostrar = tempTextReader.Value

                End If
            Loop
            tempTextReader.Close()

            If Mostrar = "1" Then
                Dim Aviso As New frmAvisoImpressao
                Aviso.StartPosition = FormStartPosition.CenterParent
                Aviso.ShowDialog(Me)
            End If

        Catch e As XmlException
            Dim Text As String = "Unable to open the settings file."
            MsgBox(Text, MsgBoxStyle.Critical, "Error")
            tempTextReader.Close()
        Catch ex As FileNotFoundException
            Dim Text As String = "Unable to open the temporary file. This program will be closed."
            MsgBox(Text, MsgBoxStyle.Critical, "Error")
            tempTextReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sets the zoom label and the track bar back to 100 together so the two stay in step. The
    ''' number is turned into the label's text by implicit conversion.
    ''' </summary>
    Private Sub ResetZoom()
        Me.lblZoom.Text = 100
        Me.ZoomTrackBar.Value = 100
    End Sub

End Class
