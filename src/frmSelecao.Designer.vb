<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecao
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
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdImagem = New System.Windows.Forms.Button
        Me.cmdEtiqueta = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(12, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 25)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "New"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(292, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "What do you want to create?"
        '
        'cmdImagem
        '
        Me.cmdImagem.Location = New System.Drawing.Point(12, 90)
        Me.cmdImagem.Name = "cmdImagem"
        Me.cmdImagem.Size = New System.Drawing.Size(140, 40)
        Me.cmdImagem.TabIndex = 0
        Me.cmdImagem.Text = "Barcode image"
        Me.cmdImagem.UseVisualStyleBackColor = True
        '
        'cmdEtiqueta
        '
        Me.cmdEtiqueta.Location = New System.Drawing.Point(164, 90)
        Me.cmdEtiqueta.Name = "cmdEtiqueta"
        Me.cmdEtiqueta.Size = New System.Drawing.Size(140, 40)
        Me.cmdEtiqueta.TabIndex = 1
        Me.cmdEtiqueta.Text = "Label"
        Me.cmdEtiqueta.UseVisualStyleBackColor = True
        '
        'frmSelecao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdEtiqueta)
        Me.Controls.Add(Me.cmdImagem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSelecao"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdImagem As System.Windows.Forms.Button
    Friend WithEvents cmdEtiqueta As System.Windows.Forms.Button
End Class
