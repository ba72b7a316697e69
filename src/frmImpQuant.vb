''' <summary>
''' Print by quantity (PTipoImpressao 3): one barcode value on the number of labels given. flexGrid
''' gets one row, which frmPainelImpressao reads through g_frmImpQuant: column 0 the number of
''' labels, column 1 the value and, when the label has free text, column 2 the text.
''' </summary>
Public Class frmImpQuant

    Dim flg_TextoLivre As Boolean
    Dim TextoLivreEx As String

    Private Sub frmImpQuant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmImpQuant = Me
        Me.Width = 418
        Me.Height = 266

        Cursor.Current = Cursors.WaitCursor
        Dim ds As DataSet = LerTemp2()
        flg_TextoLivre = ds.Tables(2).Rows(0).Item("flg_TextoLivre")
        TextoLivreEx = ds.Tables(2).Rows(0).Item("TextoLivreEx")
        MontaGrid(flexGrid, flg_TextoLivre)
        ' The label's own free text is offered; without free text the field stays off.
        txtTextoLivre.Text = TextoLivreEx
        lblTextoLivre.Enabled = flg_TextoLivre
        txtTextoLivre.Enabled = flg_TextoLivre
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        ErrorProvider1.SetError(txtValor, "")
        ErrorProvider1.SetError(txtQuantidade, "")
        If txtValor.Text = "" Then
            ErrorProvider1.SetError(txtValor, "Required field.")
            Exit Sub
        End If
        If txtQuantidade.Text = "" Then
            ErrorProvider1.SetError(txtQuantidade, "Required field.")
            Exit Sub
        End If

        MontaGrid(flexGrid, flg_TextoLivre)
        flexGrid.Rows.Count = 2
        flexGrid.SetData(1, 0, Val(txtQuantidade.Text))
        flexGrid.SetData(1, 1, txtValor.Text)
        If flg_TextoLivre = True Then
            flexGrid.SetData(1, 2, txtTextoLivre.Text)
        End If

        Dim frm As New frmPainelImpressao
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)
    End Sub

    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        Me.Close()
    End Sub
End Class
