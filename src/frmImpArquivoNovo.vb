''' <summary>
''' Print from a list (PTipoImpressao 2): the rows of flexGrid, typed in the grid or imported by
''' frmImpArqExcel from the Excel file in PNomeArquivo. frmPainelImpressao reads them through
''' g_frmImpArquivoNovo: column 0 the number of labels of the row, column 1 the value and, when the
''' label has free text, column 2 the text. A row with no value leaves one label position blank.
''' </summary>
Public Class frmImpArquivoNovo

    Dim ds As New DataSet
    Dim flg_TextoLivre As Boolean

    Private Sub leTemporario()
        Dim sArqTemp As String = Application.StartupPath & "\temp2.xml"
        Try
            ds.ReadXml(sArqTemp)
            flg_TextoLivre = ds.Tables(2).Rows(0).Item("flg_TextoLivre")
        Catch ex As System.IO.FileNotFoundException
            Dim err As String = "Unable to open the temporary file. This program will be closed."
            MsgBox(err, MsgBoxStyle.Critical, "Error")
            FlagEtiquetaNova = False
            ds = Nothing
            End
        End Try
    End Sub

    ''' <summary>
    ''' Header row 0, the columns frmPainelImpressao reads (column 2 only with free text) and one
    ''' empty row, the one frmImpArqExcel fills first.
    ''' </summary>
    Private Sub montaGrid()
        With flexGrid
            .Rows.Count = 1
            If flg_TextoLivre = True Then
                .Cols.Count = 3
                .Cols(2).Name = "Text"
            Else
                .Cols.Count = 2
            End If
            .Cols(0).Name = "Labels"
            .Cols(1).Name = "Barcode"
            For intLoop As Integer = 0 To .Cols.Count - 1
                .Cols(intLoop).DataType = GetType(String)
                .Item(0, intLoop) = .Cols(intLoop).Name
            Next intLoop
            .Rows.Count = 2
        End With
    End Sub

    Private Sub frmImpArquivoNovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmImpArquivoNovo = Me
        Me.Width = 418
        Me.Height = 341

        Cursor.Current = Cursors.WaitCursor
        leTemporario()
        montaGrid()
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
            montaGrid()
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
