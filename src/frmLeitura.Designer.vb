<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeitura
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdAjuda = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSair = New System.Windows.Forms.Button
        Me.txtResposta = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.wkViewer = New Atalasoft.Imaging.WinControls.WorkspaceViewer
        Me.cmdVerificar = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAjuda
        '
        Me.cmdAjuda.Location = New System.Drawing.Point(258, 340)
        Me.cmdAjuda.Name = "cmdAjuda"
        Me.cmdAjuda.Size = New System.Drawing.Size(75, 25)
        Me.cmdAjuda.TabIndex = 1
        Me.cmdAjuda.Text = "Help"
        Me.cmdAjuda.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(402, 36)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Click the Verify button to test your barcode."
        '
        'cmdSair
        '
        Me.cmdSair.Location = New System.Drawing.Point(339, 340)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(75, 25)
        Me.cmdSair.TabIndex = 2
        Me.cmdSair.Text = "Exit"
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'txtResposta
        '
        Me.txtResposta.Location = New System.Drawing.Point(12, 222)
        Me.txtResposta.Multiline = True
        Me.txtResposta.Name = "txtResposta"
        Me.txtResposta.Size = New System.Drawing.Size(402, 103)
        Me.txtResposta.TabIndex = 8
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.wkViewer)
        Me.GroupBox1.Controls.Add(Me.cmdVerificar)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 120)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Barcode"
        '
        'wkViewer
        '
        Me.wkViewer.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ScaleToGray
        Me.wkViewer.DisplayProfile = Nothing
        Me.wkViewer.Location = New System.Drawing.Point(13, 19)
        Me.wkViewer.Magnifier.BackColor = System.Drawing.Color.White
        Me.wkViewer.Magnifier.BorderColor = System.Drawing.Color.Black
        Me.wkViewer.Magnifier.Size = New System.Drawing.Size(100, 100)
        Me.wkViewer.Name = "wkViewer"
        Me.wkViewer.OutputProfile = Nothing
        Me.wkViewer.Selection = Nothing
        Me.wkViewer.Size = New System.Drawing.Size(383, 66)
        Me.wkViewer.TabIndex = 2
        Me.wkViewer.Text = "WorkspaceViewer1"
        '
        'cmdVerificar
        '
        Me.cmdVerificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerificar.Location = New System.Drawing.Point(321, 91)
        Me.cmdVerificar.Name = "cmdVerificar"
        Me.cmdVerificar.Size = New System.Drawing.Size(75, 23)
        Me.cmdVerificar.TabIndex = 0
        Me.cmdVerificar.Text = "Verify"
        Me.cmdVerificar.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(10, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 25)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Check"
        '
        'frmLeitura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(426, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdAjuda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.txtResposta)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmLeitura"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Check"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAjuda As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSair As System.Windows.Forms.Button
    Friend WithEvents txtResposta As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents wkViewer As Atalasoft.Imaging.WinControls.WorkspaceViewer
    Friend WithEvents cmdVerificar As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
