''' <summary>
''' Print from a list (PTipoImpressao 2): the rows of flexGrid, typed in the grid or imported by
''' frmImpArqExcel from the Excel file in PNomeArquivo. frmPainelImpressao reads them through
''' g_frmImpArquivoNovo: column 0 the number of labels of the row, column 1 the value and, when the
''' label has free text, column 2 the text. A row with no value leaves one label position blank.
''' </summary>
Public Class frmImpArquivoNovo

    Dim flg_TextoLivre As Boolean

    Private Sub frmImpArquivoNovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmImpArquivoNovo = Me
        Me.Width = 418
        Me.Height = 341

        Cursor.Current = Cursors.WaitCursor
        Dim ds As DataSet = LerTemp2()
        flg_TextoLivre = ds.Tables(2).Rows(0).Item("flg_TextoLivre")
        MontaGrid(flexGrid, flg_TextoLivre)
        flexGrid.Rows.Count = 2
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        flexGrid.Rows.Add()
        flexGrid.SetData(flexGrid.Rows.Count - 1, 0, "1")
    End Sub

    ''' <summary>
    ''' The import replaces the rows: frmImpArqExcel writes the values from row 1 on and the texts
    ''' from row 1 on.
    ''' </summary>
    Private Sub cmdImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportar.Click
        Dim ofdArquivo As New OpenFileDialog
        With ofdArquivo
            .Title = "Import"
            .Filter = "Excel (*.xls;*.xlsx)|*.xls;*.xlsx"
            .FilterIndex = 1
        End With
        If ofdArquivo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PNomeArquivo = ofdArquivo.FileName
            MontaGrid(flexGrid, flg_TextoLivre)
            flexGrid.Rows.Count = 2
            Dim frm As New frmImpArqExcel
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If
    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        Dim Valores As Integer = 0

        ' Every row with a value needs its number of labels, and one row at least needs a value.
        ErrorProvider1.SetError(flexGrid, "")
        For linha As Integer = 1 To flexGrid.Rows.Count - 1
            If flexGrid.GetData(linha, 1) <> "" Then
                If flexGrid.GetData(linha, 0) = "" Then
                    ErrorProvider1.SetError(flexGrid, "Required field.")
                    Exit Sub
                End If
                Valores = Valores + 1
            End If
        Next linha
        If Valores = 0 Then
            ErrorProvider1.SetError(flexGrid, "Required field.")
            Exit Sub
        End If

        Dim frm As New frmPainelImpressao
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)
    End Sub

    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        Me.Close()
    End Sub
End Class
