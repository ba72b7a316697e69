<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetalheEtiqueta
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDetalheEtiqueta))
        Me.cmdSair = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdAjuda = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.picRetrato = New System.Windows.Forms.PictureBox
        Me.picPaisagem = New System.Windows.Forms.PictureBox
        Me.optPaisagem = New System.Windows.Forms.RadioButton
        Me.optRetrato = New System.Windows.Forms.RadioButton
        Me.txtFabricante = New System.Windows.Forms.TextBox
        Me.cboFolha = New System.Windows.Forms.ComboBox
        Me.numEtLinha = New System.Windows.Forms.NumericUpDown
        Me.numEtColuna = New System.Windows.Forms.NumericUpDown
        Me.numLargura = New System.Windows.Forms.NumericUpDown
        Me.numAltura = New System.Windows.Forms.NumericUpDown
        Me.numDistHor = New System.Windows.Forms.NumericUpDown
        Me.numDistVert = New System.Windows.Forms.NumericUpDown
        Me.numMargemLat = New System.Windows.Forms.NumericUpDown
        Me.numMargemSup = New System.Windows.Forms.NumericUpDown
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.picRetrato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPaisagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEtLinha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEtColuna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLargura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDistHor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDistVert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargemLat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargemSup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSair
        '
        Me.cmdSair.Location = New System.Drawing.Point(302, 485)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(75, 23)
        Me.cmdSair.TabIndex = 13
        Me.cmdSair.Text = "Exit"
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(221, 485)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 23)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdAjuda
        '
        Me.cmdAjuda.Location = New System.Drawing.Point(300, 447)
        Me.cmdAjuda.Name = "cmdAjuda"
        Me.cmdAjuda.Size = New System.Drawing.Size(75, 23)
        Me.cmdAjuda.TabIndex = 11
        Me.cmdAjuda.Text = "Help"
        Me.cmdAjuda.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picRetrato)
        Me.GroupBox1.Controls.Add(Me.picPaisagem)
        Me.GroupBox1.Controls.Add(Me.optPaisagem)
        Me.GroupBox1.Controls.Add(Me.optRetrato)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 434)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 74)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Orientation"
        '
        'picRetrato
        '
        Me.picRetrato.Image = CType(resources.GetObject("picRetrato.Image"), System.Drawing.Image)
        Me.picRetrato.Location = New System.Drawing.Point(146, 29)
        Me.picRetrato.Name = "picRetrato"
        Me.picRetrato.Size = New System.Drawing.Size(28, 34)
        Me.picRetrato.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRetrato.TabIndex = 3
        Me.picRetrato.TabStop = False
        '
        'picPaisagem
        '
        Me.picPaisagem.Image = CType(resources.GetObject("picPaisagem.Image"), System.Drawing.Image)
        Me.picPaisagem.Location = New System.Drawing.Point(144, 32)
        Me.picPaisagem.Name = "picPaisagem"
        Me.picPaisagem.Size = New System.Drawing.Size(34, 27)
        Me.picPaisagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPaisagem.TabIndex = 2
        Me.picPaisagem.TabStop = False
        '
        'optPaisagem
        '
        Me.optPaisagem.Location = New System.Drawing.Point(3, 36)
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
        Me.optRetrato.Location = New System.Drawing.Point(3, 19)
        Me.optRetrato.Name = "optRetrato"
        Me.optRetrato.Size = New System.Drawing.Size(58, 17)
        Me.optRetrato.TabIndex = 0
        Me.optRetrato.TabStop = True
        Me.optRetrato.Text = "Portrait"
        Me.optRetrato.UseVisualStyleBackColor = True
        '
        'txtFabricante
        '
        Me.txtFabricante.Location = New System.Drawing.Point(161, 408)
        Me.txtFabricante.Name = "txtFabricante"
        Me.txtFabricante.Size = New System.Drawing.Size(201, 20)
        Me.txtFabricante.TabIndex = 10
        '
        'cboFolha
        '
        Me.cboFolha.FormattingEnabled = True
        Me.cboFolha.Location = New System.Drawing.Point(161, 376)
        Me.cboFolha.Name = "cboFolha"
        Me.cboFolha.Size = New System.Drawing.Size(216, 21)
        Me.cboFolha.TabIndex = 9
        '
        'numEtLinha
        '
        Me.numEtLinha.Location = New System.Drawing.Point(321, 344)
        Me.numEtLinha.Name = "numEtLinha"
        Me.numEtLinha.Size = New System.Drawing.Size(56, 20)
        Me.numEtLinha.TabIndex = 8
        '
        'numEtColuna
        '
        Me.numEtColuna.Location = New System.Drawing.Point(321, 312)
        Me.numEtColuna.Name = "numEtColuna"
        Me.numEtColuna.Size = New System.Drawing.Size(56, 20)
        Me.numEtColuna.TabIndex = 7
        '
        'numLargura
        '
        Me.numLargura.DecimalPlaces = 1
        Me.numLargura.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numLargura.Location = New System.Drawing.Point(321, 280)
        Me.numLargura.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numLargura.Name = "numLargura"
        Me.numLargura.Size = New System.Drawing.Size(56, 20)
        Me.numLargura.TabIndex = 6
        '
        'numAltura
        '
        Me.numAltura.DecimalPlaces = 1
        Me.numAltura.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numAltura.Location = New System.Drawing.Point(321, 246)
        Me.numAltura.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numAltura.Name = "numAltura"
        Me.numAltura.Size = New System.Drawing.Size(56, 20)
        Me.numAltura.TabIndex = 5
        '
        'numDistHor
        '
        Me.numDistHor.DecimalPlaces = 1
        Me.numDistHor.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numDistHor.Location = New System.Drawing.Point(161, 344)
        Me.numDistHor.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numDistHor.Name = "numDistHor"
        Me.numDistHor.Size = New System.Drawing.Size(56, 20)
        Me.numDistHor.TabIndex = 4
        '
        'numDistVert
        '
        Me.numDistVert.DecimalPlaces = 1
        Me.numDistVert.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numDistVert.Location = New System.Drawing.Point(161, 312)
        Me.numDistVert.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numDistVert.Name = "numDistVert"
        Me.numDistVert.Size = New System.Drawing.Size(56, 20)
        Me.numDistVert.TabIndex = 3
        '
        'numMargemLat
        '
        Me.numMargemLat.DecimalPlaces = 1
        Me.numMargemLat.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numMargemLat.Location = New System.Drawing.Point(161, 280)
        Me.numMargemLat.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMargemLat.Name = "numMargemLat"
        Me.numMargemLat.Size = New System.Drawing.Size(56, 20)
        Me.numMargemLat.TabIndex = 2
        '
        'numMargemSup
        '
        Me.numMargemSup.DecimalPlaces = 1
        Me.numMargemSup.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numMargemSup.Location = New System.Drawing.Point(161, 248)
        Me.numMargemSup.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numMargemSup.Name = "numMargemSup"
        Me.numMargemSup.Size = New System.Drawing.Size(56, 20)
        Me.numMargemSup.TabIndex = 1
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(161, 216)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(201, 20)
        Me.txtCodigo.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(225, 344)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Rows:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(225, 312)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Columns:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(225, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Width (mm):"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(225, 248)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Height (mm):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 408)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Manufacturer:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 376)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Page size:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Horizontal distance (mm):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 312)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Vertical distance (mm):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Lateral margin (mm):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 248)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Top margin (mm):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Name:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 78)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(368, 121)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(12, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(171, 25)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "Template details"
        '
        'frmDetalheEtiqueta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdAjuda)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtFabricante)
        Me.Controls.Add(Me.cboFolha)
        Me.Controls.Add(Me.numEtLinha)
        Me.Controls.Add(Me.numEtColuna)
        Me.Controls.Add(Me.numLargura)
        Me.Controls.Add(Me.numAltura)
        Me.Controls.Add(Me.numDistHor)
        Me.Controls.Add(Me.numDistVert)
        Me.Controls.Add(Me.numMargemLat)
        Me.Controls.Add(Me.numMargemSup)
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
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDetalheEtiqueta"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Template details"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picRetrato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPaisagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEtLinha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEtColuna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLargura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDistHor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDistVert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargemLat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargemSup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSair As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdAjuda As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents picRetrato As System.Windows.Forms.PictureBox
    Friend WithEvents picPaisagem As System.Windows.Forms.PictureBox
    Friend WithEvents optPaisagem As System.Windows.Forms.RadioButton
    Friend WithEvents optRetrato As System.Windows.Forms.RadioButton
    Friend WithEvents txtFabricante As System.Windows.Forms.TextBox
    Friend WithEvents cboFolha As System.Windows.Forms.ComboBox
    Friend WithEvents numEtLinha As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEtColuna As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLargura As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAltura As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDistHor As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDistVert As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMargemLat As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMargemSup As System.Windows.Forms.NumericUpDown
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
