' Lets the user pick a worksheet of an Excel workbook and copy one column of it, plus a second
' free-text column when enabled, into the flex grid of g_frmImpArquivoNovo. On load, Planilhas
' opens the workbook named by PNomeArquivo through the Jet OLE DB provider and lists its sheets.
' Choosing a sheet calls leTemporario, which reads settings from temp2.xml beside the executable
' and decides whether the free-text field is enabled. cmdImportar_Click checks the fields, then
' calls LerColuna, which writes to the grid only when FlagTipoTrabalho is 1. On success the form
' closes; some errors that LerColuna raises become messages.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Xml

Public Class frmImpArqExcel

    Dim Planilha As String
    ''' <summary>
    ''' Filled by leTemporario; the settings are read from the first row of its first three tables.
    ''' </summary>
    Dim ds As New DataSet
    Dim Nome As String
    Dim TipoCod As Integer
    Dim flg_TextoLivre As Boolean

    ''' <summary>
    ''' Expects the XML to yield at least three tables whose first rows hold Nome, TipoCod and
    ''' flg_TextoLivre in that order. Only a missing file is caught: it shows a message, clears
    ''' FlagEtiquetaNova and ends the whole application with End.
    ''' </summary>
    Private Sub leTemporario()
        Dim sArqTemp As String = Application.StartupPath & "\temp2.xml"
        Try
            ds.ReadXml(sArqTemp)

            Nome = ds.Tables(0).Rows(0).Item("Nome")
            TipoCod = ds.Tables(1).Rows(0).Item("TipoCod")
            flg_TextoLivre = ds.Tables(2).Rows(0).Item("flg_TextoLivre")

        Catch ex As System.IO.FileNotFoundException
            Dim err As String = "Unable to open the temporary file. This program will be closed."
            MsgBox(err, MsgBoxStyle.Critical, "Error")
            FlagEtiquetaNova = False
            ds = Nothing
            End
        End Try
    End Sub

    Private Sub Planilhas()

        'declara
        Dim conectar As OleDbConnection
        ' Excel 8.0 is the .xls format; HDR=YES makes the first row of each sheet its column
        ' names, so txtColuna must match a header cell's text.
        Dim Str_Conexao As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & PNomeArquivo & "; Extended Properties=" & Chr(34) & "Excel 8.0;HDR=YES" & Chr(34)

        Try

            Dim AbaTable As DataTable
            Dim TotalAbas As Integer
            Dim Planilhas() As String

            'Cria a conexão
            conectar = New OleDbConnection(Str_Conexao)

            'Abre
            conectar.Open()

            'Nomes das planilhas
            AbaTable = conectar.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, _
            New Object() {Nothing, Nothing, Nothing, "TABLE"})

            ' TotalAbas is the highest index, so the ReDim gives one slot per schema row; with no
            ' rows it is -1, the array is empty and the loop does not run.
            TotalAbas = AbaTable.Rows.Count - 1

            ReDim Planilhas(TotalAbas)

            For i As Integer = 0 To AbaTable.Rows.Count - 1
                ' TABLE_NAME is the name LerColuna later puts in brackets after From.
                Planilhas(i) = AbaTable.Rows(i)("TABLE_NAME")
                lstboxPlanilhas.Items.Add(Planilhas(i))

            Next

        Catch exc As OleDbException
            ' Only OleDbException is handled here; any other error goes on to frmImpArqExcel_Load.
            Dim errf As String = "Unable to access the Excel file, it may be that the file is password protected."
            MsgBox(errf, MsgBoxStyle.Information, "Attention")
            conectar.Close()
            conectar = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Each value of the column goes into the grid's last row, with "1" in column 0, and then one
    ''' blank row is appended, so the grid always ends with a spare row that the last step removes.
    ''' Example: a grid of 2 rows and three values puts them in rows 1, 2 and 3, grows to 5 rows,
    ''' and RemoveItem(4) leaves 4.
    ''' </summary>
    Private Sub LerColuna()

        Cursor.Current = Cursors.WaitCursor

        Dim loja As String
        Dim conectar As OleDbConnection
        Dim leitor As OleDbDataReader
        Dim Comando As OleDbCommand
        Dim txSql As String
        Dim Str_Conexao As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & PNomeArquivo & "; Extended Properties=" & Chr(34) & "Excel 8.0;HDR=YES" & Chr(34)

        On Error GoTo trataerro


        'Cria a conexão
        conectar = New OleDbConnection(Str_Conexao)

        'Abre
        conectar.Open()

        ' Square brackets let the names hold spaces; removing "]" from the column name keeps it
        ' from closing the bracket early.
        txSql = "Select [" & txtColuna.Text.Replace("]", "") & "] From [" & lstboxPlanilhas.SelectedItem & "]"

        'Ler
        Comando = New OleDbCommand(txSql, conectar)
        leitor = Comando.ExecuteReader

        Dim x As Integer

        While leitor.Read

            ' An empty cell comes back as DBNull; its conversion to String fails with error 13,
            ' which the handler resumes past.
            loja = leitor(txtColuna.Text)
            Select Case FlagTipoTrabalho
                Case 0
                    'trabalho com etiqueta pronta a partir de banco de dados 
                Case 1
                    'desenho de etiqueta
                    x = g_frmImpArquivoNovo.flexGrid.Rows.Count
                    g_frmImpArquivoNovo.flexGrid.SetData((x - 1), 1, loja)
                    g_frmImpArquivoNovo.flexGrid.SetData((x - 1), 0, "1")
                    x = x + 1
                    g_frmImpArquivoNovo.flexGrid.Rows.Count = x
            End Select

        End While

        'se tiver coluna de texto
        Dim y As Integer
        Dim loja1 As String
        Dim TextoL As Integer = 0

        If flg_TextoLivre = True Then
            'Cria a conexão
            conectar = New OleDbConnection(Str_Conexao)

            'Abre
            conectar.Open()

            ' The free-text column is read through a new connection to the same workbook.
            txSql = "Select [" & txtColunaTexto.Text.Replace("]", "") & "] From [" & lstboxPlanilhas.SelectedItem & "]"

            'Ler
            Comando = New OleDbCommand(txSql, conectar)
            leitor = Comando.ExecuteReader

            While leitor.Read

                loja1 = leitor(txtColunaTexto.Text)

                Select Case FlagTipoTrabalho
                    Case 1
                        ' Text values fill column 2 from row 1 upward, so they line up with the
                        ' first column only when the grid held two rows before the import.
                        TextoL = TextoL + 1
                        g_frmImpArquivoNovo.flexGrid.SetData((TextoL), 2, loja1)
                End Select

            End While

        End If

        Select Case FlagTipoTrabalho
            Case 0
                'trabalho com etiqueta pronta a partir de banco de dados 
            Case 1
                'desenho de etiqueta
                y = g_frmImpArquivoNovo.flexGrid.Rows.Count
                ' Drops the spare blank row left after the last value.
                g_frmImpArquivoNovo.flexGrid.RemoveItem(y - 1)
        End Select

        Cursor.Current = Cursors.Default

        leitor.Close()
        conectar.Close()
        leitor = Nothing
        conectar = Nothing

        Exit Sub


trataerro:
        ' Errors 91, 13 and 5 resume at the statement after the one that failed, so reading
        ' carries on. An OleDbException (number 5 too: a column name the sheet lacks) and any other
        ' error are rethrown to cmdImportar_Click, which turns OleDbException and ArgumentException
        ' into messages; resuming after it would loop on the reader that never came.
        If TypeOf Err.GetException() Is OleDbException Then Throw Err.GetException()
        If Err.Number = 91 Then
            Resume Next
        End If

        If Err.Number = 13 Then
            Resume Next
        End If

        If Err.Number = 5 Then
            Resume Next
        End If

        Throw Err.GetException()
    End Sub

    Private Sub frmImpArqExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Registers this instance in g_frmImpArqExcel; the column fields and the import button
        ' stay disabled until a sheet is chosen.
        g_frmImpArqExcel = Me
        Me.Width = 428
        Me.Height = 369

        Cursor.Current = Cursors.WaitCursor
        lblTitColuna.Enabled = False
        txtColuna.Enabled = False
        cmdImportar.Enabled = False

        lblColunaTexto.Enabled = False
        txtColunaTexto.Enabled = False

        Planilhas()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    Private Sub lstboxPlanilhas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstboxPlanilhas.SelectedIndexChanged
        Planilha = lstboxPlanilhas.SelectedItem
        lblTitColuna.Enabled = True
        txtColuna.Enabled = True
        cmdImportar.Enabled = True

        ' The temp file is read again on every selection, and the free-text field follows
        ' flg_TextoLivre.
        leTemporario()
        If flg_TextoLivre = True Then
            lblColunaTexto.Enabled = True
            txtColunaTexto.Enabled = True
        Else
            lblColunaTexto.Enabled = False
            txtColunaTexto.Enabled = False

        End If

    End Sub

    Private Sub cmdImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportar.Click

        Dim msg As String

        ' Clearing first removes an earlier error mark once the field has been filled.
        ErrorProvider1.SetError(txtColuna, "")
        If txtColuna.Text = "" Then
            ErrorProvider1.SetError(txtColuna, "Required field.")
            Exit Sub
        End If

        If flg_TextoLivre = True Then

            ErrorProvider1.SetError(txtColunaTexto, "")
            If txtColunaTexto.Text = "" Then
                ErrorProvider1.SetError(txtColunaTexto, "Required field.")
                Exit Sub
            End If
        End If
        Cursor.Current = Cursors.WaitCursor
        ' OleDbException and ArgumentException, rethrown by LerColuna's handler, become messages
        ' and leave the form open; an InvalidCastException is caught with no message and also
        ' leaves it open.
        Try
            LerColuna()
            Me.Close()

        Catch oErr As System.InvalidCastException


        Catch odbErr As OleDbException
            msg = "Column was not found with the given name."
            MsgBox(msg, MsgBoxStyle.Information, "Attention")
            ' Exit Sub here skips the cursor reset at the end of the method.
            Exit Sub

        Catch argErr As ArgumentException
            msg = "The column that is imported must be formatted as text."
            MsgBox(msg, MsgBoxStyle.Information, "Attention")
            Exit Sub

        End Try
        Cursor.Current = Cursors.Default

    End Sub

End Class
