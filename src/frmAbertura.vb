''' <summary>
''' Opening screen, shown modally first thing in frmPrincipal's Load. It closes by itself when
''' Timer1 ticks, or on a click, and the start goes on.
''' </summary>
Public Class frmAbertura

    Private Sub frmAbertura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmAbertura = Me
        Me.Width = 420
        Me.Height = 200

        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub frmAbertura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click, lblTitulo.Click, lblVersao.Click
        Timer1.Stop()
        Me.Close()
    End Sub
End Class
