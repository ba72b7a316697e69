''' <summary>
''' Sequential Anatel labels (PTipoImpressao 5): Quantity values from the 12 digits of the
''' initial value on, each Increment apart.
''' frmPainelImpressao reads flexGrid through the g_ field: one row a value, column 0 the
''' number of labels (1), column 1 the value and, when the label has free text, column 2 the text.
''' </summary>
Public Class frmImpSeqAnatelNovo

    Dim flg_TextoLivre As Boolean
    Dim TextoLivreEx As String

    Private Sub frmImpSeqAnatelNovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmImpSeqAnatelNovo = Me
        Me.Width = 418
        Me.Height = 292

        Cursor.Current = Cursors.WaitCursor
        Dim ds As DataSet = LerTemp2()
        flg_TextoLivre = ds.Tables(2).Rows(0).Item("flg_TextoLivre")
        TextoLivreEx = ds.Tables(2).Rows(0).Item("TextoLivreEx")
        MontaGrid(flexGrid, flg_TextoLivre)
        txtTextoLivre.Text = TextoLivreEx
        lblTextoLivre.Enabled = flg_TextoLivre
        txtTextoLivre.Enabled = flg_TextoLivre
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir.Click
        ErrorProvider1.SetError(txtValorInicial, "")
        ErrorProvider1.SetError(txtQuantidade, "")
        If txtValorInicial.Text = "" Then
            ErrorProvider1.SetError(txtValorInicial, "Required field.")
            Exit Sub
        End If
        If txtQuantidade.Text = "" Then
            ErrorProvider1.SetError(txtQuantidade, "Required field.")
            Exit Sub
        End If

        ' ValCod gives each value as the Anatel barcode takes it: (01), a 0, the 12 digits and their
        ' check digit.
        Dim autobars As AutenticarCodigo = New AutenticarCodigo
        Dim Valor As Decimal = Val(txtValorInicial.Text)
        Dim Quant As Integer = Val(txtQuantidade.Text)
        Dim Codigo As String

        MontaGrid(flexGrid, flg_TextoLivre)
        flexGrid.Rows.Count = Quant + 1
        For linha As Integer = 1 To Quant
            Codigo = autobars.ValCod(16, Format(Valor, "000000000000"))
            flexGrid.SetData(linha, 0, "1")
            flexGrid.SetData(linha, 1, Codigo)
            If flg_TextoLivre = True Then
                flexGrid.SetData(linha, 2, txtTextoLivre.Text)
            End If
            Valor = Valor + numIncremento.Value
        Next linha

        Dim frm As New frmPainelImpressao
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)
    End Sub

    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        Me.Close()
    End Sub
End Class
