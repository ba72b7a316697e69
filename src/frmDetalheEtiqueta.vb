' Shows and edits one label layout stored in tblEtiqueta through OLE DB: margins, label spacing
' and size, columns and rows, sheet size, manufacturer and orientation. PesquisaDetalhes loads an
' existing row keyed by the global PCodigo through DetalhesTotais and locks the code box, while
' CadastraDetalhes opens a blank form; both show the global g_frmDetalheEtiqueta instance modally.
' cmdOk_Click checks the required fields, adds the manufacturer to tblFabricante if it is missing,
' inserts or updates the label by its code, then reloads g_frmEtiquetaNovo's list and closes.
' Sheet sizes are stored as Letter, A4 or A5, matching combo indexes 0 to 2, and orientation as P
' or L, matching the two radio buttons.
Imports System.Data.OleDb
Public Class frmDetalheEtiqueta
    ''' <summary>
    ''' The combo must be filled before DetalhesTotais runs, because that method selects index 0, 1
    ''' or 2 and those positions must already exist.
    ''' </summary>
    Public Sub PesquisaDetalhes()
        Cursor.Current = Cursors.WaitCursor
        cboFolha.Items.Add("Letter 216 x 279 mm")
        cboFolha.Items.Add("A4 210 x 297 mm")
        cboFolha.Items.Add("A5 148 x 210 mm")
        txtCodigo.Enabled = False
        txtCodigo.Tag = ""
        txtFabricante.Text = ""
        Dim SQLconn1 As OleDbConnection
        Dim myReader1 As OleDbDataReader
        ' An InvalidCastException is ignored and the dialog still opens. An OleDbException shows a
        ' message and returns without opening the dialog.
        Try
            DetalhesTotais()
        Catch ex As System.InvalidCastException
        Catch ex As OleDb.OleDbException
            Dim txtErro As String = "Could not read the label file."
            MsgBox(txtErro, MsgBoxStyle.Critical, "Error")
            myReader1 = Nothing
            SQLconn1 = Nothing
            Exit Sub
        End Try

        ' ShowDialog blocks, so the cursor is reset only after the user closes the form.
        g_frmDetalheEtiqueta.StartPosition = FormStartPosition.CenterParent
        g_frmDetalheEtiqueta.ShowDialog()
        Cursor.Current = Cursors.Default

        myReader1 = Nothing
        SQLconn1 = Nothing
    End Sub
    ''' <summary>
    ''' Prepares the form for a new label with Letter and portrait as defaults. Unlike
    ''' PesquisaDetalhes, the code box stays editable. cmdOk_Click still updates instead of
    ''' inserting when the typed code already exists.
    ''' </summary>
    Public Sub CadastraDetalhes()
        cboFolha.Items.Add("Letter 216 x 279 mm")
        cboFolha.Items.Add("A4 210 x 297 mm")
        cboFolha.Items.Add("A5 148 x 210 mm")
        txtCodigo.Text = ""
        txtFabricante.Text = ""
        cboFolha.SelectedIndex = 0
        optRetrato.Checked = True
        picRetrato.Visible = True
        optPaisagem.Checked = False
        picPaisagem.Visible = False
        g_frmDetalheEtiqueta.StartPosition = FormStartPosition.CenterParent
        g_frmDetalheEtiqueta.ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills the controls from the tblEtiqueta row whose Codigo equals PCodigo. With On Error GoTo
    ''' Errtrap and Resume Next, a statement that fails is skipped and execution continues with the
    ''' one after it. For example, a column that CDec cannot convert leaves that one control
    ''' unchanged while the remaining fields still load.
    ''' </summary>
    Private Sub DetalhesTotais()
        On Error GoTo Errtrap
        Dim Readercmd As OleDbDataReader
        Dim sqlcmd As OleDbCommand
        Dim strSQLGet, strFolha, orientacao As String
        Dim iResp As Integer
        Dim sqlcnopl As OleDbConnection = New OleDbConnection(CaminhoDef)
        sqlcnopl.Open()

        strSQLGet = "Select MargemSup, MargemLat, DistVert, DistHor, Altura, Largura, " _
            & "Colunas, Fileiras, Folha, Fabricante, Orientacao " _
            & "From tblEtiqueta " _
            & "Where Codigo=?"
        sqlcmd = New OleDbCommand(strSQLGet, sqlcnopl)
        ' If PCodigo is Nothing, an empty string is sent instead, so the parameter is never null.
        ' OLE DB binds each ? by position, so the @ name is only a label.
        sqlcmd.Parameters.AddWithValue("@Codigo", If(PCodigo, ""))
        Readercmd = sqlcmd.ExecuteReader
        ' When no row matches, only the message is shown and the controls keep whatever the caller
        ' set, such as the emptied manufacturer box.
        If Readercmd.Read = False Then
            Dim txtErrMsg As String
            txtErrMsg = "There is no detail on the selected label."
            iResp = MsgBox(txtErrMsg, MsgBoxStyle.Critical, "Error")
            Exit Sub
        Else
            txtCodigo.Text = PCodigo
            ' NumericUpDown.Value throws when the number falls outside the control's Minimum to
            ' Maximum range, and the error handler then skips that line.
            numMargemSup.Value = CDec(Readercmd("MargemSup"))
            numMargemLat.Value = CDec(Readercmd("MargemLat"))
            numDistVert.Value = CDec(Readercmd("DistVert"))
            numDistHor.Value = CDec(Readercmd("DistHor"))
            numAltura.Value = CDec(Readercmd("Altura"))
            numLargura.Value = CDec(Readercmd("Largura"))
            numEtColuna.Value = CDec(Readercmd("Colunas"))
            numEtLinha.Value = CDec(Readercmd("Fileiras"))
            txtFabricante.Text = CStr(Readercmd("Fabricante"))
            strFolha = CStr(Readercmd("Folha"))
            orientacao = CStr(Readercmd("Orientacao"))

            ' Maps the stored sheet name to the combo order used by the callers: Letter is 0, A4
            ' is 1, A5 is 2. Any other text leaves the selection unchanged.
            Select Case strFolha
                Case "Letter"
                    cboFolha.SelectedIndex = 0
                Case "A4"
                    cboFolha.SelectedIndex = 1
                Case "A5"
                    cboFolha.SelectedIndex = 2
            End Select
            ' P checks portrait and L checks landscape, and the picture shown follows the choice.
            ' Any other value leaves both the radio buttons and the pictures as they were.
            Select Case orientacao
                Case "P"
                    optPaisagem.Checked = False
                    optRetrato.Checked = True
                    picPaisagem.Visible = False
                    picRetrato.Visible = True
                Case "L"
                    optRetrato.Checked = False
                    optPaisagem.Checked = True
                    picPaisagem.Visible = True
                    picRetrato.Visible = False
            End Select
        End If
Errtrap: Resume Next
    End Sub
    ''' <summary>
    ''' Sets a fixed size of 391 by 540 each time the form loads.
    ''' </summary>
    Private Sub frmDetalheEtiqueta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Width = 391
        Me.Height = 540
        Cursor.Current = Cursors.WaitCursor
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves the label in a fixed order: required-field checks, manufacturer lookup or insert,
    ''' label lookup, then an insert or update. After that it refreshes the parent list and closes.
    ''' Each database error shows a message and returns before the later steps run.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim flagError As Integer = 0
        Dim strOrientacao, strFolha As String
        Dim dblmargemSup, dblmargemLat, dblDistVert, dblDistHor, dblAltura, dblLargura As Double
        Dim sqlcmd As OleDbCommand
        Dim strSQLtest, strCodigoAux, strManufacturer As String
        Dim sqlcnopl As OleDbConnection
        Dim myReader3 As OleDbDataReader

        ' Old error icons are cleared first. The code is checked before the manufacturer, so at
        ' most one field is flagged per click.
        ErrorProvider1.SetError(txtCodigo, "")
        ErrorProvider1.SetError(txtFabricante, "")
        If txtCodigo.Text = "" Then
            ErrorProvider1.SetError(txtCodigo, "Required field.")
            Exit Sub
        End If
        If txtFabricante.Text = "" Then
            ErrorProvider1.SetError(txtFabricante, "Required field.")
            Exit Sub
        End If
        ' Apostrophes become backticks in both values before any query runs, so a name such as
        ' O'Neil is looked up and stored as O`Neil.
        strManufacturer = Replace(txtFabricante.Text, "'", "`")
        strCodigoAux = Replace(txtCodigo.Text, "'", "`")
        Cursor.Current = Cursors.WaitCursor
        sqlcnopl = New OleDbConnection(CaminhoDef)
        sqlcnopl.Open()
        ' strFolha is a String, so the index arrives as text, such as "1", and is compared with
        ' the numeric cases. With no selection (index -1), no case matches and "-1" is kept.
        strFolha = cboFolha.SelectedIndex
        Select Case strFolha
            Case 0
                strFolha = "Letter"
            Case 1
                strFolha = "A4"
            Case 2
                strFolha = "A5"
        End Select
        ' If neither radio button is checked, strOrientacao stays Nothing and is later written as
        ' an empty string.
        If optRetrato.Checked = True Then
            strOrientacao = "P"
        End If
        If optPaisagem.Checked = True Then
            strOrientacao = "L"
        End If

        ' The NumericUpDown decimals are converted to Double for the margin, spacing and size
        ' parameters.
        dblmargemSup = System.Convert.ToDouble(numMargemSup.Value)
        dblmargemLat = System.Convert.ToDouble(numMargemLat.Value)
        dblDistVert = System.Convert.ToDouble(numDistVert.Value)
        dblDistHor = System.Convert.ToDouble(numDistHor.Value)
        dblAltura = System.Convert.ToDouble(numAltura.Value)
        dblLargura = System.Convert.ToDouble(numLargura.Value)
        ' Under Mono a whole number typed into a box can miss Value until Return is pressed: Value
        ' is set from the number each box shows.
        numEtColuna.Value = Val(numEtColuna.Text)
        ' Val reads the leading number of the text, so "3" gives 3.
        numEtLinha.Value = Val(numEtLinha.Text)
        Try

            ' Looks for the manufacturer first so that tblFabricante gets one row for each new
            ' name typed here.
            strSQLtest = "Select Fabricante From tblFabricante " _
                & "Where Fabricante=?"
            sqlcmd = New OleDbCommand(strSQLtest, sqlcnopl)
            sqlcmd.Parameters.AddWithValue("@Fabricante", strManufacturer)
            myReader3 = sqlcmd.ExecuteReader()

            ' The reader is closed before the insert because a connection with an open data reader
            ' cannot run another command.
            If myReader3.Read = False Then
                myReader3.Close()
                Try
                    ' flagError becomes 1 only when the manufacturer is new. It is later written
                    ' as EtiquetaDefault, so a label that is inserted gets 1 only when its
                    ' manufacturer was added during the same save.
                    flagError = 1
                    strSQLtest = "Insert Into tblFabricante " _
                            & "(Fabricante) " _
                            & "Values (?)"
                    sqlcmd = New OleDbCommand(strSQLtest, sqlcnopl)
                    sqlcmd.Parameters.AddWithValue("@Fabricante", strManufacturer)
                    sqlcmd.ExecuteNonQuery()
                Catch ex As OleDb.OleDbException
                    Dim txtErrMsg As String
                    txtErrMsg = "Não foi possivel cadastrar o fabricante da etiqueta."
                    MsgBox(txtErrMsg, MsgBoxStyle.Critical, "Error")
                    sqlcnopl.Close()
                    myReader3 = Nothing
                    sqlcnopl = Nothing
                    Exit Sub
                End Try
            End If
        Catch ex As OleDb.OleDbException
            Dim txtErrMsg As String
            txtErrMsg = "Could not read the label file."
            MsgBox(txtErrMsg, MsgBoxStyle.Critical, "Error")
            sqlcnopl.Close()
            myReader3 = Nothing
            sqlcnopl = Nothing
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try
        Try
            ' Whether a row with this code exists decides between the insert and update branches
            ' below.
            strSQLtest = "Select Codigo From tblEtiqueta " _
                & "Where Codigo=?"
            sqlcmd = New OleDbCommand(strSQLtest, sqlcnopl)
            sqlcmd.Parameters.AddWithValue("@Codigo", strCodigoAux)
            myReader3 = sqlcmd.ExecuteReader()

            If myReader3.Read = False Then
                myReader3.Close()
                Try
                    ' The parameters are added in exactly the order of the column list, since each
                    ' ? is bound by position. EtiquetaDefault is set only here, on insert.
                    strSQLtest = "Insert Into tblEtiqueta " _
                        & "(Codigo, MargemSup, MargemLat, DistVert, DistHor, Altura, Largura, Colunas, Fileiras, Folha, Fabricante, Orientacao," _
                       & " EtiquetaDefault) " _
                        & "Values (?,?,?,?,?,?,?,?,?,?,?,?,?)"
                    sqlcmd = New OleDbCommand(strSQLtest, sqlcnopl)
                    sqlcmd.Parameters.AddWithValue("@Codigo", strCodigoAux)
                    sqlcmd.Parameters.AddWithValue("@MargemSup", dblmargemSup)
                    sqlcmd.Parameters.AddWithValue("@MargemLat", dblmargemLat)
                    sqlcmd.Parameters.AddWithValue("@DistVert", dblDistVert)
                    sqlcmd.Parameters.AddWithValue("@DistHor", dblDistHor)
                    sqlcmd.Parameters.AddWithValue("@Altura", dblAltura)
                    sqlcmd.Parameters.AddWithValue("@Largura", dblLargura)
                    sqlcmd.Parameters.AddWithValue("@Colunas", CInt(numEtColuna.Value))
                    sqlcmd.Parameters.AddWithValue("@Fileiras", CInt(numEtLinha.Value))
                    sqlcmd.Parameters.AddWithValue("@Folha", strFolha)
                    sqlcmd.Parameters.AddWithValue("@Fabricante", strManufacturer)
                    sqlcmd.Parameters.AddWithValue("@Orientacao", If(strOrientacao, ""))
                    sqlcmd.Parameters.AddWithValue("@EtiquetaDefault", flagError)
                    sqlcmd.ExecuteNonQuery()
                Catch ex As OleDb.OleDbException
                    Dim txtErrMsg As String
                    txtErrMsg = "Could not write the label."
                    MsgBox(txtErrMsg, MsgBoxStyle.Critical, "Error")
                    sqlcnopl.Close()
                    myReader3 = Nothing
                    sqlcnopl = Nothing
                    Exit Sub
                End Try
            Else
                myReader3.Close()
                Try
                    ' The update leaves EtiquetaDefault and Codigo unchanged. The code is added
                    ' last because it fills the final ? in the Where clause.
                    strSQLtest = "Update tblEtiqueta " _
                        & "Set MargemSup=?, " _
                        & "MargemLat=?, " _
                        & "DistVert=?, " _
                        & "DistHor=?, " _
                        & "Altura=?, " _
                        & "Largura=?, " _
                        & "Colunas=?, " _
                        & "Fileiras=?, " _
                        & "Folha=?, " _
                        & "Fabricante=?, " _
                        & "Orientacao=? " _
                        & "Where Codigo=?"
                    sqlcmd = New OleDbCommand(strSQLtest, sqlcnopl)
                    sqlcmd.Parameters.AddWithValue("@MargemSup", dblmargemSup)
                    sqlcmd.Parameters.AddWithValue("@MargemLat", dblmargemLat)
                    sqlcmd.Parameters.AddWithValue("@DistVert", dblDistVert)
                    sqlcmd.Parameters.AddWithValue("@DistHor", dblDistHor)
                    sqlcmd.Parameters.AddWithValue("@Altura", dblAltura)
                    sqlcmd.Parameters.AddWithValue("@Largura", dblLargura)
                    sqlcmd.Parameters.AddWithValue("@Colunas", CInt(numEtColuna.Value))
                    sqlcmd.Parameters.AddWithValue("@Fileiras", CInt(numEtLinha.Value))
                    sqlcmd.Parameters.AddWithValue("@Folha", strFolha)
                    sqlcmd.Parameters.AddWithValue("@Fabricante", strManufacturer)
                    sqlcmd.Parameters.AddWithValue("@Orientacao", If(strOrientacao, ""))
                    sqlcmd.Parameters.AddWithValue("@Codigo", strCodigoAux)
                    sqlcmd.ExecuteNonQuery()
                Catch ex As OleDb.OleDbException
                    Dim txtErrMsg As String
                    txtErrMsg = "Could not write the label."
                    MsgBox(txtErrMsg, MsgBoxStyle.Critical, "Error")
                    sqlcnopl.Close()
                    myReader3 = Nothing
                    sqlcnopl = Nothing
                    Cursor.Current = Cursors.Default
                    Exit Sub
                End Try
            End If
        Catch ex As OleDb.OleDbException
            Dim txtErrMsg As String
            txtErrMsg = "Could not read the label file."
            MsgBox(txtErrMsg, MsgBoxStyle.Critical, "Error")
            sqlcnopl.Close()
            myReader3 = Nothing
            sqlcnopl = Nothing
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try
        sqlcnopl.Close()
        myReader3 = Nothing
        sqlcnopl = Nothing
        ' The parent form's list is cleared and rebuilt through its own PesquisaDetalhes, so it
        ' shows the new or changed label before this form closes.
        g_frmEtiquetaNovo.lstEtiqueta.Items.Clear()
        g_frmEtiquetaNovo.PesquisaDetalhes()
        Cursor.Current = Cursors.Default
        Me.Close()
    End Sub
    ''' <summary>
    ''' Switching options raises CheckedChanged on both radio buttons, and both handlers hold the
    ''' same checks, so the pictures end up matching whichever button is checked last.
    ''' </summary>
    Private Sub optRetrato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRetrato.CheckedChanged
        If optRetrato.Checked = True Then
            picRetrato.Visible = True
            picPaisagem.Visible = False
        End If
        If optPaisagem.Checked = True Then
            picRetrato.Visible = False
            picPaisagem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same logic as optRetrato_CheckedChanged, so the picture follows the checked option whichever
    ''' event fires.
    ''' </summary>
    Private Sub optPaisagem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPaisagem.CheckedChanged
        If optRetrato.Checked = True Then
            picRetrato.Visible = True
            picPaisagem.Visible = False
        End If
        If optPaisagem.Checked = True Then
            picRetrato.Visible = False
            picPaisagem.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the global PInboardWeb before opening a new frmNoticias window modally, owned by this
    ''' form and centred on it.
    ''' </summary>
    Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
        PInboardWeb = 1002
        Dim frmHTML As New frmNoticias
        frmHTML.StartPosition = FormStartPosition.CenterParent
        frmHTML.ShowDialog(Me)
    End Sub

End Class
