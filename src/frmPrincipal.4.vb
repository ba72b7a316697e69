' Handles the main form's File-menu and toolbar actions for labels: saving, opening, printing,
' sequential generation and switching to image mode. The working label lives in temp2.xml in the
' application folder. Saving copies that file to a .bf2 path the user picks, and opening copies
' the chosen .bf2 back over it. The two print handlers require a save first, so FlagEtiquetaNova
' and PNomeEtiqueta are shared state: the save and open code writes them and the print code reads
' them. Opening also reads the template code from the XML, looks up its size and layout in
' tblEtiqueta, and reloads the form; the image-mode handler turns the same menus and controls the
' other way.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports CipherLite
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.ImageProcessing.Color
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Atalasoft.Imaging.ImageProcessing
Imports DevExpress.XtraEditors
Imports System.Drawing.Drawing2D

Partial Public Class frmPrincipal

    ''' <summary>
    ''' Sequential print. A label that was never saved must be saved first. The handler then sets
    ''' PTipoImpressao and opens a print dialog, both chosen by the index of the selected symbology.
    ''' </summary>
    Private Sub ImpSeqToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpSeqToolStripMenuItem.Click
        ResetZoom()
        ' If the user cancels the save dialog, FlagEtiquetaNova stays True and the print block
        ' below is skipped, so nothing prints.
        If FlagEtiquetaNova = True Then 'tem que salvar com outro nome antes de salvar
            Dim arqOrig As FileInfo
            Dim arqCopia As FileInfo
            Dim SaveFile As New System.Windows.Forms.SaveFileDialog()
            Dim msg As String = "The definitions of this tag are not saved. To print you must first save your label."
            MsgBox(msg, MsgBoxStyle.Information, "Attention")
            arqCopia = New FileInfo(Application.StartupPath & "\temp2.xml")
            ' An empty PNomeEtiqueta means the label has never been written to a .bf2 file, so the
            ' dialog opens with no file name; otherwise it suggests the current name.
            If PNomeEtiqueta = "" Then
                With SaveFile
                    .Title = "Save as"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                End With
            Else
                With SaveFile
                    .Title = "Save"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                    .FileName = PNomeEtiqueta
                End With
            End If
            Cursor.Current = Cursors.WaitCursor
            If SaveFile.ShowDialog = DialogResult.OK Then
                If SaveFile.FileName = PNomeEtiqueta Then
                    SaveFile.OverwritePrompt = True
                Else
                    SaveFile.OverwritePrompt = False
                End If
                Try
                    ' CopyTo with overwrite True replaces any existing file at that path with the
                    ' contents of temp2.xml. Only IOException is handled here.
                    arqOrig = CType(arqCopia.CopyTo(SaveFile.FileName, True), FileInfo)
                    FlagEtiquetaNova = False
                    PNomeEtiqueta = SaveFile.FileName
                    Me.lblStripNomeArquivo.Text = "Label name: " & PNomeEtiqueta
                Catch objError As IOException
                    msg = "Could not write the label."
                    MsgBox(msg, MsgBoxStyle.Critical, "Error")
                    ' The label stays marked unsaved, so the print block below does not run after
                    ' a failed write.
                    FlagEtiquetaNova = True
                End Try
                Cursor.Current = Cursors.Default
            End If
        End If
        ' This is reached after a successful save just above, or right away when the label was
        ' already saved or opened from disk.
        If FlagEtiquetaNova = False Then
            Cursor.Current = Cursors.WaitCursor
            ' The index checks are separate If blocks, but their index sets do not overlap, so at
            ' most one dialog opens. An index of -1 (nothing selected) matches none of them.
            ' Indices 4, 5, 6 and 15 use frmImpSeqEanNovo with PTipoImpressao 1.
            If cboSimbologias.SelectedIndex = 4 Or cboSimbologias.SelectedIndex = 5 Or cboSimbologias.SelectedIndex = 6 Or cboSimbologias.SelectedIndex = 15 Then
                PTipoImpressao = 1
                Dim frm As New frmImpSeqEanNovo
                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog(Me)
            End If
            ' Indices 0 to 3 and 7 to 14 use frmImpSeqOutrosNovo with PTipoImpressao 4. Indices
            ' above 17 use the same dialog and value at the last check.
            If cboSimbologias.SelectedIndex = 0 Or cboSimbologias.SelectedIndex = 1 Or cboSimbologias.SelectedIndex = 2 Or cboSimbologias.SelectedIndex = 3 Or cboSimbologias.SelectedIndex = 7 Or cboSimbologias.SelectedIndex = 8 Or cboSimbologias.SelectedIndex = 9 Or cboSimbologias.SelectedIndex = 10 Or cboSimbologias.SelectedIndex = 11 Or cboSimbologias.SelectedIndex = 12 Or cboSimbologias.SelectedIndex = 13 Or cboSimbologias.SelectedIndex = 14 Then
                PTipoImpressao = 4
                Dim frm As New frmImpSeqOutrosNovo
                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog(Me)
            End If
            ' Index 16 gets its own dialog with PTipoImpressao 5. For example, selecting it sets 5
            ' and opens frmImpSeqAnatelNovo.
            If cboSimbologias.SelectedIndex = 16 Then
                PTipoImpressao = 5
                Dim frm As New frmImpSeqAnatelNovo
                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog(Me)
            End If
            ' Index 17 is the only one that gives PTipoImpressao 6.
            If cboSimbologias.SelectedIndex = 17 Then
                PTipoImpressao = 6
                Dim frm As New frmImpSeqEan128
                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog(Me)
            End If
            If cboSimbologias.SelectedIndex > 17 Then
                PTipoImpressao = 4
                Dim frm As New frmImpSeqOutrosNovo
                frm.StartPosition = FormStartPosition.CenterParent
                frm.ShowDialog(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Quantity print. It uses the same save-first step as sequential print, then always sets
    ''' PTipoImpressao 3 and opens frmImpQuant, whatever the symbology.
    ''' </summary>
    Private Sub ImpQuantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpQuantToolStripMenuItem.Click
        ResetZoom()
        If FlagEtiquetaNova = True Then 'tem que salvar com outro nome antes de salvar
            Dim arqOrig As FileInfo
            Dim arqCopia As FileInfo
            Dim SaveFile As New System.Windows.Forms.SaveFileDialog()
            Dim msg As String = "The definitions of this tag are not saved. To print you must first save your label."
            MsgBox(msg, MsgBoxStyle.Information, "Attention")
            arqCopia = New FileInfo(Application.StartupPath & "\temp2.xml")
            If PNomeEtiqueta = "" Then
                With SaveFile
                    .Title = "Save as"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                End With
            Else
                With SaveFile
                    .Title = "Save"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                    .FileName = PNomeEtiqueta
                End With
            End If
            Cursor.Current = Cursors.WaitCursor
            If SaveFile.ShowDialog = DialogResult.OK Then
                If SaveFile.FileName = PNomeEtiqueta Then
                    SaveFile.OverwritePrompt = True
                Else
                    SaveFile.OverwritePrompt = False
                End If
                Try
                    arqOrig = CType(arqCopia.CopyTo(SaveFile.FileName, True), FileInfo)
                    FlagEtiquetaNova = False
                    PNomeEtiqueta = SaveFile.FileName
                    Me.lblStripNomeArquivo.Text = "Label name: " & PNomeEtiqueta
                Catch objError As IOException
                    msg = "Could not write the label."
                    MsgBox(msg, MsgBoxStyle.Critical, "Error")
                    FlagEtiquetaNova = True
                End Try
                Cursor.Current = Cursors.Default
            End If
        End If
        ' FlagEtiquetaNova is False here only if the label was already saved or the save above
        ' succeeded.
        If FlagEtiquetaNova = False Then
            Cursor.Current = Cursors.WaitCursor
            PTipoImpressao = 3
            Dim frm As New frmImpQuant
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Save toolbar button. It copies temp2.xml to the chosen .bf2 path. On success it puts the
    ''' form in the saved-label state: print menus on, generation menus off. Cancelling the dialog
    ''' leaves every flag and menu unchanged.
    ''' </summary>
    Private Sub toolbtnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolbtnSalvar.Click
        Dim arqOrig As FileInfo
        Dim arqCopia As FileInfo
        Dim SaveFile As New System.Windows.Forms.SaveFileDialog()
        Dim msg As String
        arqCopia = New FileInfo(Application.StartupPath & "\temp2.xml")
        If PNomeEtiqueta = "" Then
            With SaveFile
                .Title = "Save as"
                .AddExtension = True
                .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                .FilterIndex = 1
            End With
        Else
            With SaveFile
                .Title = "Save"
                .AddExtension = True
                .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                .FilterIndex = 1
                .FileName = PNomeEtiqueta
            End With
        End If
        Cursor.Current = Cursors.WaitCursor
        If SaveFile.ShowDialog = DialogResult.OK Then
            If SaveFile.FileName = PNomeEtiqueta Then
                SaveFile.OverwritePrompt = True
            Else
                SaveFile.OverwritePrompt = False
            End If
            Try
                arqOrig = CType(arqCopia.CopyTo(SaveFile.FileName, True), FileInfo)
                ' Clearing FlagEtiquetaNova and storing the path is what later lets the print
                ' handlers skip their save prompt.
                FlagEtiquetaNova = False
                PNomeEtiqueta = SaveFile.FileName
                Me.lblStripNomeArquivo.Text = "Label name: " & PNomeEtiqueta
                mnuImprimir.Enabled = True
                mnuImpressaoSequencial.Enabled = True
                mnuImpressaoListagem.Enabled = True
                mnuImpressaoQuantidade.Enabled = True
                ' The generation menus are the ones the image-mode handler enables, so they are
                ' turned off once the work is a saved label.
                mnuGerarManual.Enabled = False
                mnuGerarSeq.Enabled = False
                mnuGerarListagem.Enabled = False

                toolbtnImprimir.Enabled = True
                toolbtnImagem.Enabled = False
            Catch objError As IOException
                msg = "Could not write the label."
                MsgBox(msg, MsgBoxStyle.Critical, "Error")
                ' On a failed copy the label stays unsaved and the menus keep their previous
                ' state.
                FlagEtiquetaNova = True
            End Try
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Open toolbar button. It copies the chosen .bf2 over temp2.xml, finds the template code in
    ''' it, loads the template's size, sheet, orientation and manufacturer from the database, then
    ''' refills the form from the temporary file.
    ''' </summary>
    Private Sub toolbtnAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolbtnAbrir.Click
        Dim dlgFileOpen As New System.Windows.Forms.OpenFileDialog()
        Dim arqOrig As FileInfo
        Dim arqCopia As FileInfo
        Dim msg As String
        Dim strArquivoXMl As String
        Dim strCaminho As String
        Dim cmdSet As OleDbCommand
        Dim rsTabela As OleDbDataReader
        Dim cnTabela As OleDbConnection
        Dim strsql As String
        Dim intColunas As Integer
        Dim intFileiras As Integer
        Dim intPos As Integer
        Dim strfabricante As String
        Dim strTipo As String
        Dim intQuant As Integer
        Dim DimPosPainelInicaliza As New System.Drawing.Point
        ' The label picture is reset to the top-left corner on white before the dialog appears.
        ' FlagChamaDimensao and flagNovaEtiqueta are cleared here and set back to True on cancel
        ' or after a full open; the early Exit Sub paths leave them False.
        picEtiqueta.Visible = True
        picEtiqueta.BackColor = Color.White
        DimPosPainelInicaliza.X = 0
        DimPosPainelInicaliza.Y = 0
        picEtiqueta.Location = DimPosPainelInicaliza
        picBarCode.BringToFront()
        FlagChamaDimensao = False
        flagNovaEtiqueta = False
        With dlgFileOpen
            .CheckFileExists = True
            .ShowReadOnly = False
            .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
            .FilterIndex = 1
        End With
        Cursor.Current = Cursors.WaitCursor
        If dlgFileOpen.ShowDialog = DialogResult.OK Then
            mnuNovoEtiqueta.Checked = True
            mnuNovoImagem.Checked = False

            mnuNovoEtiqueta.Enabled = False
            mnuNovoImagem.Enabled = True
            ImagemToolStripMenuItem.Enabled = True
            EtiquetaToolStripMenuItem.Enabled = False
            GroupControlEtiqueta.Enabled = True
            arqOrig = New FileInfo(dlgFileOpen.FileName)
            Try
                ' Every later read, and every later save, works on this temporary copy rather than
                ' the opened file. If the copy fails, the sub exits after the menu changes above
                ' have already been made.
                arqCopia = CType(arqOrig.CopyTo(Application.StartupPath & "\temp2.xml", True), FileInfo)
            Catch objError As IOException
                msg = "Could not read the label file."
                MsgBox(msg, MsgBoxStyle.Critical, "Error")
                Exit Sub
            End Try
            strCaminho = Application.StartupPath & "\temp2.xml"
            ' The loop scans forward to the first element named Nome and takes the node after it
            ' as the template code. If no such element exists, strArquivoXMl stays Nothing and the
            ' query is given an empty string.
            Dim xmlTexto As XmlTextReader = New XmlTextReader(strCaminho)
            Try
                xmlTexto.MoveToContent()
                While xmlTexto.Read()
                    If xmlTexto.NodeType = XmlNodeType.Element And xmlTexto.Name = "Nome" Then
                        xmlTexto.Read()
                        strArquivoXMl = xmlTexto.Value
                        Exit While
                    End If
                End While
                xmlTexto.Close()
                cnTabela = New OleDbConnection(CaminhoDef)
                cnTabela.Open()
                ' OleDb binds ? placeholders by position, so "@Codigo" is only a label; what
                ' matters is that this is the first parameter added.
                strsql = "Select Codigo, Altura, Largura, Colunas, Fileiras, Folha, Fabricante, Orientacao From tblEtiqueta Where Codigo=?"
                Try
                    cmdSet = New OleDbCommand(strsql, cnTabela)
                    cmdSet.Parameters.AddWithValue("@Codigo", If(strArquivoXMl, ""))
                    rsTabela = cmdSet.ExecuteReader()
                    ' With no matching template the label cannot be shown. By this point temp2.xml
                    ' already holds the opened file.
                    If rsTabela.Read() = False Then
                        msg = "There is no model registered to this label. You can not open this label. Set the label model." & Chr(13) & "Go to the File menu - New label, then access Label menu - Template and select New button and set the model."
                        MsgBox(msg, MsgBoxStyle.Critical, "Error")
                        rsTabela.Close()
                        cnTabela.Close()
                        rsTabela = Nothing
                        cnTabela = Nothing
                        Exit Sub
                    End If
                    ' PAltura and PLargura take the template's dimensions. The image-mode handler
                    ' later overwrites them with its own limits.
                    PAltura = rsTabela.Item("Altura")
                    PLargura = rsTabela.Item("Largura")
                    Me.lblFormatoEtiqueta.Text = rsTabela.Item("Folha")
                    intColunas = rsTabela.Item("Colunas")
                    intFileiras = rsTabela.Item("Fileiras")
                    ' Labels per sheet is columns times rows. For example, 3 columns and 10 rows
                    ' show 30.
                    intQuant = intColunas * intFileiras
                    Me.lblTotalEtiqueta.Text = intQuant
                    strTipo = rsTabela.Item("Orientacao")
                    strfabricante = rsTabela.Item("Fabricante")

                    ' "P" shows the portrait picture and "L" the landscape picture. Any other
                    ' value leaves both pictures as they were.
                    Select Case strTipo
                        Case "P"
                            picPaisagem.Visible = False
                            picRetrato.Visible = True
                        Case "L"
                            picPaisagem.Visible = True
                            picRetrato.Visible = False
                    End Select
                    'colocando o fabricante
                    intPos = cboFabricante.FindString((strfabricante))
                    cboFabricante.SelectedIndex = intPos
                    TrocaFabricante(cboFabricante.SelectedItem)
                Catch objError As System.Data.OleDb.OleDbException
                    msg = "Could not read the label file."
                    MsgBox(msg, MsgBoxStyle.Critical, "Error")
                    rsTabela.Close()
                    cnTabela.Close()
                    rsTabela = Nothing
                    cnTabela = Nothing
                    Exit Sub
                End Try
            Catch objError As FileNotFoundException
                msg = "Unable to open the temporary file. This program will be closed."
                MsgBox(msg, MsgBoxStyle.Critical, "Error")
                FlagEtiquetaNova = False
                xmlTexto.Close()
                End
            End Try
            ' From here on the form is in saved-label mode. Print and save are enabled, the
            ' generation menus are off, and the template and position controls are unlocked.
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
            Me.lblStripTipo.Text = "Mode: Label"
            Me.lblStripNomeArquivo.Text = "File: " & dlgFileOpen.FileName
            toolbtnSalvar.Enabled = True
            toolbtnImprimir.Enabled = True
            toolbtnImagem.Enabled = False
            ' The order matters. Both flags must be False before lerTemporarioEtiqueta runs and
            ' are set back to True only after it returns.
            FlagEscreveXMl = False 'lerTemporario vai escrever valores padrões
            FlagDefault = False
            lerTemporarioEtiqueta()
            FlagEscreveXMl = True
            FlagChamaDimensao = True
            FlagDefault = True

            ' Work type 1 marks label mode; the image-mode handler sets 0.
            FlagTipoTrabalho = 1
            ' PCodigo takes whichever template is selected after the reload.
            PCodigo = cboModeloEtiqueta.SelectedItem

        Else
            ' On cancel the flags cleared at the start are restored and the current label is left
            ' untouched.
            FlagChamaDimensao = True
            flagNovaEtiqueta = True
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sequential generation. It closes the listing panel if it is open, then chooses a dialog
    ''' using the same index groups as sequential printing. It sets no PTipoImpressao and needs no
    ''' saved label.
    ''' </summary>
    Private Sub SequencialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SequencialToolStripMenuItem.Click
        ResetZoom()
        If FlagPainelList = True Then
            g_frmListagem.Close()
        End If
        ' Indices 4, 5, 6 and 15 use frmSeqEan; 16 uses frmSeqAnatel; 17 uses frmSeqEan128;
        ' everything else from 0 upward uses frmSeqOutros.
        If cboSimbologias.SelectedIndex = 4 Or cboSimbologias.SelectedIndex = 5 Or cboSimbologias.SelectedIndex = 6 Or cboSimbologias.SelectedIndex = 15 Then
            Dim frm As New frmSeqEan
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
        If cboSimbologias.SelectedIndex = 0 Or cboSimbologias.SelectedIndex = 1 Or cboSimbologias.SelectedIndex = 2 Or cboSimbologias.SelectedIndex = 3 Or cboSimbologias.SelectedIndex = 7 Or cboSimbologias.SelectedIndex = 8 Or cboSimbologias.SelectedIndex = 9 Or cboSimbologias.SelectedIndex = 10 Or cboSimbologias.SelectedIndex = 11 Or cboSimbologias.SelectedIndex = 12 Or cboSimbologias.SelectedIndex = 13 Or cboSimbologias.SelectedIndex = 14 Then
            Dim frm As New frmSeqOutros
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
        If cboSimbologias.SelectedIndex = 16 Then
            Dim frm As New frmSeqAnatel
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
        If cboSimbologias.SelectedIndex = 17 Then
            Dim frm As New frmSeqEan128
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
        If cboSimbologias.SelectedIndex > 17 Then
            Dim frm As New frmSeqOutros
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Opens the listing window as a modal dialog after resetting zoom.
    ''' </summary>
    Private Sub ArquivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArquivoToolStripMenuItem.Click
        ResetZoom()
        Dim frm As New frmListagem
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The handler acts only when manual generation is not already checked. It closes the listing
    ''' panel, checks the manual entry, and makes the sequential and listing entries available.
    ''' </summary>
    Private Sub ManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem.Click
        If mnuGerarManual.Checked = False Then
            If FlagPainelList = True Then
                g_frmListagem.Close()
            End If
            mnuGerarManual.Checked = True
            mnuGerarSeq.Enabled = True
            mnuGerarListagem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches to image mode. It marks the work as unsaved-free (FlagTipoTrabalho 0,
    ''' FlagEtiquetaNova False), locks the label-only controls and print menus, enables the
    ''' generation menus, and resets size, text, figure and barcode settings to their defaults.
    ''' </summary>
    Private Sub ImagemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImagemToolStripMenuItem.Click
        FlagTipoTrabalho = 0
        ' With FlagEtiquetaNova False the print handlers would not prompt for a save, but their
        ' menus are disabled below.
        FlagEtiquetaNova = False

        mnuNovoEtiqueta.Checked = False
        mnuNovoImagem.Checked = True

        mnuNovoImagem.Enabled = False
        mnuNovoEtiqueta.Enabled = True
        ImagemToolStripMenuItem.Enabled = False
        EtiquetaToolStripMenuItem.Enabled = True
        GroupControlEtiqueta.Enabled = False
        picRetrato.Visible = False
        picPaisagem.Visible = False
        ' Clearing the sheet and count labels removes the template data that the open handler
        ' displayed.
        lblTotalEtiqueta.Text = ""
        lblFormatoEtiqueta.Text = ""
        lblModeloEtiqueta.Enabled = False
        cboModeloEtiqueta.Enabled = False
        lblTitPosSupCod.Enabled = False
        lblTitPosInfCod.Enabled = False
        numPosSupCod.Enabled = False
        numPosLatCod.Enabled = False
        ' Symbologies up to PUltimoCod1D get a limit of 500 and a default of 20 by 30. Higher
        ' indices get a limit of 255, whole numbers only, and 3 by 30. PAltura and PLargura take
        ' the same limits.
        If cboSimbologias.SelectedIndex <= PUltimoCod1D Then
            numAltura.Maximum = 500
            numLargura.Maximum = 500
            numAltura.Value = 20
            numLargura.Value = 30
            PAltura = 500
            PLargura = 500
        Else
            numAltura.Maximum = 255
            numLargura.Maximum = 255
            numAltura.DecimalPlaces = 0
            numLargura.DecimalPlaces = 0
            numAltura.Value = 3
            numLargura.Value = 30
            PAltura = 255
            PLargura = 255
        End If
        ' Both position offsets return to zero, since image mode has no template positions.
        numPosLatCod.Value = 0
        numPosSupCod.Value = 0
        mnuAbrir.Enabled = True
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
        Me.lblStripTipo.Text = "Mode: Image"
        Me.lblStripNomeArquivo.Text = ""
        toolbtnNovo.Enabled = True
        toolbtnImagem.Enabled = True
        toolbtnAbrir.Enabled = True
        toolbtnSalvar.Enabled = False
        toolbtnImprimir.Enabled = False
        toolbtnLeitura.Enabled = True

        ' The label picture is hidden. The free-text label is prepared hidden, sized to its text,
        ' on white and in front of the other controls.
        picEtiqueta.Visible = False
        lblTextoLivre.Visible = False
        lblTextoLivre.AutoSize = True
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BringToFront()
        ' Free-text defaults are Arial, size 10, black, with the text "Text". The font box and the
        ' size control are set to match.
        FontEditTexto.Font = New Font("Arial", 10, FontStyle.Regular)
        FontEditTexto.Text = "Arial"
        numTamanhoFonteTexto.Value = 10
        Dim stilo As FontStyle = FontEditTexto.Font.Style
        ColorEditTexto.Color = Color.Black
        txtTextoLivreEx.Text = "Text"
        ' The figure, text and barcode groups start disabled.
        GroupControlFigura.Enabled = False
        GroupControlTexto.Enabled = False
        GroupControlCodBarras.Enabled = False
        picImagemBase.Visible = False
        picBorracha.Visible = False
        cmdBorracha.Visible = False
        ' The preview image and the path and size of any base image are cleared, along with the
        ' base-image and free-text checkboxes.
        wkImgPreview.Image = Nothing
        wkImgPreview.Visible = False
        txtCaminho.Text = ""
        numAlturaImagem.Value = 0
        numLarguraImagem.Value = 0
        chkImagemBase.Checked = False
        chkTextoLivre.Checked = False
        ' resetEtiqueta and IntDimensao run last, after the numeric limits and default values
        ' above have been set.
        resetEtiqueta()
        IntDimensao()
        Dim cor As Color

    End Sub

End Class
