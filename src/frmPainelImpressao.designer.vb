<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPainelImpressao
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPainelImpressao))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.flexDados = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.cmdSair = New System.Windows.Forms.Button
        Me.cmdImprimir = New System.Windows.Forms.Button
        Me.picBarCode = New System.Windows.Forms.PictureBox
        Me.BarCode = New AbcnetLib.Abcnet(Me.components)
        Me.BarCode2D = New Abcnet2dLib.Abcnet2d(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.flexDados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.flexDados)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 212)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Values ​​for printing"
        '
        'flexDados
        '
        Me.flexDados.BackColor = System.Drawing.SystemColors.Window
        Me.flexDados.ColumnInfo = "3,1,0,0,0,85,Columns:"
        Me.flexDados.Location = New System.Drawing.Point(6, 19)
        Me.flexDados.Name = "flexDados"
        Me.flexDados.Rows.Count = 2
        Me.flexDados.Size = New System.Drawing.Size(396, 187)
        Me.flexDados.Styles = New C1.Win.C1FlexGrid.CellStyleCollection(resources.GetString("flexDados.Styles"))
        Me.flexDados.TabIndex = 0
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(182, 304)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(75, 23)
        Me.cmdPreview.TabIndex = 0
        Me.cmdPreview.Text = "Preview"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'cmdSair
        '
        Me.cmdSair.Location = New System.Drawing.Point(344, 304)
        Me.cmdSair.Name = "cmdSair"
        Me.cmdSair.Size = New System.Drawing.Size(75, 23)
        Me.cmdSair.TabIndex = 2
        Me.cmdSair.Text = "Exit"
        Me.cmdSair.UseVisualStyleBackColor = True
        '
        'cmdImprimir
        '
        Me.cmdImprimir.Location = New System.Drawing.Point(263, 304)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(75, 23)
        Me.cmdImprimir.TabIndex = 1
        Me.cmdImprimir.Text = "Print"
        Me.cmdImprimir.UseVisualStyleBackColor = True
        '
        'picBarCode
        '
        Me.picBarCode.Location = New System.Drawing.Point(11, 298)
        Me.picBarCode.Name = "picBarCode"
        Me.picBarCode.Size = New System.Drawing.Size(85, 29)
        Me.picBarCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarCode.TabIndex = 10
        Me.picBarCode.TabStop = False
        Me.picBarCode.Visible = False
        '
        'BarCode
        '
        Me.BarCode.AutoCheckdigit = False
        Me.BarCode.BackColor = System.Drawing.Color.White
        Me.BarCode.BarcodeHeight = 16.0!
        Me.BarCode.BarcodeWidth = 36.0!
        Me.BarCode.BarRatio = 2.5!
        Me.BarCode.BearerSize = 0.0!
        Me.BarCode.BorderWidth = 0.0!
        Me.BarCode.BothBearers = False
        Me.BarCode.Caption = "1234"
        Me.BarCode.CodeType = AbcnetLib.Abcnet.bCode.EAN8
        Me.BarCode.CodeTypeValue = 0
        Me.BarCode.ErrorCode = 0
        Me.BarCode.ExtendBearers = False
        Me.BarCode.Extra1 = False
        Me.BarCode.Extra2 = False
        Me.BarCode.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.BarCode.ForeColor = System.Drawing.Color.Black
        Me.BarCode.ImageHeight = 16.0!
        Me.BarCode.ImageWidth = 36.0!
        Me.BarCode.Indicators = False
        Me.BarCode.MarginSize = 0.0!
        Me.BarCode.Mirror = False
        Me.BarCode.Orientation = 0
        Me.BarCode.Reduction = 0
        Me.BarCode.ShowCheckdigit = False
        Me.BarCode.ShowText = True
        Me.BarCode.Status = ""
        Me.BarCode.String2 = ""
        Me.BarCode.TextAlign = System.Drawing.StringAlignment.Center
        Me.BarCode.Unit = System.Drawing.GraphicsUnit.Millimeter
        Me.BarCode.Xunit = 0.0!
        '
        'BarCode2D
        '
        Me.BarCode2D.AspectFlag = 0
        Me.BarCode2D.AzFlag = False
        Me.BarCode2D.AzMenu = False
        Me.BarCode2D.AzRvideo = False
        Me.BarCode2D.BackColor = System.Drawing.Color.White
        Me.BarCode2D.BorderWidth = 0.0!
        Me.BarCode2D.ByteNumber = 0
        Me.BarCode2D.Caption = "dBarcode 2D.NET"
        Me.BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.PDF417
        Me.BarCode2D.CodeTypeValue = 3
        Me.BarCode2D.Columns = 0
        Me.BarCode2D.ErrorCode = 0
        Me.BarCode2D.Flag = False
        Me.BarCode2D.ForeColor = System.Drawing.Color.Black
        Me.BarCode2D.ImageHeight = 16.0!
        Me.BarCode2D.ImageWidth = 36.0!
        Me.BarCode2D.Mirror = False
        Me.BarCode2D.Orientation = 0
        Me.BarCode2D.Reduction = 0
        Me.BarCode2D.SecurityLevel = 0
        Me.BarCode2D.StartMode = 0
        Me.BarCode2D.Status = ""
        Me.BarCode2D.String2 = ""
        Me.BarCode2D.Unit = System.Drawing.GraphicsUnit.Millimeter
        Me.BarCode2D.Xunit = 20.0!
        Me.BarCode2D.Ymultiplier = 3.0!
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 25)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Values ​​to be printed"
        '
        'frmPainelImpressao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 339)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.cmdSair)
        Me.Controls.Add(Me.cmdImprimir)
        Me.Controls.Add(Me.picBarCode)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPainelImpressao"
        Me.ShowInTaskbar = False
        Me.Text = "Print Panel"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.flexDados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flexDados As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents cmdSair As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Friend WithEvents picBarCode As System.Windows.Forms.PictureBox
    Friend WithEvents BarCode As AbcnetLib.Abcnet
    Friend WithEvents BarCode2D As Abcnet2dLib.Abcnet2d
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
