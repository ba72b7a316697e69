<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEtiquetaNovo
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEtiquetaNovo))
    Me.PictureBox4 = New System.Windows.Forms.PictureBox()
    Me.PictureBox3 = New System.Windows.Forms.PictureBox()
    Me.numEtLinha = New System.Windows.Forms.TextBox()
    Me.numEtColuna = New System.Windows.Forms.TextBox()
    Me.numLargura = New System.Windows.Forms.TextBox()
    Me.numAltura = New System.Windows.Forms.TextBox()
    Me.numDistHor = New System.Windows.Forms.TextBox()
    Me.numDistVert = New System.Windows.Forms.TextBox()
    Me.numMargemLat = New System.Windows.Forms.TextBox()
    Me.numMargemSup = New System.Windows.Forms.TextBox()
    Me.cmdExcluir = New System.Windows.Forms.Button()
    Me.cmdNovo = New System.Windows.Forms.Button()
    Me.cmdOk = New System.Windows.Forms.Button()
    Me.cmdAjuda = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.picRetrato = New System.Windows.Forms.PictureBox()
    Me.picPaisagem = New System.Windows.Forms.PictureBox()
    Me.optPaisagem = New System.Windows.Forms.RadioButton()
    Me.optRetrato = New System.Windows.Forms.RadioButton()
    Me.txtFabricante = New System.Windows.Forms.TextBox()
    Me.cboFolha = New System.Windows.Forms.ComboBox()
    Me.txtCodigo = New System.Windows.Forms.TextBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.lstEtiqueta = New System.Windows.Forms.ListBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    CType(Me.picRetrato, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picPaisagem, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PictureBox4
    '
    Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
    Me.PictureBox4.Location = New System.Drawing.Point(239, 505)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(20, 24)
    Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox4.TabIndex = 99
    Me.PictureBox4.TabStop = False
    '
    'PictureBox3
    '
    Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
    Me.PictureBox3.Location = New System.Drawing.Point(239, 474)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(20, 23)
    Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox3.TabIndex = 98
    Me.PictureBox3.TabStop = False
    '
    'numEtLinha
    '
    Me.numEtLinha.BackColor = System.Drawing.Color.White
    Me.numEtLinha.Location = New System.Drawing.Point(563, 364)
    Me.numEtLinha.Name = "numEtLinha"
    Me.numEtLinha.ReadOnly = True
    Me.numEtLinha.Size = New System.Drawing.Size(60, 20)
    Me.numEtLinha.TabIndex = 9
    '
    'numEtColuna
    '
    Me.numEtColuna.BackColor = System.Drawing.Color.White
    Me.numEtColuna.Location = New System.Drawing.Point(563, 332)
    Me.numEtColuna.Name = "numEtColuna"
    Me.numEtColuna.ReadOnly = True
    Me.numEtColuna.Size = New System.Drawing.Size(60, 20)
    Me.numEtColuna.TabIndex = 8
    '
    'numLargura
    '
    Me.numLargura.BackColor = System.Drawing.Color.White
    Me.numLargura.Location = New System.Drawing.Point(563, 301)
    Me.numLargura.Name = "numLargura"
    Me.numLargura.ReadOnly = True
    Me.numLargura.Size = New System.Drawing.Size(60, 20)
    Me.numLargura.TabIndex = 7
    '
    'numAltura
    '
    Me.numAltura.BackColor = System.Drawing.Color.White
    Me.numAltura.Location = New System.Drawing.Point(563, 268)
    Me.numAltura.Name = "numAltura"
    Me.numAltura.ReadOnly = True
    Me.numAltura.Size = New System.Drawing.Size(60, 20)
    Me.numAltura.TabIndex = 6
    '
    'numDistHor
    '
    Me.numDistHor.BackColor = System.Drawing.Color.White
    Me.numDistHor.Location = New System.Drawing.Point(403, 364)
    Me.numDistHor.Name = "numDistHor"
    Me.numDistHor.ReadOnly = True
    Me.numDistHor.Size = New System.Drawing.Size(60, 20)
    Me.numDistHor.TabIndex = 5
    '
    'numDistVert
    '
    Me.numDistVert.BackColor = System.Drawing.Color.White
    Me.numDistVert.Location = New System.Drawing.Point(403, 332)
    Me.numDistVert.Name = "numDistVert"
    Me.numDistVert.ReadOnly = True
    Me.numDistVert.Size = New System.Drawing.Size(60, 20)
    Me.numDistVert.TabIndex = 4
    '
    'numMargemLat
    '
    Me.numMargemLat.BackColor = System.Drawing.Color.White
    Me.numMargemLat.Location = New System.Drawing.Point(403, 301)
    Me.numMargemLat.Name = "numMargemLat"
    Me.numMargemLat.ReadOnly = True
    Me.numMargemLat.Size = New System.Drawing.Size(60, 20)
    Me.numMargemLat.TabIndex = 3
    '
    'numMargemSup
    '
    Me.numMargemSup.BackColor = System.Drawing.Color.White
    Me.numMargemSup.Location = New System.Drawing.Point(403, 271)
    Me.numMargemSup.Name = "numMargemSup"
    Me.numMargemSup.ReadOnly = True
    Me.numMargemSup.Size = New System.Drawing.Size(60, 20)
    Me.numMargemSup.TabIndex = 2
    '
    'cmdExcluir
    '
    Me.cmdExcluir.Location = New System.Drawing.Point(265, 505)
    Me.cmdExcluir.Name = "cmdExcluir"
    Me.cmdExcluir.Size = New System.Drawing.Size(94, 23)
    Me.cmdExcluir.TabIndex = 13
    Me.cmdExcluir.Text = "Delete Template"
    Me.cmdExcluir.UseVisualStyleBackColor = True
    '
    'cmdNovo
    '
    Me.cmdNovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.cmdNovo.Location = New System.Drawing.Point(265, 474)
    Me.cmdNovo.Name = "cmdNovo"
    Me.cmdNovo.Size = New System.Drawing.Size(94, 23)
    Me.cmdNovo.TabIndex = 12
    Me.cmdNovo.Text = "New Template"
    Me.cmdNovo.UseVisualStyleBackColor = True
    '
    'cmdOk
    '
    Me.cmdOk.Location = New System.Drawing.Point(544, 505)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(75, 23)
    Me.cmdOk.TabIndex = 15
    Me.cmdOk.Text = "Ok"
    Me.cmdOk.UseVisualStyleBackColor = True
    '
    'cmdAjuda
    '
    Me.cmdAjuda.Location = New System.Drawing.Point(463, 505)
    Me.cmdAjuda.Name = "cmdAjuda"
    Me.cmdAjuda.Size = New System.Drawing.Size(75, 23)
    Me.cmdAjuda.TabIndex = 14
    Me.cmdAjuda.Text = "Help"
    Me.cmdAjuda.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.picRetrato)
    Me.GroupBox1.Controls.Add(Me.picPaisagem)
    Me.GroupBox1.Controls.Add(Me.optPaisagem)
    Me.GroupBox1.Controls.Add(Me.optRetrato)
    Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.Location = New System.Drawing.Point(15, 436)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(200, 93)
    Me.GroupBox1.TabIndex = 87
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Orientation"
    '
    'picRetrato
    '
    Me.picRetrato.Image = CType(resources.GetObject("picRetrato.Image"), System.Drawing.Image)
    Me.picRetrato.Location = New System.Drawing.Point(146, 42)
    Me.picRetrato.Name = "picRetrato"
    Me.picRetrato.Size = New System.Drawing.Size(28, 34)
    Me.picRetrato.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picRetrato.TabIndex = 3
    Me.picRetrato.TabStop = False
    '
    'picPaisagem
    '
    Me.picPaisagem.Image = CType(resources.GetObject("picPaisagem.Image"), System.Drawing.Image)
    Me.picPaisagem.Location = New System.Drawing.Point(144, 45)
    Me.picPaisagem.Name = "picPaisagem"
    Me.picPaisagem.Size = New System.Drawing.Size(34, 27)
    Me.picPaisagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picPaisagem.TabIndex = 2
    Me.picPaisagem.TabStop = False
    '
    'optPaisagem
    '
    Me.optPaisagem.Location = New System.Drawing.Point(8, 50)
    Me.optPaisagem.Name = "optPaisagem"
    Me.optPaisagem.Size = New System.Drawing.Size(104, 32)
    Me.optPaisagem.TabIndex = 1
    Me.optPaisagem.TabStop = True
    Me.optPaisagem.Text = "Landscape"
    Me.optPaisagem.UseVisualStyleBackColor = True
    '
    'optRetrato
    '
    Me.optRetrato.AutoSize = True
    Me.optRetrato.Location = New System.Drawing.Point(8, 23)
    Me.optRetrato.Name = "optRetrato"
    Me.optRetrato.Size = New System.Drawing.Size(66, 17)
    Me.optRetrato.TabIndex = 0
    Me.optRetrato.TabStop = True
    Me.optRetrato.Text = "Portrait"
    Me.optRetrato.UseVisualStyleBackColor = True
    '
    'txtFabricante
    '
    Me.txtFabricante.BackColor = System.Drawing.Color.White
    Me.txtFabricante.Location = New System.Drawing.Point(403, 431)
    Me.txtFabricante.Name = "txtFabricante"
    Me.txtFabricante.ReadOnly = True
    Me.txtFabricante.Size = New System.Drawing.Size(216, 20)
    Me.txtFabricante.TabIndex = 11
    '
    'cboFolha
    '
    Me.cboFolha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
    Me.cboFolha.Enabled = False
    Me.cboFolha.ForeColor = System.Drawing.Color.Black
    Me.cboFolha.FormattingEnabled = True
    Me.cboFolha.Location = New System.Drawing.Point(403, 399)
    Me.cboFolha.Name = "cboFolha"
    Me.cboFolha.Size = New System.Drawing.Size(216, 21)
    Me.cboFolha.TabIndex = 10
    '
    'txtCodigo
    '
    Me.txtCodigo.BackColor = System.Drawing.Color.White
    Me.txtCodigo.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtCodigo.Location = New System.Drawing.Point(403, 239)
    Me.txtCodigo.Name = "txtCodigo"
    Me.txtCodigo.ReadOnly = True
    Me.txtCodigo.Size = New System.Drawing.Size(216, 20)
    Me.txtCodigo.TabIndex = 1
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(467, 367)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(42, 13)
    Me.Label11.TabIndex = 84
    Me.Label11.Text = "Rows:"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(467, 335)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(58, 13)
    Me.Label10.TabIndex = 83
    Me.Label10.Text = "Columns:"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(467, 303)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(74, 13)
    Me.Label9.TabIndex = 80
    Me.Label9.Text = "Width (mm):"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(467, 271)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(78, 13)
    Me.Label8.TabIndex = 79
    Me.Label8.Text = "Height (mm):"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(251, 431)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(86, 13)
    Me.Label7.TabIndex = 78
    Me.Label7.Text = "Manufacturer:"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(251, 399)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(66, 13)
    Me.Label6.TabIndex = 77
    Me.Label6.Text = "Page size:"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(251, 367)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(150, 13)
    Me.Label5.TabIndex = 76
    Me.Label5.Text = "Horizontal distance (mm):"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(251, 335)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(136, 13)
    Me.Label4.TabIndex = 75
    Me.Label4.Text = "Vertical distance (mm):"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(251, 303)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(121, 13)
    Me.Label3.TabIndex = 74
    Me.Label3.Text = "Lateral margin (mm):"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(251, 271)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(104, 13)
    Me.Label2.TabIndex = 73
    Me.Label2.Text = "Top margin (mm):"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(251, 239)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(43, 13)
    Me.Label12.TabIndex = 72
    Me.Label12.Text = "Name:"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(251, 112)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(368, 121)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox1.TabIndex = 70
    Me.PictureBox1.TabStop = False
    '
    'lstEtiqueta
    '
    Me.lstEtiqueta.FormattingEnabled = True
    Me.lstEtiqueta.Location = New System.Drawing.Point(12, 112)
    Me.lstEtiqueta.Name = "lstEtiqueta"
    Me.lstEtiqueta.Size = New System.Drawing.Size(203, 264)
    Me.lstEtiqueta.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(10, 79)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(129, 13)
    Me.Label1.TabIndex = 68
    Me.Label1.Text = "Templates registered."
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.BackColor = System.Drawing.Color.Transparent
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.ForeColor = System.Drawing.Color.Navy
    Me.Label13.Location = New System.Drawing.Point(12, 9)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(164, 25)
    Me.Label13.TabIndex = 100
    Me.Label13.Text = "Label templates"
    '
    'frmEtiquetaNovo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(622, 525)
    Me.ControlBox = False
    Me.Controls.Add(Me.Label13)
    Me.Controls.Add(Me.PictureBox4)
    Me.Controls.Add(Me.PictureBox3)
    Me.Controls.Add(Me.numEtLinha)
    Me.Controls.Add(Me.numEtColuna)
    Me.Controls.Add(Me.numLargura)
    Me.Controls.Add(Me.numAltura)
    Me.Controls.Add(Me.numDistHor)
    Me.Controls.Add(Me.numDistVert)
    Me.Controls.Add(Me.numMargemLat)
    Me.Controls.Add(Me.numMargemSup)
    Me.Controls.Add(Me.cmdExcluir)
    Me.Controls.Add(Me.cmdNovo)
    Me.Controls.Add(Me.cmdOk)
    Me.Controls.Add(Me.cmdAjuda)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.txtFabricante)
    Me.Controls.Add(Me.cboFolha)
    Me.Controls.Add(Me.txtCodigo)
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.lstEtiqueta)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Name = "frmEtiquetaNovo"
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Label templates"
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.picRetrato, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picPaisagem, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents numEtLinha As System.Windows.Forms.TextBox
    Friend WithEvents numEtColuna As System.Windows.Forms.TextBox
    Friend WithEvents numLargura As System.Windows.Forms.TextBox
    Friend WithEvents numAltura As System.Windows.Forms.TextBox
    Friend WithEvents numDistHor As System.Windows.Forms.TextBox
    Friend WithEvents numDistVert As System.Windows.Forms.TextBox
    Friend WithEvents numMargemLat As System.Windows.Forms.TextBox
    Friend WithEvents numMargemSup As System.Windows.Forms.TextBox
    Friend WithEvents cmdExcluir As System.Windows.Forms.Button
    Friend WithEvents cmdNovo As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdAjuda As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picRetrato As System.Windows.Forms.PictureBox
    Friend WithEvents picPaisagem As System.Windows.Forms.PictureBox
    Friend WithEvents optPaisagem As System.Windows.Forms.RadioButton
    Friend WithEvents optRetrato As System.Windows.Forms.RadioButton
    Friend WithEvents txtFabricante As System.Windows.Forms.TextBox
    Friend WithEvents cboFolha As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lstEtiqueta As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
