' Draws a label preview on the form and can save its settings. DimensaoEtiqueta turns millimetre
' inputs into pixels at 72 per inch and multiplies them by the zoom factor. It configures either
' the linear barcode control or the 2D control, renders it into picBarCode, and places the
' free-text label and the base image. When FlagEscreveXMl is set, it writes every setting to an
' XML file. AbreCadeado and FechaCadeado switch the lock picture and enable or disable editing.
Imports AbcnetLib
Imports Abcnet2dLib
Imports System.IO
Imports System.Xml
Imports System.Text

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Variáveis"

#End Region
#Region "Atualiza Código de Barra"
    ''' <summary>
    ''' The method works top to bottom: it sizes the label canvas, sets up and renders the barcode
    ''' control, then places the free text and the base image, and finally may write the XML. It
    ''' also reads form-level state that is not among its parameters: PUltimoCod1D, PEspelhar,
    ''' FlagIndicador, FlagBorda, PExpessuraBorda and FlagEscreveXMl.
    ''' </summary>
    Sub DimensaoEtiqueta(ByVal Modelo As String, ByVal Largura As Double, ByVal Altura As Double, ByVal Zoom As Integer, ByVal TipoCod As Integer, ByVal Cor As System.Drawing.Color, _
                         ByVal CorFundo As System.Drawing.Color, ByVal Legenda As Boolean, ByVal FonteLegenda As String, ByVal TamanhoLegenda As Integer, ByVal EstiloLegenda As Drawing.FontStyle, ByVal Alinhamento As Integer, ByVal Margem As Integer, ByVal PosLatCod As Double, ByVal PosSupCod As Double, ByVal AlturaCod As Double, ByVal LarguraCod As Double, ByVal ValorExCod As String, ByVal TextoLivre As Boolean, ByVal TextLivreEx As String, ByVal CorTextoLivre As System.Drawing.Color, ByVal FonteTextoLivre As String, ByVal TamanhoFonteTextoLivre As Integer, ByVal EstiloTextoLivre As Drawing.FontStyle, ByVal PosLatTextoLivre As Double, ByVal PosSupTextoLivre As Double, ByVal ImagemBase As Boolean, ByVal CaminhoImagemBase As String, ByVal PosLatImagem As Double, ByVal PosSupImagem As Double, ByVal AlturaImagemPixel As Integer, ByVal LarguraImagemPixel As Integer)

        ' Altura and Largura are in millimetres, and dividing by 25.4 gives inches despite the MM
        ' suffix. Multiplying by 72 then gives pixels. Example: 50 mm gives 1.9685 in, then
        ' 141.73, which is stored as 142 because assigning a Double to an Integer rounds.
        Dim EtiquetaAlturaMM As Double = Altura / 25.4
        Dim EtiquetaLarguraMM As Double = Largura / 25.4
        Dim EtiquetaAlturaPixel As Integer = EtiquetaAlturaMM * 72
        Dim EtiquetaLarguraPixel As Integer = EtiquetaLarguraMM * 72

        ' Zoom is a percentage, so 150 gives a factor of 1.5. That factor scales every size,
        ' position and font below, while the XML keeps the unscaled inputs.
        Dim EscalaAporte As Double = Zoom / 100

        Dim BarCodeAlturaMM As Double
        Dim BarCodeLarguraMM As Double
        Dim BarCodeAlturaPixel As Integer
        Dim BarCodeLarguraPixel As Integer

        ' A TipoCod at or below PUltimoCod1D takes the linear path with BarCode, and anything
        ' above it uses BarCode2D. The same test is repeated twice below, so all three tests must
        ' stay in agreement.
        If TipoCod <= PUltimoCod1D Then
            BarCodeLarguraMM = LarguraCod / 25.4
            BarCodeAlturaMM = AlturaCod / 25.4
            BarCodeLarguraPixel = BarCodeLarguraMM * 72
            BarCodeAlturaPixel = BarCodeAlturaMM * 72
        Else
            BarCodeLarguraMM = LarguraCod / 0.001
            BarCodeAlturaMM = AlturaCod / 0.001
            BarCodeLarguraPixel = BarCodeLarguraMM * 72
            BarCodeAlturaPixel = BarCodeAlturaMM * 72
        End If

        ' The barcode position uses the same millimetre-to-pixel conversion, before zoom.
        Dim BarCodePosLatMM As Double = PosLatCod / 25.4
        Dim BarCodePosSupMM As Double = PosSupCod / 25.4
        Dim BarCodePosLatPixel As Integer = BarCodePosLatMM * 72
        Dim BarCodePosSupPixel As Integer = BarCodePosSupMM * 72

        ' The canvas takes the whole label size in scaled pixels. Example: a 100 x 50 mm label at
        ' 100% gives 283 x 142.
        picEtiqueta.Size = New Size(EtiquetaLarguraPixel * EscalaAporte, EtiquetaAlturaPixel * EscalaAporte)

        ' The Graphics comes from picBarCode and is passed to the control's Barcode method. Each
        ' branch disposes it right after rendering, so any new rendering path must do the same.
        Dim g As Graphics = picBarCode.CreateGraphics
        Dim AlturaLegenda As Integer = 0

        If TipoCod <= PUltimoCod1D Then
            'Código de barra Linear
            BarCode.SerialNo = BarSerial
            BarCode.Unit = GraphicsUnit.Pixel
            ' These values are pixels already multiplied by zoom. Example: 40 mm at 100% gives 113
            ' px wide.
            BarCode.BarcodeWidth = BarCodeLarguraPixel * EscalaAporte
            BarCode.BarcodeHeight = BarCodeAlturaPixel * EscalaAporte
        Else
            'Código de barra 2D
            BarCode2D.SerialNo = BarSerial2
            BarCode2D.Unit = GraphicsUnit.Pixel
            ' For 2D codes, LarguraCod and AlturaCod are used as the module width and the row
            ' height multiplier, not as millimetres. They are scaled by zoom and rounded to whole
            ' pixels, so a value of 2 at 150% becomes 3.
            Dim Xunit As Integer = LarguraCod * EscalaAporte
            Dim Y As Integer = AlturaCod * EscalaAporte
            BarCode2D.Xunit = Xunit
            BarCode2D.Ymultiplier = Y
        End If

        ' A new AutenticarCodigo is created on each call just to reach ValCod. Its result, built
        ' from TipoCod and ValorExCod, becomes the caption that every Case encodes.
        Dim frmaux As New AutenticarCodigo

        ' This maps the form's index to the library's own CodeType numbering; for example, index 2
        ' sends 4 and index 4 sends 15. An index that matches no Case leaves CodeType and Caption
        ' as they were after the previous call.
        Select Case TipoCod
            Case 0 'Code 11 
                BarCode.CodeType = 0
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 1 'Code 39 
                BarCode.CodeType = 1
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 2 'Code 39 Estentido
                BarCode.CodeType = 4
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 3 'Code 93 
                BarCode.CodeType = 4
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 4 'Code 2/5 Industrial
                BarCode.CodeType = 15
                ' Indices 4, 5, 6 and 15 have the library compute the check digit and print it.
                ' Indices 0, 1, 2, 3 and 12 do neither. All other linear indices compute it but
                ' keep it hidden.
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 5 'Interleaved 2/5
                BarCode.CodeType = 12
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 6 'Code 2/5 Matrix
                BarCode.CodeType = 18
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 7 'Rodin
                BarCode.CodeType = 37
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 8 'Codabar
                BarCode.CodeType = 8
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 9 'MSI Plessey
                BarCode.CodeType = 8
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 10 'MSI Plessey spin
                BarCode.CodeType = 8
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 11 'Plessey ModDUU
                BarCode.CodeType = 8
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 12 'EAN 13
                BarCode.CodeType = 2
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 13 'EAN 8
                BarCode.CodeType = 6
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 14 'EAN 13 Com Complemento
                BarCode.CodeType = 7
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 15 '2/5 Industrial OAP Coordenada
                BarCode.CodeType = 40
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 16 'Code 11 (Planetário) Descontinuado
                BarCode.CodeType = 9
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 17 'Code 11 (Simples) Descontinuado
                BarCode.CodeType = 9
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 18 'Data Matrix
                ' Data Matrix, PDF417, QR, Aztec and index 24 use StartMode Automatico. Indices 22
                ' and 23 use SemIncremento instead.
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.Automatico
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bDataMatrix
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 19 'PDF417
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.Automatico
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bPDF417
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 20 'Qr-Code
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.Automatico
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bQrCode
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 21 'Aztec Code
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.Automatico
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bAztec
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 22 'Maxicode
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.SemIncremento
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bMaxicode
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 23 'Superpage417
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.SemIncremento
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bMicroPDF417
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
            Case 24 '2D-Matrix 
                BarCode2D.StartMode = Abcnet2dLib.Abcnet2d.Start.Automatico
                BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.bAzcA
                BarCode2D.Caption = frmaux.ValCod(TipoCod, ValorExCod)
        End Select


        ' The colours are split into R, G and B once, so the same integers feed both FromArgb
        ' calls and the XML. FromArgb with three arguments rebuilds a fully opaque colour, so any
        ' alpha in Cor or CorFundo is dropped.
        Dim CorRvar As Integer = Cor.R
        Dim CorGvar As Integer = Cor.G
        Dim CorBvar As Integer = Cor.B
        Dim CorFundoRvar As Integer = CorFundo.R
        Dim CorFundoGvar As Integer = CorFundo.G
        Dim CorFundoBvar As Integer = CorFundo.B

        If TipoCod <= PUltimoCod1D Then
            'Código de barra Linear
            BarCode.ForeColor = System.Drawing.Color.FromArgb(CorRvar, CorGvar, CorBvar)
            BarCode.BackColor = System.Drawing.Color.FromArgb(CorFundoRvar, CorFundoGvar, CorFundoBvar)
            If Legenda = True Then
                BarCode.ShowText = True
                ' The legend font follows zoom and is truncated to a whole size. Example: 10 at
                ' 150% gives 15, and 9 at 125% gives 11.
                Dim TamFonteLegem As Integer = TamanhoLegenda * EscalaAporte
                BarCode.Font = New Font(FonteLegenda, TamFonteLegem, EstiloLegenda)
                ' lblCodBarra gets the same font and the caption, so the form's label matches the
                ' text the barcode prints.
                Me.lblCodBarra.Font = New Font(FonteLegenda, TamFonteLegem, EstiloLegenda)
                Me.lblCodBarra.Text = BarCode.Caption
                ' AlturaLegenda stays 0 on every path, so the picture box height below is the
                ' barcode height alone.
                AlturaLegenda = 0
                ' Alinhamento values 0, 1 and 2 select near, centre and far. Any other value
                ' leaves TextAlign as an earlier call set it.
                Select Case Alinhamento
                    Case 0
                        BarCode.TextAlign = StringAlignment.Near
                    Case 1
                        BarCode.TextAlign = StringAlignment.Center
                    Case 2
                        BarCode.TextAlign = StringAlignment.Far
                End Select
            End If

            If Legenda = False Then
                BarCode.ShowText = False
                AlturaLegenda = 0
            End If

            If PEspelhar = True Then
                BarCode.Mirror = True
            Else
                BarCode.Mirror = False
            End If

            ' The quiet margin is scaled like every other size.
            BarCode.MarginSize = Margem * EscalaAporte

            If FlagIndicador = True Then
                BarCode.Indicators = True
            Else
                BarCode.Indicators = False
            End If

            If FlagBorda = True Then
                ' Index 15 sets only the bearer size and the extension, leaving BothBearers as it
                ' was. Every other linear type turns both bearers on. Without FlagBorda all three
                ' settings are reset, with a size of 0.
                If TipoCod = 15 Then
                    BarCode.BearerSize = PExpessuraBorda
                    BarCode.ExtendBearers = True
                Else
                    BarCode.BothBearers = True
                    BarCode.ExtendBearers = True
                    BarCode.BearerSize = PExpessuraBorda
                End If
            Else
                BarCode.BothBearers = False
                BarCode.ExtendBearers = False
                BarCode.BearerSize = 0
            End If
            ' Rendering happens only after every property has been set. A property changed after
            ' this call would not show until the next call.
            picBarCode.Image = BarCode.Barcode(g)
            g.Dispose()

            ' The barcode's position and size are in scaled pixels. Example: a lateral position of
            ' 10 mm gives 28 px, or 56 px at 200%.
            picBarCode.Location = New System.Drawing.Point(BarCodePosLatPixel * EscalaAporte, BarCodePosSupPixel * EscalaAporte)
            picBarCode.Size = New Size(BarCodeLarguraPixel * EscalaAporte, (BarCodeAlturaPixel + AlturaLegenda) * EscalaAporte)
            picBarCode.BackColor = System.Drawing.Color.White

            Dim BarCodeAlturaMM2 As Double = Math.Round(0.0847 * BarCode.ImageHeight, 2)
            Dim BarCodeLarguraMM2 As Double = Math.Round(0.0847 * BarCode.ImageWidth, 2)

            ' The linear branch reports the requested AlturaCod and LarguraCod exactly as passed,
            ' whatever the zoom.
            Me.lblDimensao.Text = "Height: " & AlturaCod.ToString & " mm Width: " & LarguraCod.ToString & " mm"

        Else
            'Código de barra 2D
            If PEspelhar = True Then
                BarCode2D.Mirror = True
            Else
                BarCode2D.Mirror = False
            End If

            ' Mirroring and colours are set before rendering, just as on the linear path.
            BarCode2D.ForeColor = System.Drawing.Color.FromArgb(CorRvar, CorGvar, CorBvar)
            BarCode2D.BackColor = System.Drawing.Color.FromArgb(CorFundoRvar, CorFundoGvar, CorFundoBvar)
            picBarCode.Image = BarCode2D.Barcode(g)
            g.Dispose()

            picBarCode.Location = New System.Drawing.Point(BarCodePosLatPixel * EscalaAporte, BarCodePosSupPixel * EscalaAporte)
            ' The 2D box is sized from LarguraCod and AlturaCod times zoom, the same numbers used
            ' for Xunit and Ymultiplier, not from the rendered image size.
            Dim xLarg As Integer = LarguraCod * EscalaAporte
            Dim yAlt As Integer = AlturaCod * EscalaAporte
            picBarCode.Size = New Size(xLarg, yAlt)
            picBarCode.BackColor = System.Drawing.Color.White
            ' The 2D dimension text is refreshed only at exactly 100% zoom; at any other zoom
            ' lblDimensao keeps its old text. The size shown is 0.0847 times the image's pixel
            ' count, rounded to two decimals, so 200 px gives 16.94 mm.
            If EscalaAporte = 1 Then

                Dim BarCodeAlturaMM2 As Double = Math.Round(0.0847 * BarCode2D.ImageHeight, 2)
                Dim BarCodeLarguraMM2 As Double = Math.Round(0.0847 * BarCode2D.ImageWidth, 2)

                Me.lblDimensao.Text = "Height: " & BarCodeAlturaMM2.ToString & " mm Width: " & BarCodeLarguraMM2.ToString & " mm"

            End If

        End If

        Dim CorRTxtLivre As Integer = CorTextoLivre.R
        Dim CorGTxtLivre As Integer = CorTextoLivre.G
        Dim CorBTxtLivre As Integer = CorTextoLivre.B

        ' The free-text label is placed with the same millimetre-to-pixel conversion and zoom as
        ' the barcode. BringToFront moves it to the front of the z-order among its sibling
        ' controls.
        If TextoLivre = True Then
            Me.lblTextoLivre.Visible = True
            Me.lblTextoLivre.AutoSize = True
            Me.lblTextoLivre.BackColor = System.Drawing.Color.White
            Me.lblTextoLivre.BackColor = System.Drawing.Color.White
            Me.lblTextoLivre.BringToFront()
            ' The font size is scaled and rounded to a whole number. Example: 9 at 125% gives
            ' 11.25, which becomes 11.
            Dim TamLivre As Integer = TamanhoFonteTextoLivre * EscalaAporte
            Me.lblTextoLivre.Font = New Font(FonteTextoLivre, TamLivre, EstiloTextoLivre)
            Me.lblTextoLivre.ForeColor = System.Drawing.Color.FromArgb(CorRTxtLivre, CorGTxtLivre, CorBTxtLivre)
            Dim PosPxLat As Double = PosLatTextoLivre / 25.4
            Dim PosPxSup As Double = PosSupTextoLivre / 25.4
            Dim PosLat As Integer = PosPxLat * 72
            Dim PosSup As Integer = PosPxSup * 72
            Me.lblTextoLivre.Location = New Point(PosLat * EscalaAporte, PosSup * EscalaAporte)
            Me.lblTextoLivre.Text = TextLivreEx
        End If
        ' When the option is off, the label is only hidden. Its text, font and position stay from
        ' the last time it was shown.
        If TextoLivre = False Then
            Me.lblTextoLivre.Visible = False
        End If

        ' The base image's position is converted from millimetres, but its size is already in
        ' pixels and only gets zoom. Example: LarguraImagemPixel 200 at 50% gives 100.
        If ImagemBase = True Then
            Dim PosPxLatImagem As Double = PosLatImagem / 25.4
            Dim PosPxSupImagem As Double = PosSupImagem / 25.4
            Dim PosLatImagemPixel As Integer = PosPxLatImagem * 72
            Dim PosSupImagemPixel As Integer = PosPxSupImagem * 72
            Dim Caminho As String = CaminhoImagemBase

            Try
                Me.picImagemBase.Visible = True
                Me.picImagemBase.Location = New Point(PosLatImagemPixel * EscalaAporte, PosSupImagemPixel * EscalaAporte)
                Me.picImagemBase.Size = New Size(LarguraImagemPixel * EscalaAporte, AlturaImagemPixel * EscalaAporte)
                ' With StretchImage, the picture fills the box's size whatever its own dimensions
                ' are.
                Me.picImagemBase.SizeMode = PictureBoxSizeMode.StretchImage
                ' Image.FromFile keeps the file open for as long as the Image lives, so the chosen
                ' file stays locked until it is collected. It throws OutOfMemoryException for a file
                ' that is not a valid image.
                Me.picImagemBase.Image = Image.FromFile(Caminho)
                ' A 32-bit copy is shown: Mono's libgdiplus paints nothing for a 24-bit picture
                ' (JPEG, RGB PNG) stretched to exactly its own size.
                Me.picImagemBase.Image = New Bitmap(Me.picImagemBase.Image)
            Catch ex As OutOfMemoryException
                ' Each handled failure shows a message, clears picEtiqueta's image and unchecks
                ' chkImagemBase. FileNotFoundException does not derive from ArgumentException, so
                ' each exception reaches its own handler. Other exception types are not caught
                ' here and pass to the caller.
                Dim Msg01 As String = "Unable to load the image."
                MsgBox(Msg01, vbCritical, "Error")
                Me.picEtiqueta.Image = Nothing
                Me.chkImagemBase.Checked = False
            Catch ex As ArgumentException
                Dim Msg02 As String = "Image path is not valid."
                MsgBox(Msg02, vbCritical, "Error")
                Me.picEtiqueta.Image = Nothing
                Me.chkImagemBase.Checked = False
            Catch ex As FileNotFoundException
                Dim Msg02 As String = "File not found."
                MsgBox(Msg02, vbCritical, "Error")
                Me.picEtiqueta.Image = Nothing
                Me.chkImagemBase.Checked = False
            End Try

        End If

        ' Turning the option off drops the picture reference and hides the box.
        If ImagemBase = False Then
            Me.picImagemBase.Image = Nothing
            Me.picImagemBase.Visible = False
        End If

        ' The file is temp2.xml in the application's startup folder, and it is overwritten on each
        ' save. The root is Etiqueta, which holds Modelo and CodBarra, with TextoLivre nested
        ' inside CodBarra.
        If FlagEscreveXMl = True Then
            Try
                Dim aux As String
                aux = Application.StartupPath & "\temp2.xml"
                ' The writer emits UTF-8 and indents each level with one tab.
                Dim doc As XmlTextWriter = New XmlTextWriter(aux, System.Text.Encoding.UTF8)
                doc.IndentChar = ControlChars.Tab
                doc.Indentation = 1
                doc.Formatting = Formatting.Indented
                doc.WriteStartDocument(True)
                doc.WriteStartElement("Etiqueta")
                doc.WriteStartElement("Modelo")
                doc.WriteElementString("Nome", Modelo)
                ' Booleans and numbers are passed where strings are expected, so VB converts them
                ' implicitly. True is written as "True", and Doubles use the current culture's
                ' decimal separator, so any reader must parse with the same culture.
                doc.WriteElementString("flg_ImagemBase", ImagemBase)
                doc.WriteElementString("CaminhoImagemBase", CaminhoImagemBase)
                doc.WriteElementString("PosLatImagem", PosLatImagem)
                doc.WriteElementString("PosSupImagem", PosSupImagem)
                doc.WriteElementString("AlturaImagemPixel", AlturaImagemPixel)
                doc.WriteElementString("LarguraImagemPixel", LarguraImagemPixel)
                doc.WriteElementString("TipoDado", "0")
                doc.WriteEndElement() 'Fecha o no: Modelo

                'Código de Barra
                doc.WriteStartElement("CodBarra")
                ' The colours are saved as the separate channels extracted above, and the sizes
                ' and positions as the unscaled inputs.
                doc.WriteElementString("TipoCod", TipoCod)
                doc.WriteElementString("CorR", CorRvar)
                doc.WriteElementString("CorG", CorGvar)
                doc.WriteElementString("CorB", CorBvar)
                doc.WriteElementString("CorFundoR", CorFundoRvar)
                doc.WriteElementString("CorFundoG", CorFundoGvar)
                doc.WriteElementString("CorFundoB", CorFundoBvar)
                doc.WriteElementString("flg_Legenda", Legenda)
                doc.WriteElementString("FonteLegenda", FonteLegenda)
                doc.WriteElementString("TamanhoLegenda", TamanhoLegenda)
                doc.WriteElementString("EstiloLegenda", EstiloLegenda)
                doc.WriteElementString("flg_Espelhar", PEspelhar)
                doc.WriteElementString("Alinhamento", Alinhamento)
                doc.WriteElementString("Margem", Margem)
                doc.WriteElementString("PosLatCod", PosLatCod)
                doc.WriteElementString("PosSupCod", PosSupCod)
                doc.WriteElementString("AlturaCod", AlturaCod)
                doc.WriteElementString("LarguraCod", LarguraCod)
                doc.WriteElementString("ValorExCod", ValorExCod)
                ' The form-level flags are saved here next to the parameters, so the file holds
                ' the full state used to render.
                doc.WriteElementString("Indicador", FlagIndicador)
                doc.WriteElementString("Borda", FlagBorda)
                doc.WriteElementString("EspessuraBorda", PExpessuraBorda)

                'Código de Barra - Texto livre
                doc.WriteStartElement("TextoLivre")
                doc.WriteElementString("flg_TextoLivre", TextoLivre)
                doc.WriteElementString("TextoLivreEx", TextLivreEx)
                doc.WriteElementString("CorTextoLivreR", CorRTxtLivre)
                doc.WriteElementString("CorTextoLivreG", CorGTxtLivre)
                doc.WriteElementString("CorTextoLivreB", CorBTxtLivre)
                doc.WriteElementString("FonteTextoLivre", FonteTextoLivre)
                doc.WriteElementString("TamanhoFonteTextoLivre", TamanhoFonteTextoLivre)
                doc.WriteElementString("EstiloTextoLivre", EstiloTextoLivre)
                doc.WriteElementString("PosLatTextoLivre", PosLatTextoLivre)
                doc.WriteElementString("possuptextolivre", PosSupTextoLivre)

                ' The three closes must run in this order: TextoLivre, then CodBarra, then the
                ' root. Close then flushes the file to disk.
                doc.WriteEndElement() 'Fecha o no: CodBarra-TextoLivre

                doc.WriteEndElement() 'Fecha o no: CodBarra

                doc.WriteEndElement() 'Fecha o Raiz

                doc.Close()

                ' FlagEtiquetaNova is set only after the whole file is written and closed. An
                ' IOException is swallowed silently, which leaves the flag unchanged and the file
                ' possibly incomplete.
                FlagEtiquetaNova = True

            Catch e As IOException
            End Try
        End If

    End Sub

#End Region
#Region " Controle Cadeado "
    ''' <summary>
    ''' Unlocks editing: it shows ImageList1 image 1 and enables txtValor and cmdSalvar.
    ''' FechaCadeado is its mirror, with image 0 and both controls disabled. Each call gives
    ''' picCadeado a new Bitmap built from the list image.
    ''' </summary>
    Friend Sub AbreCadeado()
        Dim resource As Short = 1
        Dim img2 As New Bitmap(ImageList1.Images(1))
        Me.picCadeado.Image = img2
        Me.txtValor.Enabled = True
        Me.cmdSalvar.Enabled = True
    End Sub
    ''' <summary>
    ''' Locks editing, so the value cannot be changed or saved until AbreCadeado runs.
    ''' </summary>
    Friend Sub FechaCadeado()
        Dim resource As Short = 1
        Dim img As New Bitmap(ImageList1.Images(0))
        Me.picCadeado.Image = img
        Me.txtValor.Enabled = False
        Me.cmdSalvar.Enabled = False
    End Sub
#End Region

End Class
