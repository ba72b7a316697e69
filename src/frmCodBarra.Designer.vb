<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCodBarra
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
        Me.components = New System.ComponentModel.Container()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdConfigurar = New System.Windows.Forms.Button()
        Me.cmdSair = New System.Windows.Forms.Button()
        Me.cmdAjuda = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkEspelhar = New System.Windows.Forms.CheckBox()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.cboSimbologias = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdFonteLegenda = New System.Windows.Forms.Button()
        Me.cboAlinhamento = New System.Windows.Forms.ComboBox()
        Me.lblTamFonteLegenda = New System.Windows.Forms.Label()
        Me.lblFonteLegenda = New System.Windows.Forms.Label()
        Me.lblAlinhamento = New System.Windows.Forms.Label()
        Me.lblTitTamLegenda = New System.Windows.Forms.Label()
        Me.lblTitFonteLegenda = New System.Windows.Forms.Label()
        Me.chkLegenda = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grboxBorda = New System.Windows.Forms.GroupBox()
        Me.numEspessura = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkIncluirBorda = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkIndicador = New System.Windows.Forms.CheckBox()
        Me.numMargem = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.numLargura = New System.Windows.Forms.NumericUpDown()
        Me.numAltura = New System.Windows.Forms.NumericUpDown()
        Me.lblLargura = New System.Windows.Forms.Label()
        Me.lblAltura = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdCorFundo = New System.Windows.Forms.Button()
        Me.cmdCor = New System.Windows.Forms.Button()
        Me.lblCorFundo = New System.Windows.Forms.Label()
        Me.lblCor = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grboxBorda.SuspendLayout()
        CType(Me.numEspessura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numMargem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numLargura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Set your barcode:"
        '
        'cmdConfigurar
        '
        Me.cmdConfigurar.Location = New System.Drawing.Point(274, 408)
        Me.cmdConfigurar.Name = "cmdConfigurar"
        Me.cmdConfigurar.Size = New System.Drawing.Size(65, 23)
        Me.cmdConfigurar.TabIndex = 2
        Me.cmdConfigurar.Text = "Ok"
        Me.cmdConfigurar.UseVisualStyleBackColor = True
        '
        'cmdSair
        '
        Me.cmdSair.Location = New System.Drawing.Point(345, 408)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(65, 23)
        Me.cmdSair.TabIndex = 3
        Me.cmdSair.Text = "Exit"
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'cmdAjuda
        '
        Me.cmdAjuda.Location = New System.Drawing.Point(203, 408)
        Me.cmdAjuda.Name = "cmdAjuda"
        Me.cmdAjuda.Size = New System.Drawing.Size(65, 23)
        Me.cmdAjuda.TabIndex = 1
        Me.cmdAjuda.Text = "Help"
        Me.cmdAjuda.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 108)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(398, 278)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.chkEspelhar)
        Me.TabPage1.Controls.Add(Me.txtValor)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.lblDescricao)
        Me.TabPage1.Controls.Add(Me.cboSimbologias)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(390, 252)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Symbologies"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'chkEspelhar
        '
        Me.chkEspelhar.AutoSize = True
        Me.chkEspelhar.Location = New System.Drawing.Point(10, 157)
        Me.chkEspelhar.Name = "chkEspelhar"
        Me.chkEspelhar.Size = New System.Drawing.Size(52, 17)
        Me.chkEspelhar.TabIndex = 2
        Me.chkEspelhar.Text = "Mirror"
        Me.chkEspelhar.UseVisualStyleBackColor = True
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(112, 109)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(186, 20)
        Me.txtValor.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Barcode data:"
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.ForeColor = System.Drawing.Color.Red
        Me.lblDescricao.Location = New System.Drawing.Point(6, 74)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(39, 13)
        Me.lblDescricao.TabIndex = 2
        Me.lblDescricao.Text = "Label2"
        '
        'cboSimbologias
        '
        Me.cboSimbologias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSimbologias.FormattingEnabled = True
        Me.cboSimbologias.Location = New System.Drawing.Point(112, 41)
        Me.cboSimbologias.Name = "cboSimbologias"
        Me.cboSimbologias.Size = New System.Drawing.Size(247, 21)
        Me.cboSimbologias.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Symbologies:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdFonteLegenda)
        Me.TabPage2.Controls.Add(Me.cboAlinhamento)
        Me.TabPage2.Controls.Add(Me.lblTamFonteLegenda)
        Me.TabPage2.Controls.Add(Me.lblFonteLegenda)
        Me.TabPage2.Controls.Add(Me.lblAlinhamento)
        Me.TabPage2.Controls.Add(Me.lblTitTamLegenda)
        Me.TabPage2.Controls.Add(Me.lblTitFonteLegenda)
        Me.TabPage2.Controls.Add(Me.chkLegenda)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(390, 252)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Caption"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdFonteLegenda
        '
        Me.cmdFonteLegenda.Location = New System.Drawing.Point(195, 29)
        Me.cmdFonteLegenda.Name = "cmdFonteLegenda"
        Me.cmdFonteLegenda.Size = New System.Drawing.Size(32, 19)
        Me.cmdFonteLegenda.TabIndex = 1
        Me.cmdFonteLegenda.Text = "..."
        Me.cmdFonteLegenda.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdFonteLegenda.UseVisualStyleBackColor = True
        '
        'cboAlinhamento
        '
        Me.cboAlinhamento.FormattingEnabled = True
        Me.cboAlinhamento.Location = New System.Drawing.Point(106, 132)
        Me.cboAlinhamento.Name = "cboAlinhamento"
        Me.cboAlinhamento.Size = New System.Drawing.Size(121, 21)
        Me.cboAlinhamento.TabIndex = 2
        '
        'lblTamFonteLegenda
        '
        Me.lblTamFonteLegenda.Location = New System.Drawing.Point(103, 101)
        Me.lblTamFonteLegenda.Name = "lblTamFonteLegenda"
        Me.lblTamFonteLegenda.Size = New System.Drawing.Size(38, 23)
        Me.lblTamFonteLegenda.TabIndex = 5
        Me.lblTamFonteLegenda.Text = "lblTamFonteLegenda"
        '
        'lblFonteLegenda
        '
        Me.lblFonteLegenda.AutoSize = True
        Me.lblFonteLegenda.Location = New System.Drawing.Point(103, 68)
        Me.lblFonteLegenda.Name = "lblFonteLegenda"
        Me.lblFonteLegenda.Size = New System.Drawing.Size(86, 13)
        Me.lblFonteLegenda.TabIndex = 4
        Me.lblFonteLegenda.Text = "lblFonteLegenda"
        '
        'lblAlinhamento
        '
        Me.lblAlinhamento.AutoSize = True
        Me.lblAlinhamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlinhamento.Location = New System.Drawing.Point(15, 132)
        Me.lblAlinhamento.Name = "lblAlinhamento"
        Me.lblAlinhamento.Size = New System.Drawing.Size(66, 13)
        Me.lblAlinhamento.TabIndex = 3
        Me.lblAlinhamento.Text = "Alignment:"
        '
        'lblTitTamLegenda
        '
        Me.lblTitTamLegenda.AutoSize = True
        Me.lblTitTamLegenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitTamLegenda.Location = New System.Drawing.Point(15, 101)
        Me.lblTitTamLegenda.Name = "lblTitTamLegenda"
        Me.lblTitTamLegenda.Size = New System.Drawing.Size(35, 13)
        Me.lblTitTamLegenda.TabIndex = 2
        Me.lblTitTamLegenda.Text = "Size:"
        '
        'lblTitFonteLegenda
        '
        Me.lblTitFonteLegenda.AutoSize = True
        Me.lblTitFonteLegenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitFonteLegenda.Location = New System.Drawing.Point(15, 68)
        Me.lblTitFonteLegenda.Name = "lblTitFonteLegenda"
        Me.lblTitFonteLegenda.Size = New System.Drawing.Size(36, 13)
        Me.lblTitFonteLegenda.TabIndex = 1
        Me.lblTitFonteLegenda.Text = "Font:"
        '
        'chkLegenda
        '
        Me.chkLegenda.AutoSize = True
        Me.chkLegenda.Location = New System.Drawing.Point(18, 29)
        Me.chkLegenda.Name = "chkLegenda"
        Me.chkLegenda.Size = New System.Drawing.Size(99, 17)
        Me.chkLegenda.TabIndex = 0
        Me.chkLegenda.Text = "Include caption"
        Me.chkLegenda.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grboxBorda)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(390, 252)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Measures"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grboxBorda
        '
        Me.grboxBorda.Controls.Add(Me.numEspessura)
        Me.grboxBorda.Controls.Add(Me.Label5)
        Me.grboxBorda.Controls.Add(Me.chkIncluirBorda)
        Me.grboxBorda.Location = New System.Drawing.Point(13, 169)
        Me.grboxBorda.Name = "grboxBorda"
        Me.grboxBorda.Size = New System.Drawing.Size(335, 63)
        Me.grboxBorda.TabIndex = 4
        Me.grboxBorda.TabStop = False
        Me.grboxBorda.Text = "Bearer bar"
        '
        'numEspessura
        '
        Me.numEspessura.Location = New System.Drawing.Point(115, 25)
        Me.numEspessura.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numEspessura.Name = "numEspessura"
        Me.numEspessura.Size = New System.Drawing.Size(59, 20)
        Me.numEspessura.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Thickness (mm):"
        '
        'chkIncluirBorda
        '
        Me.chkIncluirBorda.AutoSize = True
        Me.chkIncluirBorda.Location = New System.Drawing.Point(204, 29)
        Me.chkIncluirBorda.Name = "chkIncluirBorda"
        Me.chkIncluirBorda.Size = New System.Drawing.Size(61, 17)
        Me.chkIncluirBorda.TabIndex = 1
        Me.chkIncluirBorda.Text = "Include"
        Me.chkIncluirBorda.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkIndicador)
        Me.GroupBox2.Controls.Add(Me.numMargem)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 59)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Border"
        '
        'chkIndicador
        '
        Me.chkIndicador.AutoSize = True
        Me.chkIndicador.Location = New System.Drawing.Point(204, 27)
        Me.chkIndicador.Name = "chkIndicador"
        Me.chkIndicador.Size = New System.Drawing.Size(67, 17)
        Me.chkIndicador.TabIndex = 1
        Me.chkIndicador.Text = "Indicator"
        Me.chkIndicador.UseVisualStyleBackColor = True
        '
        'numMargem
        '
        Me.numMargem.Location = New System.Drawing.Point(115, 24)
        Me.numMargem.Name = "numMargem"
        Me.numMargem.Size = New System.Drawing.Size(59, 20)
        Me.numMargem.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Size (mm):"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.numLargura)
        Me.GroupBox1.Controls.Add(Me.numAltura)
        Me.GroupBox1.Controls.Add(Me.lblLargura)
        Me.GroupBox1.Controls.Add(Me.lblAltura)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Measures"
        '
        'numLargura
        '
        Me.numLargura.Location = New System.Drawing.Point(115, 54)
        Me.numLargura.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numLargura.Name = "numLargura"
        Me.numLargura.Size = New System.Drawing.Size(59, 20)
        Me.numLargura.TabIndex = 1
        '
        'numAltura
        '
        Me.numAltura.Location = New System.Drawing.Point(115, 24)
        Me.numAltura.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numAltura.Name = "numAltura"
        Me.numAltura.Size = New System.Drawing.Size(59, 20)
        Me.numAltura.TabIndex = 0
        '
        'lblLargura
        '
        Me.lblLargura.AutoSize = True
        Me.lblLargura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargura.Location = New System.Drawing.Point(13, 58)
        Me.lblLargura.Name = "lblLargura"
        Me.lblLargura.Size = New System.Drawing.Size(74, 13)
        Me.lblLargura.TabIndex = 1
        Me.lblLargura.Text = "Width (mm):"
        '
        'lblAltura
        '
        Me.lblAltura.AutoSize = True
        Me.lblAltura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltura.Location = New System.Drawing.Point(13, 26)
        Me.lblAltura.Name = "lblAltura"
        Me.lblAltura.Size = New System.Drawing.Size(78, 13)
        Me.lblAltura.TabIndex = 0
        Me.lblAltura.Text = "Height (mm):"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdCorFundo)
        Me.TabPage4.Controls.Add(Me.cmdCor)
        Me.TabPage4.Controls.Add(Me.lblCorFundo)
        Me.TabPage4.Controls.Add(Me.lblCor)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(390, 252)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Colors"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdCorFundo
        '
        Me.cmdCorFundo.Location = New System.Drawing.Point(200, 81)
        Me.cmdCorFundo.Name = "cmdCorFundo"
        Me.cmdCorFundo.Size = New System.Drawing.Size(32, 19)
        Me.cmdCorFundo.TabIndex = 1
        Me.cmdCorFundo.Text = "..."
        Me.cmdCorFundo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCorFundo.UseVisualStyleBackColor = True
        '
        'cmdCor
        '
        Me.cmdCor.Location = New System.Drawing.Point(200, 41)
        Me.cmdCor.Name = "cmdCor"
        Me.cmdCor.Size = New System.Drawing.Size(32, 19)
        Me.cmdCor.TabIndex = 0
        Me.cmdCor.Text = "..."
        Me.cmdCor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCor.UseVisualStyleBackColor = True
        '
        'lblCorFundo
        '
        Me.lblCorFundo.Location = New System.Drawing.Point(99, 84)
        Me.lblCorFundo.Name = "lblCorFundo"
        Me.lblCorFundo.Size = New System.Drawing.Size(24, 16)
        Me.lblCorFundo.TabIndex = 3
        '
        'lblCor
        '
        Me.lblCor.Location = New System.Drawing.Point(99, 41)
        Me.lblCor.Name = "lblCor"
        Me.lblCor.Size = New System.Drawing.Size(24, 16)
        Me.lblCor.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Background:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Bars:"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(11, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 25)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Barcode setting"
        '
        'frmCodBarra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdConfigurar)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.cmdAjuda)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCodBarra"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Barcode"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.grboxBorda.ResumeLayout(False)
        Me.grboxBorda.PerformLayout()
        CType(Me.numEspessura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numMargem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numLargura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdConfigurar As System.Windows.Forms.Button
    Friend WithEvents cmdSair As System.Windows.Forms.Button
    Friend WithEvents cmdAjuda As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkEspelhar As System.Windows.Forms.CheckBox
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents cboSimbologias As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdFonteLegenda As System.Windows.Forms.Button
    Friend WithEvents cboAlinhamento As System.Windows.Forms.ComboBox
    Friend WithEvents lblTamFonteLegenda As System.Windows.Forms.Label
    Friend WithEvents lblFonteLegenda As System.Windows.Forms.Label
    Friend WithEvents lblAlinhamento As System.Windows.Forms.Label
    Friend WithEvents lblTitTamLegenda As System.Windows.Forms.Label
    Friend WithEvents lblTitFonteLegenda As System.Windows.Forms.Label
    Friend WithEvents chkLegenda As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grboxBorda As System.Windows.Forms.GroupBox
    Friend WithEvents numEspessura As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkIncluirBorda As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIndicador As System.Windows.Forms.CheckBox
    Friend WithEvents numMargem As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents numLargura As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAltura As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLargura As System.Windows.Forms.Label
    Friend WithEvents lblAltura As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdCorFundo As System.Windows.Forms.Button
    Friend WithEvents cmdCor As System.Windows.Forms.Button
    Friend WithEvents lblCorFundo As System.Windows.Forms.Label
    Friend WithEvents lblCor As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
