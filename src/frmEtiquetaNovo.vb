' Lets the user browse the label templates stored in tblEtiqueta over OleDb, inspect the
' measurements, sheet, manufacturer and orientation of one template, delete templates, and confirm
' one as the template in use. Load and list clicks set CodigoEtiqueta, clear the list and call
' PesquisaDetalhes, which calls DetalhesTotais to refill the list and the detail controls for that
' code. Confirming writes the chosen code to the shared PCodigo and passes the manufacturer to the
' main form. Deleting refuses the template named in PCodigo and any row whose Sistema is 1, then
' reloads the view around PCodigo.
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class frmEtiquetaNovo
    ''' <summary>
    ''' Code of the template whose details are shown; DetalhesTotais uses it both to pick the list
    ''' entry and as the query parameter, so it must be set before each reload.
    ''' </summary>
    Dim CodigoEtiqueta As String
    ''' <summary>
    ''' Callers must clear lstEtiqueta first because DetalhesTotais only appends codes. An
    ''' InvalidCastException from the reload is ignored, while an OleDbException shows an error and
    ''' leaves the method early.
    ''' </summary>
    Public Sub PesquisaDetalhes()
        Cursor.Current = Cursors.WaitCursor
        cboFolha.Items.Add("Letter 216 x 279 mm")
        cboFolha.Items.Add("A4 210 x 297 mm")
        cboFolha.Items.Add("A5 148 x 210 mm")
        txtFabricante.Text = ""
        Dim cmdRegistro As OleDb.OleDbCommand
        Dim stDCBBase As OleDbConnection
        Dim recEtiqueta As OleDb.OleDbDataReader
        Dim stSQL As String
        Try
            DetalhesTotais()
        Catch exc As System.InvalidCastException
          'Fine, just ignore it
        Catch Exc As OleDb.OleDbException
            Dim strMsgError = "Could not read the label file."
            MsgBox(strMsgError, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            recEtiqueta = Nothing
            stDCBBase = Nothing
            Exit Sub
        End Try
        Cursor.Current = Cursors.Default
        recEtiqueta = Nothing
        stDCBBase = Nothing
    End Sub

    Private Sub DetalhesTotais()
        ' Any runtime error in this method jumps to the label at its end, whose Resume Next
        ' continues at the statement after the one that failed.
        On Error GoTo err_DetalhesTotais
        ' One connection, built from BarraFacil2D.CaminhoDef, serves both queries below.
        Dim stDCBBase As New OleDbConnection(BarraFacil2D.CaminhoDef)
        stDCBBase.Open()

        Dim stSQL2 As String
        stSQL2 = "Select Codigo From tblEtiqueta"
        Dim cmdRegistro2 As New OleDb.OleDbCommand(stSQL2, stDCBBase)
        Dim recEtiqueta2 As OleDb.OleDbDataReader = cmdRegistro2.ExecuteReader
        ' Every Codigo in the table is appended in reader order, so calling without clearing the
        ' list first would repeat the codes.
        While recEtiqueta2.Read()
            Dim txtNome2 As String = recEtiqueta2("Codigo")

            lstEtiqueta.Items.Add(txtNome2)
        End While
        ' Highlights the list entry equal to the current code so the list and the detail fields
        ' show the same template.
        lstEtiqueta.SelectedItem = Me.CodigoEtiqueta
        ' The reader is closed before the second command runs because an OleDb connection allows
        ' only one open reader at a time.
        If recEtiqueta2.IsClosed = False Then
            recEtiqueta2.Close()
        End If

        Dim stSQL As String
        stSQL = "Select MargemSup, MargemLat, DistVert, DistHor, Altura, Largura, Colunas, Fileiras, Folha, Fabricante, Orientacao From tblEtiqueta Where Codigo=?"
        Dim cmdRegistro As New OleDb.OleDbCommand(stSQL, stDCBBase)
        ' A Nothing code is sent as an empty string so the positional parameter always carries a
        ' value.
        cmdRegistro.Parameters.AddWithValue("@Codigo", If(Me.CodigoEtiqueta, ""))
        Dim recEtiqueta As OleDb.OleDbDataReader = cmdRegistro.ExecuteReader
        ' With no matching row, only a message appears and the detail controls keep their earlier
        ' values.
        If recEtiqueta.Read() = False Then
            Dim strMsgError = "There is no detail on the selected label."
            MsgBox(strMsgError, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Attention")
        Else
            Me.txtCodigo.Text = Me.CodigoEtiqueta
            Me.numMargemSup.Text = recEtiqueta("MargemSup")
            Me.numMargemLat.Text = recEtiqueta("MargemLat")
            Me.numDistVert.Text = recEtiqueta("DistVert")
            Me.numDistHor.Text = recEtiqueta("DistHor")
            Me.numAltura.Text = recEtiqueta("Altura")
            Me.numLargura.Text = recEtiqueta("Largura")
            Me.numEtColuna.Text = recEtiqueta("Colunas")
            Me.numEtLinha.Text = recEtiqueta("Fileiras")
            Me.txtFabricante.Text = recEtiqueta("Fabricante")

            Dim FolhaGet As String = recEtiqueta("Folha")
            Dim OrientacaoGet As String = recEtiqueta("Orientacao")
            'Para Selecionar o tipo de folha
            Select Case FolhaGet
                Case "Letter"
                    Me.cboFolha.SelectedIndex = 0
                Case "A4"
                    Me.cboFolha.SelectedIndex = 1
                Case "A5"
                    Me.cboFolha.SelectedIndex = 2
            End Select
            'Para Selecionar o tipo de Orientação
            Select Case OrientacaoGet
                Case "P"
                    Me.optPaisagem.Checked = False
                    Me.optRetrato.Checked = True
                    Me.picPaisagem.Visible = False
                    Me.picRetrato.Visible = True
                Case "L"
                    Me.optRetrato.Checked = False
                    Me.optPaisagem.Checked = True
                    Me.picPaisagem.Visible = True
                    Me.picRetrato.Visible = False
            End Select

        End If
err_DetalhesTotais:
        Resume Next
    End Sub

    Private Sub frmEtiquetaNovo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Publishes this instance through the shared g_frmEtiquetaNovo so other code can reach the
        ' open form.
        g_frmEtiquetaNovo = Me
        Me.Width = 636
        Me.Height = 559
        ' Starts from the shared PCodigo, the template currently in use.
        Me.CodigoEtiqueta = PCodigo
        Cursor.Current = Cursors.WaitCursor
        ' Cleared here because PesquisaDetalhes only adds entries.
        Me.lstEtiqueta.Items.Clear()

        PesquisaDetalhes()

        Cursor.Current = Cursors.Default

        FlagEtiquetaNova = True
    End Sub

    Private Sub lstEtiqueta_Click(sender As Object, e As System.EventArgs) Handles lstEtiqueta.Click
        ' Takes the clicked code as the one to show, then clears and rebuilds the list, which
        ' reselects that same code.
        Me.CodigoEtiqueta = Me.lstEtiqueta.SelectedItem()
        Me.lstEtiqueta.Items.Clear()
        PesquisaDetalhes()
    End Sub

    Private Sub lstEtiqueta_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstEtiqueta.SelectedIndexChanged

    End Sub

    Private Sub cmdNovo_Click(sender As Object, e As System.EventArgs) Handles cmdNovo.Click
        Cursor.Current = Cursors.WaitCursor
        ' Opens template registration through a fresh details form; this list is not reloaded
        ' here.
        g_frmDetalheEtiqueta = New frmDetalheEtiqueta()
        g_frmDetalheEtiqueta.CadastraDetalhes()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As System.EventArgs) Handles cmdOk.Click
        Cursor.Current = Cursors.WaitCursor

        ' PCodigo is set before the main-form calls so they see the new choice, and both flags
        ' stay False during those calls and are restored to True afterwards.
        FlagDefault = False
        PCodigo = Me.lstEtiqueta.SelectedItem
        ''Atualizar o DCB interno com o registro selecionado
        FlagExecutaTrocaFabricante = False
        g_frmPrincipal.resetEtiqueta2()
        g_frmPrincipal.TrocaFabricante2(Me.txtFabricante.Text)
        FlagDefault = True
        FlagExecutaTrocaFabricante = True

        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub

    Private Sub cmdExcluir_Click(sender As Object, e As System.EventArgs) Handles cmdExcluir.Click
        Cursor.Current = Cursors.WaitCursor

        Dim stDCBBase As New OleDbConnection(BarraFacil2D.CaminhoDef)
        stDCBBase.Open()
        Dim recEtiqueta As OleDb.OleDbDataReader
        Dim nomeEtiqueta As String
        nomeEtiqueta = Me.lstEtiqueta.SelectedItem()
        ' The template currently in PCodigo is blocked from deletion.
        If PCodigo = nomeEtiqueta Then
            Dim strMsgError = "You can not delete a label template in use."
            MsgBox(strMsgError, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Atenção")
        Else
            Try

                'Código para conferir se é o Default ()Sistema
                Dim stSQL As String
                stSQL = "Select Sistema From tblEtiqueta Where Codigo=?"
                Dim cmdRegistro As New OleDb.OleDbCommand(stSQL, stDCBBase)
                cmdRegistro.Parameters.AddWithValue("@Codigo", If(nomeEtiqueta, ""))
                recEtiqueta = cmdRegistro.ExecuteReader
                recEtiqueta.Read()
                Dim sistema As Integer = recEtiqueta("Sistema")
                ' Sistema 1 marks a protected system template; the method closes the connection
                ' and returns without reloading.
                If sistema = 1 Then
                    Dim strMsgError = "This is a label template system and can not be deleted."
                    MsgBox(strMsgError, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Information")
                    stDCBBase.Close()
                    recEtiqueta = Nothing
                    stDCBBase = Nothing
                    Exit Sub
                End If

                If sistema = 0 Then
                    Dim strMsgError = "Are you sure you want to delete this label template?" & Chr(13) & "If you delete this label template, you can not open or print a label based on this template."
                    Dim res = MsgBox(strMsgError, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Attention")
                    If res = MsgBoxResult.Yes Then
                        ' Closed first so the Delete command can run on the same connection.
                        recEtiqueta.Close()
                        stSQL = "Delete From tblEtiqueta Where Codigo=?"
                        cmdRegistro = New OleDb.OleDbCommand(stSQL, stDCBBase)
                        cmdRegistro.Parameters.AddWithValue("@Codigo", If(nomeEtiqueta, ""))
                        cmdRegistro.ExecuteNonQuery()
                        Me.lstEtiqueta.Items.Clear()
                        'Se for o único registro de impresora do fabricante
                        'Apaga da tabela tblFabricante
                        Dim fabricante As String
                        fabricante = Me.txtFabricante.Text
                        'Comentar para não apagar da tblFabricante
                        stSQL = "Select Codigo From tblEtiqueta Where Fabricante=?"
                        cmdRegistro = New OleDb.OleDbCommand(stSQL, stDCBBase)
                        cmdRegistro.Parameters.AddWithValue("@Fabricante", fabricante)
                        recEtiqueta = cmdRegistro.ExecuteReader
                        ' No remaining template removes that manufacturer from tblFabricante;
                        ' otherwise the first code returned is marked with EtiquetaDefault=1, for
                        ' example leaving templates B and C makes B the default.
                        If recEtiqueta.Read = False Then
                            recEtiqueta.Close()
                            stSQL = "Delete From tblFabricante Where Fabricante=?"
                            cmdRegistro = New OleDb.OleDbCommand(stSQL, stDCBBase)
                            cmdRegistro.Parameters.AddWithValue("@Fabricante", fabricante)
                            cmdRegistro.ExecuteNonQuery()

                        Else
                            Dim NovoModelo As String = recEtiqueta("Codigo")
                            recEtiqueta.Close()

                            stSQL = "Update tblEtiqueta Set EtiquetaDefault=1 Where Codigo=? And Fabricante=?"
                            cmdRegistro = New OleDb.OleDbCommand(stSQL, stDCBBase)
                            cmdRegistro.Parameters.AddWithValue("@Codigo", NovoModelo)
                            cmdRegistro.Parameters.AddWithValue("@Fabricante", fabricante)
                            cmdRegistro.ExecuteNonQuery()
                            stDCBBase.Close()
                            recEtiqueta = Nothing
                            stDCBBase = Nothing

                        End If

                    End If
                    ' Answering No closes the connection and returns with the list and details
                    ' left as they were.
                    If res = MsgBoxResult.No Then
                        stDCBBase.Close()
                        recEtiqueta = Nothing
                        stDCBBase = Nothing

                        Exit Sub
                    End If
                End If
            Catch Exc As OleDb.OleDbException
                Dim strMsgError = "Could not read the label file."
                MsgBox(strMsgError, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                stDCBBase.Close()
                recEtiqueta = Nothing
                stDCBBase = Nothing
            End Try
            ' After a deletion or a database error the view goes back to the template in use,
            ' PCodigo.
            Me.CodigoEtiqueta = PCodigo
            PesquisaDetalhes()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub cmdAjuda_Click(sender As Object, e As System.EventArgs) Handles cmdAjuda.Click

        ' Sets the shared PInboardWeb before showing frmNoticias as a modal dialog centred on this
        ' form.
        PInboardWeb = 1002
        Dim frmServ As New frmNoticias()
        frmServ.StartPosition = FormStartPosition.CenterParent
        frmServ.ShowDialog(Me)
    End Sub

End Class
