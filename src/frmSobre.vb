''' <summary>
''' Help, About: the product name and version the assembly carries.
''' </summary>
Public Class frmSobre

    Private Sub frmSobre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmSobre = Me
        Me.Width = 346
        Me.Height = 176

        Label14.Text = Application.ProductName
        Label1.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
