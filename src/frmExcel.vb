' Lets the user pick a worksheet from the Excel workbook named by PNomeArquivo and copy one named
' column into a grid on another form. Load fills the sheet list through Planilhas. Choosing a
' sheet enables the column box and the import button. The import button checks that a column name
' was typed and calls LerColuna, which reads that column through the Jet OLE DB provider and,
' depending on FlagTipoTrabalho, appends each value to g_frmListagem or g_frmImpArquivoNovo.
' Errors raised while reading surface in cmdImportar_Click, which turns them into messages.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Public Class frmExcel
    ''' <summary>
    ''' Set when a sheet is chosen, but LerColuna reads the selection from the list box directly.
    ''' </summary>
    Dim Planilha As String

    Private Sub Planilhas()
        Dim Conecta As OleDbConnection
        Conecta = Nothing

        ' HDR=YES makes Jet treat each sheet's first row as column names, so the name typed in
        ' txtColuna is matched against that header row.
        Dim sConexao As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & _
            PNomeArquivo & "; Extended Properties=""Excel 8.0;HDR=YES"""

        Try
            Conecta = New OleDbConnection(sConexao)
            Conecta.Open()

            ' Restricting the schema query to type TABLE returns one row per table the provider
            ' exposes for the workbook. Each TABLE_NAME is listed exactly as returned so it can be
            ' used unchanged in LerColuna's FROM clause.
            Dim Tabelas As DataTable = Conecta.GetOleDbSchemaTable _
                (OleDbSchemaGuid.Tables, _
                New Object() {Nothing, Nothing, Nothing, "TABLE"})

            Dim NumTabelas As Integer = Tabelas.Rows.Count - 1
            Dim TabelasExcel(NumTabelas) As String

            For i As Integer = 0 To Tabelas.Rows.Count - 1
                TabelasExcel(i) = CStr(Tabelas.Rows(i)("TABLE_NAME"))
                lstboxPlanilhas.Items.Add(TabelasExcel(i))
            Next

        Catch Ex As OleDbException
            Dim miMsg As String
            miMsg = "Unable to access the Excel file, it may be that the file is password protected."
            MsgBox(miMsg, MsgBoxStyle.Information, "Attention")
            Conecta.Close()
            Conecta = Nothing
        End Try

    End Sub

    Private Sub LerColuna()
        Dim sConexaoExcel As String
        Dim ComandoExcel As OleDbCommand
        Dim ConexaoExcel As OleDbConnection
        Dim ExcelReader As OleDbDataReader

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        sConexaoExcel = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & PNomeArquivo & "; Extended Properties=""Excel 8.0;HDR=YES"""

        ' Error 91 resumes at the next statement; any other error is rethrown so that
        ' cmdImportar_Click can choose the message.
        On Error GoTo ERR

        ConexaoExcel = New OleDbConnection(sConexaoExcel)
        ConexaoExcel.Open()

        ' Brackets are stripped from the typed name before it is wrapped in brackets as the column
        ' identifier.
        Dim sql As String = "Select [" & txtColuna.Text.Replace("[", "").Replace("]", "") & "] From [" & lstboxPlanilhas.SelectedItem & "]"

        ComandoExcel = New OleDbCommand(sql, ConexaoExcel)
        ExcelReader = ComandoExcel.ExecuteReader

        Dim NumRegs As Integer
        While ExcelReader.Read()
            Dim txt As String
            ' A null cell makes CStr throw InvalidCastException, which ends the import.
            txt = CStr(ExcelReader(txtColuna.Text))
            Select Case FlagTipoTrabalho
                Case 0
                    ' Each value goes into the grid's last row, then one empty row is appended, so
                    ' a blank row always trails the data. With Rows.Count 3, the value lands in
                    ' row 2 and the count becomes 4.
                    NumRegs = g_frmListagem.flexListagem.Rows.Count
                    g_frmListagem.flexListagem.SetData(NumRegs - 1, 0, txt)

                    NumRegs = NumRegs + 1
                    g_frmListagem.flexListagem.Rows.Count = NumRegs
                Case 1
                    NumRegs = g_frmImpArquivoNovo.flexGrid.Rows.Count
                    g_frmImpArquivoNovo.flexGrid.SetData(NumRegs - 1, 1, txt)
                    ' This grid also gets "1" in column 0 of every imported row.
                    g_frmImpArquivoNovo.flexGrid.SetData(NumRegs - 1, 0, "1")

                    NumRegs = NumRegs + 1
                    g_frmImpArquivoNovo.flexGrid.Rows.Count = NumRegs
            End Select
        End While

        ' Drops the trailing blank row. If the reader returned no rows, this removes whatever row
        ' was last before the import.
        Select Case FlagTipoTrabalho
            Case 0
                NumRegs = g_frmListagem.flexListagem.Rows.Count
                g_frmListagem.flexListagem.RemoveItem(NumRegs - 1)
            Case 1
                NumRegs = g_frmImpArquivoNovo.flexGrid.Rows.Count
                g_frmImpArquivoNovo.flexGrid.RemoveItem(NumRegs - 1)
        End Select

        System.Windows.Forms.Cursor.Current = Cursors.Default
        ExcelReader.Close()
        ConexaoExcel.Close()
        ExcelReader = Nothing
        ConexaoExcel = Nothing

ERR:
        If Err.Number = 91 Then
            Resume Next
        Else
            Throw Err.GetException()
        End If
    End Sub

    Private Sub frmExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Publishes this instance through the global g_frmExcel.
        g_frmExcel = Me

        Me.Width = 435
        Me.Height = 336

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Column entry and import stay disabled until a sheet is selected in the list.
        lblTitColuna.Enabled = False
        txtColuna.Enabled = False
        cmdImportar.Enabled = False

        Planilhas()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Close()
    End Sub

    Private Sub lstboxPlanilhas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstboxPlanilhas.SelectedIndexChanged
        Planilha = lstboxPlanilhas.SelectedItem

        lblTitColuna.Enabled = True
        txtColuna.Enabled = True
        cmdImportar.Enabled = True
    End Sub

    Private Sub cmdImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportar.Click
        ' Clears any earlier error marker before checking the field again.
        ErrorProvider1.SetError(txtColuna, "")
        If txtColuna.Text = "" Then
            ErrorProvider1.SetError(txtColuna, "Required field.")
            Return
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            ' The form closes only when LerColuna returns without an exception. A caught
            ' InvalidCastException leaves it open with no message.
            LerColuna()
            Me.Close()
        Catch NAS As InvalidCastException
        Catch Exc As OleDbException
            Dim miMsg As String
            miMsg = "Column was not found with the given name."
            MsgBox(miMsg, MsgBoxStyle.Information, "Attention")
            Exit Sub
        Catch Exc As ArgumentException
            Dim miMsg As String
            miMsg = "The column that is imported must be formatted as text."
            MsgBox(miMsg, MsgBoxStyle.Information, "Attention")
            Exit Sub
        End Try
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
