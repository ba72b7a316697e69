''' <summary>
''' Demo notice, shown modally by frmPrincipal's Load after the licence file is read: what the demo
''' version lacks. Ok returns to the program.
''' </summary>
Public Class frmAvisoDemonstracao

    Private Sub frmAvisoDemonstracao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmAvisoDemonstracao = Me
        Me.Width = 446
        Me.Height = 286
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
