''' <summary>
''' Purchase window: tells how to buy the full version. The Authentication menu items open it with
''' FlagOrigemPedido 1 and the close of frmPrincipal with 0. It sells and unlocks nothing.
''' </summary>
Public Class frmComprar

    Private Sub frmComprar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmComprar = Me
        Me.Width = 446
        Me.Height = 286

        ' Shown on closing, it is not shown again on a later close of this run; the menu items
        ' show it every time.
        If FlagOrigemPedido = 0 Then
            MostrouFormPedido = True
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
