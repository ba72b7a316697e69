''' <summary>
''' Sequential labels for EAN 8, EAN 13, UPC A and EAN 14 (PTipoImpressao 1): Quantity values
''' from the initial value on, each Increment apart.
''' frmPainelImpressao reads flexGrid through the g_ field: one row a value, column 0 the
''' number of labels (1), column 1 the value and, when the label has free text, column 2 the text.
''' </summary>
Public Class frmImpSeqEanNovo

    Dim TipoCod As Integer
    Dim flg_TextoLivre As Boolean
    Dim TextoLivreEx As String

    Private Sub frmImpSeqEanNovo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmImpSeqEanNovo = Me
        Me.Width = 418
        Me.Height = 292

        Cursor.Current = Cursors.WaitCursor
        Dim ds As DataSet = LerTemp2()
        TipoCod = ds.Tables(1).Rows(0).Item("TipoCod")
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

        ' Each value keeps the data digits the symbology takes before its check digit (EAN 8 7,
        ' EAN 13 12, UPC A 11, EAN 14 13). ValCod, as for the label itself, keeps the digits only;
        ' a check digit typed at the end of the initial value is left out of the count.
        Dim autobars As AutenticarCodigo = New AutenticarCodigo
        Dim Digitos As Integer
        Select Case TipoCod
            Case Is = 4
                Digitos = 7
            Case Is = 5
                Digitos = 12
            Case Is = 6
                Digitos = 11
            Case Else
                Digitos = 13
        End Select
        Dim Valor As Decimal = Val(Mid(autobars.ValCod(TipoCod, txtValorInicial.Text), 1, Digitos))
        Dim Quant As Integer = Val(txtQuantidade.Text)
        Dim Codigo As String

        MontaGrid(flexGrid, flg_TextoLivre)
        flexGrid.Rows.Count = Quant + 1
        For linha As Integer = 1 To Quant
            Codigo = autobars.ValCod(TipoCod, Format(Valor, New String("0"c, Digitos)))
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
