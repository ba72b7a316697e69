' Handles the main window's lifecycle, the per-symbology sample values and zoom changes. On load
' the form registers itself in Variaveis, shows the opening dialog, reads margins, decrypts the
' two serial fields from conf.xml, fills the symbology list and draws a first barcode through
' Dimensao before the selection dialog opens. The combo index drives buc, and the zoom track bar
' feeds lblZoom, which Dimensao and IntDimensao draw from. On closing, temp2.xml can be saved as a
' .bf2 label and is then deleted.
Imports System.Xml
Imports Obviex.CipherLite
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Printing
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads conf.xml from the startup folder and decrypts the Aqui element with the CP element's
    ''' text as passphrase. Only XmlException and FileNotFoundException are caught and reported; any
    ''' other exception leaves this method.
    ''' </summary>
    Private Sub aquii()
        Dim file As String = Application.StartupPath + "\conf.xml"
        Dim xmlReader As XmlTextReader = New XmlTextReader(file)
        Dim aqu As String = Nothing
        Dim kiquepinga As String = Nothing
        Dim Msg As String

        Try
            ' Parse the file and display each of the nodes.
            xmlReader.MoveToContent()

            ' Both elements are looked for in one pass, so their order in the file does not
            ' matter. If an element appears more than once, the last one wins.
            While xmlReader.Read()

                If xmlReader.NodeType = XmlNodeType.Element And xmlReader.Name = "CP" Then
                    ' Steps from the start tag onto its text node, whose Value is the element
                    ' content. An empty element moves onto the end tag instead and yields an empty
                    ' string.
                    xmlReader.Read()
                    kiquepinga = xmlReader.Value
                End If
                If xmlReader.NodeType = XmlNodeType.Element And xmlReader.Name = "Aqui" Then
                    xmlReader.Read()
                    aqu = xmlReader.Value
                End If
            End While
            xmlReader.Close()


            ' The stored value is Base64 text, so it is turned back into bytes before decryption.
            Dim eudmeid() As Byte = Encoder.Base64Decode(aqu)

            ' The result is kept in the Aqui field, and the two serial fields below are cut from
            ' it.
            Aqui = Rijndael.Decrypt(eudmeid, kiquepinga, "", 256, 10, "", "MD5")
            ' Mid is 1-based, so a 20-character result splits into characters 1 to 10 and 11 to
            ' 20. Mid returns an empty string when the start lies past the end, so a result of 10
            ' or fewer characters leaves BarSerial2 empty.
            Variaveis.BarSerial = Mid(Aqui, 1, 10)
            Variaveis.BarSerial2 = Mid(Aqui, 11, 10)
        Catch xmle As XmlException
            Msg = "Não foi possível abrir o arquivo de configurações."
            MsgBox(Msg, MsgBoxStyle.Critical, "Error")
            xmlReader.Close()
        Catch fnfe As System.IO.FileNotFoundException
            Msg = "Não foi possível abrir o aquivo temporário. Este programa será fechado."
            MsgBox(Msg, MsgBoxStyle.Critical, "Error")

            xmlReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Puts a sample value into txtValor for the symbology index and returns the box's text. The
    ''' cases follow the order in which frmPrincipal_Load adds names to cboSimbologias, so 0 is Code
    ''' 39 and 24 is Aztec. An index outside 0 to 24 changes nothing and returns whatever the box
    ''' already holds.
    ''' </summary>
    Public Function buc(ByVal TipoCod As Integer) As String

        Select Case TipoCod

            Case 0
                Me.txtValor.Text = "TELRAREX1234"
            Case 1
                Me.txtValor.Text = "telrarex1234"
            Case 2
                Me.txtValor.Text = "1234"
            Case 3
                Me.txtValor.Text = "1234"
            Case 4
                Me.txtValor.Text = "1000000"
            ' Index 5 is EAN 13. Its 12-digit sample matches the load-time hint to enter the first
            ' 12 digits, and Load also preselects index 5.
            Case 5
                Me.txtValor.Text = "100000000000"
            Case 6
                Me.txtValor.Text = "10000000000"
            Case 7
                Me.txtValor.Text = "789741"
            Case 8
                Me.txtValor.Text = "TELRAREX1234"
            Case 9
                Me.txtValor.Text = "TELRAREX1234"
            Case 10
                Me.txtValor.Text = "1234"
            Case 11
                Me.txtValor.Text = "7771234567500122"
            Case 12
                Me.txtValor.Text = "1234"
            Case 13
                Me.txtValor.Text = "TELRAREX1234"
            Case 14
                Me.txtValor.Text = "telrarex1234"
            Case 15
                Me.txtValor.Text = "2100000000000"
            Case 16
                Me.txtValor.Text = "100000000000"
            Case 17
                Me.txtValor.Text = "(10)telrarex1234"
            Case 18
                Me.txtValor.Text = "TelraRex The First Name in Barcode"
            Case 19
                Me.txtValor.Text = "1234"
            Case 20
                Me.txtValor.Text = "TelraRex The First Name in Barcode"
            Case 21
                Me.txtValor.Text = "TelraRex The First Name in Barcode"
            Case 22
                Me.txtValor.Text = "TelraRex The First Name in Barcode"
            Case 23
                Me.txtValor.Text = "TelraRex"
            Case 24
                Me.txtValor.Text = "TelraRex The First Name in Barcode"

        End Select

        buc = Me.txtValor.Text

    End Function

    ''' <summary>
    ''' The close is never cancelled here. The save prompt appears only in label mode
    ''' (FlagTipoTrabalho = 1) while the label is still marked new.
    ''' </summary>
    Private Sub frmPrincipal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim tempGraphicFile As New System.IO.FileInfo(Application.StartupPath + "\temp2.xml")
        Dim Tempsalvar As System.IO.FileInfo
        Dim msg As String
        Dim Retorno As Integer
        If Variaveis.FlagTipoTrabalho = 1 Then
            If Variaveis.FlagEtiquetaNova Then
                msg = "The definitions of this tag are not saved. Want to save the settings before exiting?"
                Retorno = MsgBox(msg, MsgBoxStyle.YesNo, "Attention")
                ' MsgBox returns MsgBoxResult.Yes, which has the same value (6) as
                ' DialogResult.Yes, so the comparison holds.
                If Retorno = Windows.Forms.DialogResult.Yes Then
                    Dim SalvarArquivo As New SaveFileDialog
                    With SalvarArquivo
                        .Title = "Save as"
                        .OverwritePrompt = True
                        .AddExtension = True
                        .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                        .FilterIndex = 1
                    End With
                    If SalvarArquivo.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Try
                            ' Saving is a copy of the working temp2.xml to the chosen .bf2 path,
                            ' overwriting any existing file.
                            Tempsalvar = tempGraphicFile.CopyTo(SalvarArquivo.FileName, True)
                            Variaveis.FlagEtiquetaNova = False
                            Variaveis.PNomeEtiqueta = SalvarArquivo.FileName
                        Catch exc As System.IO.IOException
                            msg = "Could not write the label."
                            MsgBox(msg, MsgBoxStyle.Critical, "Error")
                            ' The label stays marked as new when the copy fails, so
                            ' FlagEtiquetaNova still reflects that nothing was written.
                            Variaveis.FlagEtiquetaNova = True
                        End Try
                    End If
                End If
            End If
        End If
        Try
            ' Runs whether or not the user saved, so the working file is removed on every close.
            ' FileInfo.Delete does not throw when the file is absent.
            tempGraphicFile.Delete()
        Catch exc As System.IO.IOException
            msg = "Could not delete the temporary file."
            MsgBox(msg, MsgBoxStyle.Critical, "Error")
        End Try
        Variaveis.FlagOrigemPedido = 0
        ' frmComprar is shown modally, and the close continues only after it is dismissed.
        If Variaveis.MostrouFormPedido = False Then
            Dim FrmComprar As New frmComprar
            FrmComprar.StartPosition = FormStartPosition.CenterParent
            FrmComprar.ShowDialog(Me)
        End If
        Exit Sub
    End Sub
   
    ''' <summary>
    ''' The order matters here. The form registers itself in Variaveis first, and aquii runs before
    ''' the demo notice is shown.
    ''' </summary>
    Private Sub frmPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Variaveis.g_frmPrincipal = Me
        Me.Width = 1118
        Me.Height = 709
        Variaveis.PMostrarNovaVersao = False
        Me.picEmail.Visible = False
        Me.GroupControlEtiqueta.Enabled = False
        Me.picRetrato.Visible = False
        Me.picPaisagem.Visible = False
        Me.lblTotalEtiqueta.Text = ""
        Me.lblFormatoEtiqueta.Text = ""

        Dim frmAbertura As New frmAbertura
        frmAbertura.StartPosition = FormStartPosition.CenterParent
        frmAbertura.ShowDialog(Me)
        LerMargem()
        Call aquii()
        Me.Text = "TelraRex Easy Barcode - Demo Version"
        Dim AvisoDemonstracao As New frmAvisoDemonstracao
        AvisoDemonstracao.StartPosition = FormStartPosition.CenterParent
        AvisoDemonstracao.ShowDialog(Me)

        Dim EstiloFonteA, EstiloFonteB As FontStyle

        Me.cboSimbologias.Items.Add("Code 39")
        cboSimbologias.Items.Add("Code 39 Extended")
        cboSimbologias.Items.Add("Interleaved 2 of 5")
        cboSimbologias.Items.Add("Interleaved 2 of 5 Mod 11")
        cboSimbologias.Items.Add("EAN 8")
        cboSimbologias.Items.Add("EAN 13")
        cboSimbologias.Items.Add("UPC A")
        cboSimbologias.Items.Add("Code 11")
        cboSimbologias.Items.Add("128 A")
        cboSimbologias.Items.Add("128 B")
        cboSimbologias.Items.Add("128 C")
        cboSimbologias.Items.Add("Code 128")
        cboSimbologias.Items.Add("Codabar")
        cboSimbologias.Items.Add("Code 93")
        cboSimbologias.Items.Add("Code 93 Extended")
        cboSimbologias.Items.Add("EAN 14 / DUN 14")
        cboSimbologias.Items.Add("ANATEL")
        cboSimbologias.Items.Add("EAN 128")
        cboSimbologias.Items.Add("PDF 417")
        cboSimbologias.Items.Add("Micro PDF")
        cboSimbologias.Items.Add("PDF Compact")
        cboSimbologias.Items.Add("Datamatrix")
        cboSimbologias.Items.Add("QR Code")
        cboSimbologias.Items.Add("Micro QR")
        cboSimbologias.Items.Add("Aztec")
        ' Choosing EAN 13 here is why the hint and sample value that follow are for a 12-digit
        ' numeric code.
        cboSimbologias.SelectedIndex = 5

        lblDescricao.Text = "Numeric barcode. Enter the first 12 digits of the code."
        ' Written after SelectedIndex is set, so this sample is what remains in the box whatever
        ' the combo change did to txtValor.
        txtValor.Text = "789123456789"

        GroupControlLegenda.Enabled = True
        Me.lblModeloEtiqueta.Enabled = False
        Me.cboModeloEtiqueta.Enabled = False
        Me.lblTitPosSupCod.Enabled = False
        Me.lblTitPosInfCod.Enabled = False
        Me.numPosSupCod.Enabled = False
        Me.numPosLatCod.Enabled = False

        lblStripTipo.Text = "Mode: Image"
        lblStripNomeArquivo.Text = ""
        Me.picEtiqueta.Visible = False
        Variaveis.FlagEscreveXMl = True
        Variaveis.FlagIndicador = False
        Variaveis.FlagBorda = False
        Variaveis.FlagExecutaTrocaFabricante = True
        Variaveis.PExpessuraBorda = 0
        Variaveis.FlagEtiquetaNova = True
        Variaveis.FlagNovoCodigo = True
        Variaveis.FlagDefault = True
        ' Work starts in image mode, so the Select Case below always takes Case 0 during load and
        ' Nome is empty.
        Variaveis.FlagTipoTrabalho = 0 '0: Imagem - 1:Etiqueta 
        lblZoom.Text = "100"
        numAltura.Value = 20
        numLargura.Value = 30

        FontEditFonte.Font = New Font("Arial", 10, FontStyle.Regular)
        FontEditFonte.Text = "Arial"
        numTamanhoFonte.Value = 10
        EstiloFonteA = FontEditFonte.Font.Style

        lblTextoLivre.Visible = False
        lblTextoLivre.AutoSize = True
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BringToFront()

        FontEditTexto.Font = New Font("Arial", 10, FontStyle.Regular)
        FontEditTexto.Text = "Arial"
        numTamanhoFonteTexto.Value = 10
        EstiloFonteB = FontEditTexto.Font.Style

        ColorEditTexto.Color = Color.Black
        txtTextoLivreEx.Text = "Text"

        GroupControlFigura.Enabled = False
        GroupControlTexto.Enabled = False
        GroupControlCodBarras.Enabled = False

        Me.picImagemBase.Visible = False
        Me.cmdFonteTextoLivre.Enabled = False
        Me.picBorracha.Visible = False
        Me.cmdBorracha.Visible = False

        Variaveis.Margem = 0
        Variaveis.Alinhamento = 1

        Select Case Variaveis.FlagTipoTrabalho
            Case 0
                Nome = ""
            Case 1
                Nome = Me.cboModeloEtiqueta.SelectedText
        End Select

        ' Zoom is a percentage from 25 to 500. It reaches the drawing code as text through
        ' lblZoom, whose load-time value is 100.
        Me.ZoomTrackBar.Properties.Minimum = 25 ' Setting the minimum of the track bar
        Me.ZoomTrackBar.Properties.Maximum = 500 ' Setting the maximum of the track bar
        Me.ZoomTrackBar.Value = 100 ' Setting the initial value of the track bar

        'Color1:Barras / Color2: Fundo
        ColorEditBarras.Color = Color.Black
        ColorEditFundo.Color = Color.White
        ' The first barcode is drawn with fixed black bars on white rather than the color editors'
        ' values, although those editors were set to the same colors just above. The arguments are
        ' the 30 by 20 size, 100% zoom, EAN 13 and the sample value.
        Call Dimensao(CDbl(numLargura.Value), CDbl(numAltura.Value), Me.lblZoom.Text, Me.cboSimbologias.SelectedIndex, Color.Black, Color.White,
                      chkLegenda.Checked, Me.FontEditFonte.Text, numTamanhoFonte.Value, EstiloFonteA, Alinhamento, Margem,
                      numAltura.Text, numLargura.Text, txtValor.Text, Nome)
        ' Set only after the initial Dimensao call.
        Variaveis.FlagChamaDimensao = True
        Call AbreCadeado()
        DelTemp()
        resetEtiqueta()

        Dim PM As Integer

        ' FindString returns -1 when no entry starts with PModeloPadrao, and a SelectedIndex of -1
        ' leaves the combo with no selection.
        PM = Me.cboModeloEtiqueta.FindString(Variaveis.PModeloPadrao)
        Me.cboModeloEtiqueta.SelectedIndex = PM

        ' Saving, printing and label menus stay disabled at startup, and only new, image, open and
        ' reading are offered.
        mnuSalvar.Enabled = False
        mnuImprimir.Enabled = False
        mnuImpressaoSequencial.Enabled = False
        mnuImpressaoListagem.Enabled = False
        mnuImpressaoQuantidade.Enabled = False

        mnuEtiqueta.Enabled = False

        toolbtnNovo.Enabled = True
        toolbtnImagem.Enabled = True
        toolbtnAbrir.Enabled = True
        toolbtnSalvar.Enabled = False
        toolbtnImprimir.Enabled = False
        toolbtnLeitura.Enabled = True

        ' The selection dialog opens last, once the form and its first barcode are fully set up.
        Dim FrmSelecao As New frmSelecao
        FrmSelecao.StartPosition = FormStartPosition.CenterParent
        FrmSelecao.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Mirrors the track bar value into lblZoom before calling IntDimensao, so the label already
    ''' holds the new zoom when redrawing starts.
    ''' </summary>
    Private Sub ZoomTrackBar_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomTrackBar.EditValueChanged
        Dim ValorZoom As String
        ValorZoom = ZoomTrackBar.Value
        Me.lblZoom.Text = ValorZoom
        IntDimensao()
        Exit Sub
    End Sub

End Class
