' Switches the main form between label mode and image mode and opens the secondary dialogs for
' reading, sequences, lists, help pages and printing from a file. Opening a label copies the
' chosen .bf2 file to temp2.xml in the startup folder and reads its first Nome element as a model
' code. That code is looked up in tblEtiqueta to fill the sheet size, label count and orientation,
' and then lerTemporarioEtiqueta loads the rest of the label. The handlers share form-level state:
' FlagTipoTrabalho (1 for label, 0 for image), FlagEtiquetaNova (label not yet saved),
' PAltura/PLargura and PCodigo. Printing from a file needs a saved label, so an unsaved label is
' first written by copying temp2.xml to a file the user picks.
Imports ABCNet2DLib
Imports ABCNetLib
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Xml
Imports Atalasoft
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    Private Sub mnuAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbrir.Click
        Dim caminho As String
        Dim strNome As String
        Dim abrir As New OpenFileDialog
        Dim drCaminho As OleDbDataReader
        Dim conCaminho As OleDbConnection
        Dim cmdCaminho As OleDbCommand
        Dim strOrientacao As String
        Dim strFabricante As String
        Dim intLinha As Integer
        Dim intTotal As Integer
        Dim intColuna As Integer
        Dim strKey As String
        Dim intTotEtiqueta As Integer

        ' The canvas is set up before the dialog opens. FlagChamaDimensao and FlagNovaEtiqueta are
        ' lowered here and raised again only on success or cancel. Every error path that exits
        ' early leaves both flags False.
        picEtiqueta.Visible = True
        picEtiqueta.BackColor = System.Drawing.Color.White
        picEtiqueta.Location = New Point(0, 0)
        picBarCode.BringToFront()
        FlagChamaDimensao = False
        FlagNovaEtiqueta = False
        ' mudando o formato do filetopen
        With abrir
            .CheckFileExists = True
            .ShowReadOnly = False
            ' Only .bf2 files are offered, and CheckFileExists makes the dialog refuse a name that
            ' does not exist, so the copy below starts from an existing file.
            .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
            .FilterIndex = 1
        End With

        ' verificando
        Cursor.Current = Cursors.WaitCursor
        If abrir.ShowDialog = DialogResult.OK Then
            ' The menus and groups switch to label mode before the file is read. If a later step
            ' exits with an error, the form stays in this partly switched state.
            mnuNovoEtiqueta.Checked = True
            mnuNovoImagem.Checked = False
            mnuNovoEtiqueta.Enabled = False
            mnuNovoImagem.Enabled = True
            ImagemToolStripMenuItem.Enabled = True
            EtiquetaToolStripMenuItem.Enabled = False
            GroupControlEtiqueta.Enabled = True
            GroupControlCodBarras.Enabled = True
            Dim fToCopy As New FileInfo(abrir.FileName)
            Dim fCopied As FileInfo
            Try
                ' All work is done on a working copy that overwrites any earlier temp2.xml. The
                ' print-from-file handler copies this same file back out when it saves, so the two
                ' handlers share it.
                fCopied = fToCopy.CopyTo(Application.StartupPath & "\temp2.xml", True)
            Catch IOExc As IOException
                strNome = "Could not read the label file.."
                MsgBox(strNome, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End Try
            ' caminho is reused: first it holds the temp file path, then the SQL text.
            caminho = Application.StartupPath & "\temp2.xml"
            Dim objReadXML As New XmlTextReader(caminho)
            Try
                objReadXML.MoveToContent()
                ' Scans forward to the first element named Nome. The extra Read moves onto its
                ' text node, whose Value is the model code. If no Nome element exists, strNome
                ' stays Nothing, and the parameter below falls back to an empty string, so the
                ' query simply finds no row.
                While objReadXML.Read
                    ' verifica se temos um elemento
                    If (objReadXML.NodeType = XmlNodeType.Element And objReadXML.Name = "Nome") Then
                        ' verificando se está no elemento certo
                        objReadXML.Read()
                        strNome = objReadXML.Value
                        Exit While
                    End If
                End While
                ' fechando o objeto
                objReadXML.Close()
                conCaminho = New OleDbConnection(CaminhoDef)
                conCaminho.Open()
                ' criando o comando
                caminho = "Select Codigo, Altura, Largura, Colunas, Fileiras, Folha, Fabricante, Orientacao From tblEtiqueta Where Codigo=?"
                Try
                    cmdCaminho = New OleDbCommand(caminho, conCaminho)
                    ' OleDb binds parameters by position, so this value fills the single ?
                    ' placeholder whatever name it is given.
                    cmdCaminho.Parameters.AddWithValue("@Codigo", If(strNome, ""))
                    drCaminho = cmdCaminho.ExecuteReader
                    ' verificando
                    If drCaminho.Read = False Then
                        strNome = "There is no model registered to this label. You can not open this label. Set the label model." & vbCr & "Go to the File menu - New label, then access Label menu - Template and select New button and set the model."
                        MsgBox(strNome, MsgBoxStyle.Critical, "Error")
                        drCaminho.Close()
                        conCaminho.Close()
                        drCaminho = Nothing
                        conCaminho = Nothing
                        Exit Sub
                    End If
                    ' The sheet data come from the model row. For example, Colunas 3 and Fileiras
                    ' 10 give intTotEtiqueta 30, which is shown as "30".
                    PAltura = CDbl(drCaminho("Altura"))
                    PLargura = CDbl(drCaminho("Largura"))
                    lblFormatoEtiqueta.Text = CStr(drCaminho("Folha"))
                    intColuna = CInt(drCaminho("Colunas"))
                    intLinha = CInt(drCaminho("Fileiras"))
                    intTotEtiqueta = intColuna * intLinha
                    lblTotalEtiqueta.Text = CStr(intTotEtiqueta)
                    strOrientacao = CStr(drCaminho("Orientacao"))
                    strFabricante = CStr(drCaminho("Fabricante"))
                    ' "P" shows the portrait picture and "L" the landscape one. Any other value
                    ' leaves both pictures as they were.
                    Select Case strOrientacao
                        Case "P"
                            picPaisagem.Visible = False
                            picRetrato.Visible = True
                        Case "L"
                            picPaisagem.Visible = True
                            picRetrato.Visible = False
                        Case Else
                    End Select
                    ' FindString returns the first item starting with the manufacturer text,
                    ' ignoring case, or -1 if there is none. A -1 clears the selection before
                    ' TrocaFabricante receives the selected item.
                    intTotal = cboFabricante.FindString(strFabricante)
                    cboFabricante.SelectedIndex = intTotal
                    ' esta sub-rotina lista os etiquetas ******************************************************
                    TrocaFabricante(CStr(cboFabricante.SelectedItem))
                    ' ******************************************************************************************
                Catch IOExc As OleDbException
                    strNome = "Unable to open the settings file."
                    MsgBox(strNome, MsgBoxStyle.Critical, "Error")
                    drCaminho.Close()
                    conCaminho.Close()
                    drCaminho = Nothing
                    conCaminho = Nothing
                    Exit Sub
                End Try

            Catch IOe As FileNotFoundException
                ' If the temporary copy cannot be found once reading starts, the message is shown
                ' and End terminates the whole application, not just this load.
                strNome = "Unable to open the temporary file. This program will be closed."
                MsgBox(strNome, MsgBoxStyle.Critical, "Error")
                FlagEtiquetaNova = False
                objReadXML.Close()
                End
            End Try
            ' Reached only after a successful load. The opened label counts as saved, so printing
            ' from a file will not ask to save it first.
            FlagEtiquetaNova = False
            mnuNovoEtiqueta.Checked = True
            mnuNovoImagem.Checked = False
            mnuSalvar.Enabled = True
            mnuImprimir.Enabled = True
            mnuImpressaoSequencial.Enabled = True
            mnuImpressaoListagem.Enabled = True
            mnuImpressaoQuantidade.Enabled = True
            mnuGerarManual.Enabled = False
            mnuGerarSeq.Enabled = False
            mnuGerarListagem.Enabled = False
            mnuArqGerar.Enabled = False
            mnuEtiqueta.Enabled = True
            cmdSalvar.Enabled = True
            cmdSalvar.Text = "Save label"
            lblModeloEtiqueta.Enabled = True
            cboModeloEtiqueta.Enabled = True
            lblTitPosSupCod.Enabled = True
            numPosSupCod.Enabled = True
            lblTitPosInfCod.Enabled = True
            numPosLatCod.Enabled = True
            lblStripTipo.Text = "Mode: Label"
            lblStripNomeArquivo.Text = "File: " & abrir.FileName
            toolbtnSalvar.Enabled = True
            toolbtnImprimir.Enabled = True
            toolbtnImagem.Enabled = False
            picBorracha.Visible = True
            cmdBorracha.Visible = True

            ' FlagEscreveXMl and FlagDefault are False only while lerTemporarioEtiqueta fills the
            ' controls from temp2.xml, then raised again. Anything that reads them during that
            ' call sees them lowered, and moving the call outside this bracket changes that.
            FlagEscreveXMl = False
            FlagDefault = False
            lerTemporarioEtiqueta()
            FlagEscreveXMl = True
            FlagChamaDimensao = True
            FlagDefault = True
            FlagTipoTrabalho = 1
            ' PCodigo is read after the load, so it reflects the model selection that
            ' lerTemporarioEtiqueta leaves in the combo.
            PCodigo = CStr(cboModeloEtiqueta.SelectedItem)
        Else
            ' ---------------------- o usuário cancelou a chamada do arquivo ------------------
            ' ---------------------------------------------------------------------------------
            FlagChamaDimensao = True
            ' On cancel, the two flags lowered at the start are restored and nothing else changes.
            FlagNovaEtiqueta = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuNovoEtiqueta_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles mnuNovoEtiqueta.Click
        Dim conNova As OleDbConnection
        Dim drNova As OleDbDataReader
        Dim cmdNova As OleDbCommand
        Dim caminho As String
        Dim lngCodMax As Integer
        Dim Cor As System.Drawing.Color
        Dim style As FontStyle

        ' Altera variável para identificar o trabalho do Easy ...
        ' Etiqueta = 1 e Imagem = 0
        FlagTipoTrabalho = 1
        ' A new label starts as unsaved, so printing from a file will first force a save.
        FlagEtiquetaNova = True
        ' controlando os menus
        mnuNovoEtiqueta.Checked = True
        mnuNovoImagem.Checked = False
        mnuNovoEtiqueta.Enabled = False
        mnuNovoImagem.Enabled = True
        ImagemToolStripMenuItem.Enabled = True
        EtiquetaToolStripMenuItem.Enabled = False
        GroupControlEtiqueta.Enabled = True
        lblModeloEtiqueta.Enabled = True
        cboModeloEtiqueta.Enabled = True
        lblTitPosSupCod.Enabled = True
        lblTitPosInfCod.Enabled = True
        numPosSupCod.Enabled = True
        numPosLatCod.Enabled = True
        mnuAbrir.Enabled = True
        mnuSalvar.Enabled = True
        mnuImprimir.Enabled = True
        mnuImpressaoSequencial.Enabled = True
        mnuImpressaoListagem.Enabled = True
        mnuImpressaoQuantidade.Enabled = True
        mnuGerarManual.Enabled = False
        mnuGerarSeq.Enabled = False
        mnuGerarListagem.Enabled = False
        mnuEtiqueta.Enabled = True
        mnuArqGerar.Enabled = False
        cmdSalvar.Enabled = True
        cmdSalvar.Text = "Save label"
        lblStripTipo.Text = "Mode: Label"
        lblStripNomeArquivo.Text = "Label name: No label name"
        toolbtnNovo.Enabled = True
        toolbtnImagem.Enabled = False
        toolbtnAbrir.Enabled = True
        toolbtnSalvar.Enabled = True
        toolbtnImprimir.Enabled = True
        toolbtnLeitura.Enabled = True
        ' Free-text defaults are reset to Arial, size 10, black, with the sample "Text", and the
        ' text and figure groups are disabled until the user turns them on.
        lblTextoLivre.Visible = False
        lblTextoLivre.AutoSize = True
        lblTextoLivre.BackColor = System.Drawing.Color.White
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BringToFront()
        FontEditTexto.Font = New Drawing.Font("Arial", 10, FontStyle.Regular)
        FontEditTexto.Text = "Arial"
        numTamanhoFonteTexto.Value = 10
        style = FontEditTexto.Font.Style
        ColorEditTexto.Color = Color.Black
        txtTextoLivreEx.Text = "Text"
        GroupControlFigura.Enabled = False
        GroupControlTexto.Enabled = False
        GroupControlCodBarras.Enabled = True
        lblTitTextoEx.Enabled = False
        txtTextoLivreEx.Enabled = False
        lblTitCor.Enabled = False
        ColorEditTexto.Enabled = False
        lblTitFonte.Enabled = False
        FontEditTexto.Enabled = False
        lblTitTamanho.Enabled = False
        numTamanhoFonteTexto.Enabled = False
        numPosLatTextoLivre.Value = 0
        numPosSupTextoLivre.Value = 0

        ' The image controls are cleared and disabled: the path, the proportional lock, the size
        ' and position fields, and the preview.
        lblCaminho.Enabled = False
        txtCaminho.Enabled = False
        txtCaminho.Text = ""
        cmdCaminho.Enabled = False
        chkProporcao.Enabled = False
        lblAlturaImagem.Enabled = False
        lblLarguraImagem.Enabled = False
        numAlturaImagem.Enabled = False
        numLarguraImagem.Enabled = False
        picSemCadeado.Visible = False
        picComCadeado.Visible = False
        wkImgPreview.Image = Nothing
        grpImgPreview.Enabled = False
        numAlturaImagem.Value = 0
        numLarguraImagem.Value = 0
        numPosLatImagem.Value = 0
        numPosSupImagem.Value = 0
        picImagemBase.Visible = False
        picBorracha.Visible = True
        cmdBorracha.Visible = True
        ' PIdxEtiqueta and PCodigo are taken from the model combo as it stands now, before the
        ' combo is moved to PModeloPadrao further down.
        PIdxEtiqueta = cboModeloEtiqueta.SelectedIndex
        PCodigo = CStr(CStr(cboModeloEtiqueta.SelectedItem()))
        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100

        ' The connection is opened and closed around DetalhesParciais but not passed to it. An
        ' InvalidCastException from that call is swallowed, so the rest of the setup still runs.
        conNova = New OleDbConnection(CaminhoDef)
        conNova.Open()
        Try
            DetalhesParciais()
        Catch e1 As InvalidCastException

        End Try
        conNova.Close()
        drNova = Nothing
        conNova = Nothing

        picEtiqueta.Visible = True
        picEtiqueta.BackColor = System.Drawing.Color.White
        picEtiqueta.Location = New Point(0, 0)
        picBarCode.BringToFront()
        ' If PModeloPadrao matches no item, FindString gives -1 and the model selection is
        ' cleared.
        Dim intIndex As Integer = cboModeloEtiqueta.FindString(PModeloPadrao)
        cboModeloEtiqueta.SelectedIndex = intIndex
        MostrarAvisoImpressao()
    End Sub

    Private Sub mnuNovoImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNovoImagem.Click
        ' Juntando template - não vai usar template - só na opção etiqueta.
        '=======================================================================
        FlagTipoTrabalho = 0
        ' Image mode is not treated as an unsaved label, so FlagEtiquetaNova is cleared. The label
        ' group, orientation pictures and label counts are emptied.
        FlagEtiquetaNova = False
        ' controlando os manis
        mnuNovoEtiqueta.Checked = False
        mnuNovoImagem.Checked = True
        mnuNovoImagem.Enabled = False
        mnuNovoEtiqueta.Enabled = True
        ImagemToolStripMenuItem.Enabled = False
        EtiquetaToolStripMenuItem.Enabled = True
        GroupControlEtiqueta.Enabled = False
        picRetrato.Visible = False
        picPaisagem.Visible = False
        lblTotalEtiqueta.Text = ""
        lblFormatoEtiqueta.Text = ""
        lblModeloEtiqueta.Enabled = False
        cboModeloEtiqueta.Enabled = False
        lblTitPosSupCod.Enabled = False
        lblTitPosInfCod.Enabled = False
        numPosSupCod.Enabled = False
        numPosLatCod.Enabled = False
        ' uso do controle numAltura e numLargura
        '=======================================================================
        If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
            ' códigos 1D
            '===========================================================================================
            numAltura.Maximum = 500
            numLargura.Maximum = 500
            numAltura.Value = 20
            numLargura.Value = 30
            PAltura = 500
            PLargura = 500
        Else
            ' códigos 2D
            '===========================================================================================
            numAltura.Maximum = 255
            numLargura.Maximum = 255
            ' The 2D branch forces whole numbers. The 1D branch does not restore DecimalPlaces, so
            ' after a 2D setup the fields keep 0 decimals.
            numAltura.DecimalPlaces = 0
            numLargura.DecimalPlaces = 0
            numAltura.Value = 3
            numLargura.Value = 30
            PAltura = 255
            PLargura = 255
        End If
        ' zerando - assumindo os valores default
        '=======================================================================
        numPosLatCod.Value = 0
        numPosSupCod.Value = 0
        ' controlando os botões
        '=======================================================================
        mnuAbrir.Enabled = True
        ' In image mode, saving, printing and the label menu are disabled, and generation from
        ' manual input, sequences or lists is enabled instead.
        mnuSalvar.Enabled = False
        mnuImprimir.Enabled = False
        mnuImpressaoSequencial.Enabled = False
        mnuImpressaoListagem.Enabled = False
        mnuImpressaoQuantidade.Enabled = False
        mnuGerarManual.Enabled = True
        mnuGerarSeq.Enabled = True
        mnuGerarListagem.Enabled = True
        mnuEtiqueta.Enabled = False
        mnuArqGerar.Enabled = True
        cmdSalvar.Enabled = True
        cmdSalvar.Text = "Save image"
        lblStripTipo.Text = "Mode: Image"
        lblStripNomeArquivo.Text = ""
        toolbtnNovo.Enabled = True
        toolbtnImagem.Enabled = True
        toolbtnAbrir.Enabled = True
        toolbtnSalvar.Enabled = False
        toolbtnImprimir.Enabled = False
        toolbtnLeitura.Enabled = True
        ' Image mode has no label canvas, so the canvas, the eraser and the base image are hidden,
        ' and the free-text and image inputs are cleared.
        picEtiqueta.Visible = False
        lblTextoLivre.Visible = False
        lblTextoLivre.AutoSize = True
        lblTextoLivre.BackColor = System.Drawing.Color.White
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BringToFront()
        FontEditTexto.Font = New Drawing.Font("Arial", 10, FontStyle.Regular)
        FontEditTexto.Text = "Arial"
        numTamanhoFonteTexto.Value = 10
        Dim style As FontStyle = FontEditTexto.Font.Style
        ColorEditTexto.Color = Color.Black
        txtTextoLivreEx.Text = "Text"
        GroupControlFigura.Enabled = False
        GroupControlTexto.Enabled = False
        GroupControlCodBarras.Enabled = False
        picImagemBase.Visible = False
        picBorracha.Visible = False
        cmdBorracha.Visible = False
        wkImgPreview.Image = Nothing
        wkImgPreview.Visible = False
        txtCaminho.Text = ""
        numAlturaImagem.Value = 0
        numLarguraImagem.Value = 0
        chkImagemBase.Checked = False
        chkTextoLivre.Checked = False

        ' resetEtiqueta and IntDimensao run last, after the size limits, PAltura/PLargura and all
        ' controls have their image-mode values.
        resetEtiqueta()
        IntDimensao()
        Dim Cor As Color
    End Sub

    Private Sub VerificarLeituraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerificarLeituraToolStripMenuItem.Click
        Cursor.Current = Cursors.WaitCursor
        ' The temporary image is saved first, then the reader form opens modally.
        ' toolbtnLeitura_Click follows the same sequence.
        SalvaImgTemp()
        Dim vLeitura As frmLeitura
        vLeitura = New frmLeitura
        vLeitura.StartPosition = FormStartPosition.CenterParent
        vLeitura.ShowDialog(Me)
    End Sub

    Private Sub mnuGerarListagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGerarListagem.Click
        Dim vLista As frmListagem
        ' Zoom is reset to its default before the list dialog opens. The sequence handler below
        ' does the same.
        ResetZoom()
        vLista = New frmListagem
        vLista.StartPosition = FormStartPosition.CenterParent
        vLista.ShowDialog(Me)
    End Sub


    Private Sub mnuGerarSeq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGerarSeq.Click
        ' fechando o painel da lista caso esteja aberto
        '===========================================================================================
        ResetZoom()
        ' An open list panel, tracked by FlagPainelList, is closed before a sequence dialog is
        ' shown.
        If FlagPainelList Then
            g_frmListagem.Close()
        End If

        ' códigcos 1D de 5 dígitos
        '===========================================================================================
        If cboSimbologias.SelectedIndex = 4 Or _
            cboSimbologias.SelectedIndex = 5 Or _
            cboSimbologias.SelectedIndex = 6 Or _
            cboSimbologias.SelectedIndex = 15 Then

            Dim vSeqEAN As frmSeqEan
            vSeqEAN = New frmSeqEan
            vSeqEAN.StartPosition = FormStartPosition.CenterParent
            vSeqEAN.ShowDialog(Me)
        End If
        ' códigos 1D até 20 dígitos
        '===========================================================================================
        If cboSimbologias.SelectedIndex = 0 Or _
            cboSimbologias.SelectedIndex = 1 Or _
            cboSimbologias.SelectedIndex = 2 Or _
            cboSimbologias.SelectedIndex = 3 Or _
            cboSimbologias.SelectedIndex = 7 Or _
            cboSimbologias.SelectedIndex = 8 Or _
            cboSimbologias.SelectedIndex = 9 Or _
            cboSimbologias.SelectedIndex = 10 Or _
            cboSimbologias.SelectedIndex = 11 Or _
            cboSimbologias.SelectedIndex = 12 Or _
            cboSimbologias.SelectedIndex = 13 Or _
            cboSimbologias.SelectedIndex = 14 Then
            Dim vSeqOutros As frmSeqOutros
            vSeqOutros = New frmSeqOutros
            vSeqOutros.StartPosition = FormStartPosition.CenterParent
            vSeqOutros.ShowDialog(Me)
        End If

        ' códigos 1D anatel
        '===========================================================================================
        If cboSimbologias.SelectedIndex = 16 Then
            Dim vSeqAnatel As frmSeqAnatel
            vSeqAnatel = New frmSeqAnatel
            vSeqAnatel.StartPosition = FormStartPosition.CenterParent
            vSeqAnatel.ShowDialog(Me)
        End If

        If cboSimbologias.SelectedIndex = 17 Then
            ' código EAN128
            '===========================================================================================
            Dim vSeqEan128 As frmSeqEan128
            vSeqEan128 = New frmSeqEan128
            vSeqEan128.StartPosition = FormStartPosition.CenterParent
            vSeqEan128.ShowDialog(Me)
        ElseIf cboSimbologias.SelectedIndex > 17 Then
            ' códigos 2D
            '===========================================================================================
            Dim vSeqOutros As frmSeqOutros
            vSeqOutros = New frmSeqOutros
            vSeqOutros.StartPosition = FormStartPosition.CenterParent
            vSeqOutros.ShowDialog(Me)
        End If
    End Sub

    Private Sub mnuArqSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArqSair.Click
        ' Any error raised while the application exits is ignored.
        On Error Resume Next
        Application.Exit()
    End Sub

    Private Sub toolFale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolFale.Click
        Dim vNoticias As frmNoticias
        ' PInboardWeb is set before frmNoticias is created. These four handlers differ only in the
        ' value they set (1, 4, 6 or 2).
        PInboardWeb = 1
        vNoticias = New frmNoticias
        vNoticias.StartPosition = FormStartPosition.CenterParent
        vNoticias.ShowDialog(Me)
    End Sub

    Private Sub toolVideos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolVideos.Click
        Dim vNoticias As frmNoticias
        PInboardWeb = 4
        vNoticias = New frmNoticias
        vNoticias.StartPosition = FormStartPosition.CenterParent
        vNoticias.ShowDialog(Me)
    End Sub

    Private Sub toolManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolManual.Click
        Dim vNoticias As frmNoticias
        PInboardWeb = 6
        vNoticias = New frmNoticias
        vNoticias.StartPosition = FormStartPosition.CenterParent
        vNoticias.ShowDialog(Me)
    End Sub

    Private Sub toolComoAutenticar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolComoAutenticar.Click
        Dim vNoticias As frmNoticias
        PInboardWeb = 2
        vNoticias = New frmNoticias
        vNoticias.StartPosition = FormStartPosition.CenterParent
        vNoticias.ShowDialog(Me)
    End Sub

    Private Sub toolbtnLeitura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolbtnLeitura.Click
        Dim vLeitura As frmLeitura

        Cursor.Current = Cursors.WaitCursor
        SalvaImgTemp()
        vLeitura = New frmLeitura
        vLeitura.StartPosition = FormStartPosition.CenterParent
        vLeitura.ShowDialog(Me)
    End Sub


    Private Sub ImpArqToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpArqToolStripMenuItem.Click

        ' Zoom is reset first, whether or not the label needs saving.
        ResetZoom()
        ' An unsaved label must be written to a .bf2 file before it can be printed from a file.
        ' The working copy temp2.xml is what gets saved.
        If FlagEtiquetaNova Then
            Dim dialogSave As SaveFileDialog
            dialogSave = New SaveFileDialog
            Dim strNome As String
            strNome = "The definitions of this tag are not saved. To print you must first save your label."
            MsgBox(strNome, MsgBoxStyle.Information, "Attention")
            Dim fToCopy As New FileInfo(Application.StartupPath & "\temp2.xml")
            Dim fCopied As FileInfo

            ' With no name yet, the dialog acts as "Save as". Otherwise it proposes the current
            ' label file name.
            If PNomeEtiqueta = "" Then
                With dialogSave
                    .Title = "Save as"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                End With
            Else
                With dialogSave
                    .Title = "Save"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                    .FileName = PNomeEtiqueta
                End With
            End If

            ' verificando
            Cursor.Current = Cursors.WaitCursor
            If dialogSave.ShowDialog = DialogResult.OK Then
                If dialogSave.FileName = PNomeEtiqueta Then
                    dialogSave.OverwritePrompt = True
                Else
                    dialogSave.OverwritePrompt = False
                End If

                Try
                    ' The working copy overwrites the chosen file. Success marks the label as
                    ' saved and records its name, while an IOException keeps it marked unsaved.
                    fCopied = fToCopy.CopyTo(dialogSave.FileName, True)
                    FlagEtiquetaNova = False
                    PNomeEtiqueta = dialogSave.FileName
                    lblStripNomeArquivo.Text = "Label name: " & PNomeEtiqueta
                Catch IOExc As IOException
                    strNome = "Could not write the label."
                    MsgBox(strNome, MsgBoxStyle.Critical, "Error")
                    FlagEtiquetaNova = True
                End Try
                Cursor.Current = Cursors.Default
            Else
                ' ---------------------- o usuário cancelou a chamada do arquivo ------------------
                ' ---------------------------------------------------------------------------------

            End If
        End If
        ' Printing runs only when the label is saved. Cancelling the save dialog or a failed copy
        ' leaves FlagEtiquetaNova True, so no print dialog opens.
        If FlagEtiquetaNova = False Then
            Cursor.Current = Cursors.WaitCursor
            ' PTipoImpressao is set to 2 before frmImpArquivoNovo is created and shown modally.
            PTipoImpressao = 2
            Dim impArquivo As frmImpArquivoNovo
            impArquivo = New frmImpArquivoNovo
            impArquivo.StartPosition = FormStartPosition.CenterParent
            impArquivo.ShowDialog(Me)
        End If
    End Sub

End Class
