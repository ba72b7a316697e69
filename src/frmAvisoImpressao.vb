''' <summary>
''' Notice before label work, shown modally by frmPrincipal.MostrarAvisoImpressao when conf.xml's
''' MostrarAvisos is "1": check the printer and the sheet. Ok returns to the program.
''' </summary>
Public Class frmAvisoImpressao

    Private Sub frmAvisoImpressao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmAvisoImpressao = Me
        Me.Width = 446
        Me.Height = 286
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
