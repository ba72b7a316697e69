''' <summary>
''' Shown last in frmPrincipal's Load: the user starts a barcode image or a label. An image keeps
''' the image mode Load has set; a label switches frmPrincipal to label mode.
''' </summary>
Public Class frmSelecao

    Private Sub frmSelecao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmSelecao = Me
        Me.Width = 366
        Me.Height = 186
    End Sub

    Private Sub cmdImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImagem.Click
        Me.Close()
    End Sub

    Private Sub cmdEtiqueta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEtiqueta.Click
        g_frmPrincipal.SelecaoEtiqueta()
        Me.Close()
    End Sub
End Class
