Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.mnuMenuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.mnuArquivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuArquivoNovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNovoImagem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNovoEtiqueta = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSalvar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImpressaoQuantidade = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImpressaoSequencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImpressaoListagem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqGerar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGerarManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGerarSeq = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGerarListagem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqAutenticacao = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutCadAut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutRemAut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutAltAut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutControle = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutConexao = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqSair = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCodBarras = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSibologias = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLegendas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMedidas = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCores = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerificarLeituraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEtiqueta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModeloEtiqueta = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropriedadesDeImpressãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAjuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVideos1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSobre = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRenroviaWeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFale = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuVideos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuManual2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolbtnNovo = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ImagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiquetaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolbtnImagem = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SequencialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolbtnAbrir = New System.Windows.Forms.ToolStripButton()
        Me.toolbtnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.toolbtnImprimir = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ImpQuantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpSeqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpArqToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolbtnLeitura = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolbtnRenrovia = New System.Windows.Forms.ToolStripDropDownButton()
        Me.toolFale = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolComoAutenticar = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolVideos = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupControlConfCodBarras = New DevExpress.XtraEditors.GroupControl()
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.numLargura = New System.Windows.Forms.NumericUpDown()
        Me.lblLargura = New System.Windows.Forms.Label()
        Me.numAltura = New System.Windows.Forms.NumericUpDown()
        Me.lblAltura = New System.Windows.Forms.Label()
        Me.cboSimbologias = New System.Windows.Forms.ComboBox()
        Me.picCadeado = New System.Windows.Forms.PictureBox()
        Me.cmdCriarCodigoBarras = New System.Windows.Forms.Button()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.ColorEditFundo = New DevExpress.XtraEditors.ColorEdit()
        Me.ColorEditBarras = New DevExpress.XtraEditors.ColorEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupControlLegenda = New DevExpress.XtraEditors.GroupControl()
        Me.cmdFonte = New System.Windows.Forms.Button()
        Me.numTamanhoFonte = New System.Windows.Forms.NumericUpDown()
        Me.lblTitTamLegenda = New System.Windows.Forms.Label()
        Me.FontEditFonte = New DevExpress.XtraEditors.FontEdit()
        Me.lblTitFonteLegenda = New System.Windows.Forms.Label()
        Me.chkLegenda = New System.Windows.Forms.CheckBox()
        Me.wkImgPreview = New Atalasoft.Imaging.WinControls.WorkspaceViewer()
        Me.GroupControlEtiqueta = New DevExpress.XtraEditors.GroupControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblFormatoEtiqueta = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.picRetrato = New System.Windows.Forms.PictureBox()
        Me.picPaisagem = New System.Windows.Forms.PictureBox()
        Me.lblTotalEtiqueta = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboModeloEtiqueta = New System.Windows.Forms.ComboBox()
        Me.lblModeloEtiqueta = New System.Windows.Forms.Label()
        Me.cboFabricante = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.cmdFonteTextoLivre = New System.Windows.Forms.Button()
        Me.ColorEditTexto = New DevExpress.XtraEditors.ColorEdit()
        Me.numTamanhoFonteTexto = New System.Windows.Forms.NumericUpDown()
        Me.FontEditTexto = New DevExpress.XtraEditors.FontEdit()
        Me.lblTitTamanho = New System.Windows.Forms.Label()
        Me.lblTitFonte = New System.Windows.Forms.Label()
        Me.lblTitCor = New System.Windows.Forms.Label()
        Me.txtTextoLivreEx = New System.Windows.Forms.TextBox()
        Me.lblTitTextoEx = New System.Windows.Forms.Label()
        Me.chkTextoLivre = New System.Windows.Forms.CheckBox()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.grpImgPreview = New System.Windows.Forms.GroupBox()
        Me.picComCadeado = New System.Windows.Forms.PictureBox()
        Me.picSemCadeado = New System.Windows.Forms.PictureBox()
        Me.numLarguraImagem = New System.Windows.Forms.NumericUpDown()
        Me.numAlturaImagem = New System.Windows.Forms.NumericUpDown()
        Me.lblLarguraImagem = New System.Windows.Forms.Label()
        Me.lblAlturaImagem = New System.Windows.Forms.Label()
        Me.chkProporcao = New System.Windows.Forms.CheckBox()
        Me.cmdCaminho = New System.Windows.Forms.Button()
        Me.txtCaminho = New System.Windows.Forms.TextBox()
        Me.lblCaminho = New System.Windows.Forms.Label()
        Me.chkImagemBase = New System.Windows.Forms.CheckBox()
        Me.statusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblStripTipo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStripNomeArquivo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picEmail = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picImagemBase = New System.Windows.Forms.PictureBox()
        Me.lblTextoLivre = New System.Windows.Forms.Label()
        Me.picBarTemp = New System.Windows.Forms.PictureBox()
        Me.picEtiqueta = New System.Windows.Forms.PictureBox()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.lblCodBarra = New System.Windows.Forms.Label()
        Me.picBarCode = New System.Windows.Forms.PictureBox()
        Me.cmdBorracha = New System.Windows.Forms.Button()
        Me.picBorracha = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdSalvar = New System.Windows.Forms.Button()
        Me.ZoomTrackBar = New DevExpress.XtraEditors.ZoomTrackBarControl()
        Me.lblZoom = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpPosicao = New System.Windows.Forms.GroupBox()
        Me.GroupControlFigura = New DevExpress.XtraEditors.GroupControl()
        Me.numPosSupImagem = New System.Windows.Forms.NumericUpDown()
        Me.numPosLatImagem = New System.Windows.Forms.NumericUpDown()
        Me.lblPosSupImagem = New System.Windows.Forms.Label()
        Me.lblPosLatImagem = New System.Windows.Forms.Label()
        Me.GroupControlTexto = New DevExpress.XtraEditors.GroupControl()
        Me.numPosSupTextoLivre = New System.Windows.Forms.NumericUpDown()
        Me.lblTitSuperior = New System.Windows.Forms.Label()
        Me.numPosLatTextoLivre = New System.Windows.Forms.NumericUpDown()
        Me.lblTitLateral = New System.Windows.Forms.Label()
        Me.GroupControlCodBarras = New DevExpress.XtraEditors.GroupControl()
        Me.numPosLatCod = New System.Windows.Forms.NumericUpDown()
        Me.lblTitPosInfCod = New System.Windows.Forms.Label()
        Me.numPosSupCod = New System.Windows.Forms.NumericUpDown()
        Me.lblTitPosSupCod = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ImageList4 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarCode = New AbcnetLib.Abcnet(Me.components)
        Me.BarCode2D = New Abcnet2dLib.Abcnet2d(Me.components)
        Me.wkViewer = New Atalasoft.Imaging.WinControls.WorkspaceViewer()
        Me.lblDimensao = New System.Windows.Forms.Label()
        Me.mnuMenuPrincipal.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.GroupControlConfCodBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlConfCodBarras.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.numLargura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCadeado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ColorEditFundo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEditBarras.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlLegenda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlLegenda.SuspendLayout()
        CType(Me.numTamanhoFonte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontEditFonte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlEtiqueta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlEtiqueta.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.picRetrato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPaisagem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.ColorEditTexto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTamanhoFonteTexto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FontEditTexto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        Me.grpImgPreview.SuspendLayout()
        CType(Me.picComCadeado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSemCadeado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLarguraImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAlturaImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusStrip.SuspendLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picImagemBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEtiqueta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBorracha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomTrackBar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPosicao.SuspendLayout()
        CType(Me.GroupControlFigura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlFigura.SuspendLayout()
        CType(Me.numPosSupImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPosLatImagem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlTexto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlTexto.SuspendLayout()
        CType(Me.numPosSupTextoLivre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPosLatTextoLivre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControlCodBarras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlCodBarras.SuspendLayout()
        CType(Me.numPosLatCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPosSupCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMenuPrincipal
        '
        Me.mnuMenuPrincipal.BackColor = System.Drawing.Color.LightSteelBlue
        Me.mnuMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivo, Me.mnuCodBarras, Me.mnuEtiqueta, Me.mnuAjuda, Me.mnuRenroviaWeb})
        Me.mnuMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenuPrincipal.Name = "mnuMenuPrincipal"
        Me.mnuMenuPrincipal.Size = New System.Drawing.Size(1112, 24)
        Me.mnuMenuPrincipal.TabIndex = 3
        Me.mnuMenuPrincipal.Text = "MenuStrip1"
        '
        'mnuArquivo
        '
        Me.mnuArquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivoNovo, Me.ToolStripSeparator2, Me.mnuAbrir, Me.mnuSalvar, Me.mnuImprimir, Me.ToolStripSeparator3, Me.mnuArqGerar, Me.ToolStripSeparator4, Me.mnuArqAutenticacao, Me.ToolStripSeparator5, Me.mnuArqSair})
        Me.mnuArquivo.Name = "mnuArquivo"
        Me.mnuArquivo.Size = New System.Drawing.Size(37, 20)
        Me.mnuArquivo.Text = "&File"
        '
        'mnuArquivoNovo
        '
        Me.mnuArquivoNovo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNovoImagem, Me.mnuNovoEtiqueta})
        Me.mnuArquivoNovo.Image = CType(resources.GetObject("mnuArquivoNovo.Image"), System.Drawing.Image)
        Me.mnuArquivoNovo.Name = "mnuArquivoNovo"
        Me.mnuArquivoNovo.Size = New System.Drawing.Size(153, 22)
        Me.mnuArquivoNovo.Text = "Mode"
        '
        'mnuNovoImagem
        '
        Me.mnuNovoImagem.Checked = True
        Me.mnuNovoImagem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuNovoImagem.Name = "mnuNovoImagem"
        Me.mnuNovoImagem.Size = New System.Drawing.Size(107, 22)
        Me.mnuNovoImagem.Text = "Image"
        '
        'mnuNovoEtiqueta
        '
        Me.mnuNovoEtiqueta.Name = "mnuNovoEtiqueta"
        Me.mnuNovoEtiqueta.Size = New System.Drawing.Size(107, 22)
        Me.mnuNovoEtiqueta.Text = "Label"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(150, 6)
        '
        'mnuAbrir
        '
        Me.mnuAbrir.Image = CType(resources.GetObject("mnuAbrir.Image"), System.Drawing.Image)
        Me.mnuAbrir.Name = "mnuAbrir"
        Me.mnuAbrir.Size = New System.Drawing.Size(153, 22)
        Me.mnuAbrir.Text = "Open label"
        '
        'mnuSalvar
        '
        Me.mnuSalvar.Image = CType(resources.GetObject("mnuSalvar.Image"), System.Drawing.Image)
        Me.mnuSalvar.Name = "mnuSalvar"
        Me.mnuSalvar.Size = New System.Drawing.Size(153, 22)
        Me.mnuSalvar.Text = "Save label"
        '
        'mnuImprimir
        '
        Me.mnuImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImpressaoQuantidade, Me.mnuImpressaoSequencial, Me.mnuImpressaoListagem})
        Me.mnuImprimir.Image = CType(resources.GetObject("mnuImprimir.Image"), System.Drawing.Image)
        Me.mnuImprimir.Name = "mnuImprimir"
        Me.mnuImprimir.Size = New System.Drawing.Size(153, 22)
        Me.mnuImprimir.Text = "Print label"
        '
        'mnuImpressaoQuantidade
        '
        Me.mnuImpressaoQuantidade.Name = "mnuImpressaoQuantidade"
        Me.mnuImpressaoQuantidade.Size = New System.Drawing.Size(129, 22)
        Me.mnuImpressaoQuantidade.Text = "Batch"
        '
        'mnuImpressaoSequencial
        '
        Me.mnuImpressaoSequencial.Name = "mnuImpressaoSequencial"
        Me.mnuImpressaoSequencial.Size = New System.Drawing.Size(129, 22)
        Me.mnuImpressaoSequencial.Text = "Sequential"
        '
        'mnuImpressaoListagem
        '
        Me.mnuImpressaoListagem.Name = "mnuImpressaoListagem"
        Me.mnuImpressaoListagem.Size = New System.Drawing.Size(129, 22)
        Me.mnuImpressaoListagem.Text = "From file"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(150, 6)
        '
        'mnuArqGerar
        '
        Me.mnuArqGerar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGerarManual, Me.mnuGerarSeq, Me.mnuGerarListagem})
        Me.mnuArqGerar.Image = CType(resources.GetObject("mnuArqGerar.Image"), System.Drawing.Image)
        Me.mnuArqGerar.Name = "mnuArqGerar"
        Me.mnuArqGerar.Size = New System.Drawing.Size(153, 22)
        Me.mnuArqGerar.Text = "Create image"
        '
        'mnuGerarManual
        '
        Me.mnuGerarManual.Checked = True
        Me.mnuGerarManual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuGerarManual.Name = "mnuGerarManual"
        Me.mnuGerarManual.Size = New System.Drawing.Size(129, 22)
        Me.mnuGerarManual.Text = "Manual"
        '
        'mnuGerarSeq
        '
        Me.mnuGerarSeq.Name = "mnuGerarSeq"
        Me.mnuGerarSeq.Size = New System.Drawing.Size(129, 22)
        Me.mnuGerarSeq.Text = "Sequential"
        '
        'mnuGerarListagem
        '
        Me.mnuGerarListagem.Name = "mnuGerarListagem"
        Me.mnuGerarListagem.Size = New System.Drawing.Size(129, 22)
        Me.mnuGerarListagem.Text = "From file"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(150, 6)
        '
        'mnuArqAutenticacao
        '
        Me.mnuArqAutenticacao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAutCadAut, Me.mnuAutRemAut, Me.mnuAutAltAut, Me.mnuAutControle, Me.mnuAutConexao})
        Me.mnuArqAutenticacao.Image = CType(resources.GetObject("mnuArqAutenticacao.Image"), System.Drawing.Image)
        Me.mnuArqAutenticacao.Name = "mnuArqAutenticacao"
        Me.mnuArqAutenticacao.Size = New System.Drawing.Size(153, 22)
        Me.mnuArqAutenticacao.Text = "Authentication"
        '
        'mnuAutCadAut
        '
        Me.mnuAutCadAut.Name = "mnuAutCadAut"
        Me.mnuAutCadAut.Size = New System.Drawing.Size(199, 22)
        Me.mnuAutCadAut.Text = "Register your computer"
        '
        'mnuAutRemAut
        '
        Me.mnuAutRemAut.Name = "mnuAutRemAut"
        Me.mnuAutRemAut.Size = New System.Drawing.Size(199, 22)
        Me.mnuAutRemAut.Text = "Remove your computer"
        '
        'mnuAutAltAut
        '
        Me.mnuAutAltAut.Name = "mnuAutAltAut"
        Me.mnuAutAltAut.Size = New System.Drawing.Size(199, 22)
        Me.mnuAutAltAut.Text = "Change Password"
        '
        'mnuAutControle
        '
        Me.mnuAutControle.Name = "mnuAutControle"
        Me.mnuAutControle.Size = New System.Drawing.Size(199, 22)
        Me.mnuAutControle.Text = "Control System"
        '
        'mnuAutConexao
        '
        Me.mnuAutConexao.Name = "mnuAutConexao"
        Me.mnuAutConexao.Size = New System.Drawing.Size(199, 22)
        Me.mnuAutConexao.Text = "Connection"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(150, 6)
        '
        'mnuArqSair
        '
        Me.mnuArqSair.Name = "mnuArqSair"
        Me.mnuArqSair.Size = New System.Drawing.Size(153, 22)
        Me.mnuArqSair.Text = "Exit"
        '
        'mnuCodBarras
        '
        Me.mnuCodBarras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSibologias, Me.mnuLegendas, Me.mnuMedidas, Me.mnuCores, Me.ToolStripSeparator6, Me.VerificarLeituraToolStripMenuItem})
        Me.mnuCodBarras.Name = "mnuCodBarras"
        Me.mnuCodBarras.Size = New System.Drawing.Size(62, 20)
        Me.mnuCodBarras.Text = "&Barcode"
        '
        'mnuSibologias
        '
        Me.mnuSibologias.Image = CType(resources.GetObject("mnuSibologias.Image"), System.Drawing.Image)
        Me.mnuSibologias.Name = "mnuSibologias"
        Me.mnuSibologias.Size = New System.Drawing.Size(142, 22)
        Me.mnuSibologias.Text = "Symbologies"
        '
        'mnuLegendas
        '
        Me.mnuLegendas.Name = "mnuLegendas"
        Me.mnuLegendas.Size = New System.Drawing.Size(142, 22)
        Me.mnuLegendas.Text = "Captions"
        '
        'mnuMedidas
        '
        Me.mnuMedidas.Name = "mnuMedidas"
        Me.mnuMedidas.Size = New System.Drawing.Size(142, 22)
        Me.mnuMedidas.Text = "Measures"
        '
        'mnuCores
        '
        Me.mnuCores.Name = "mnuCores"
        Me.mnuCores.Size = New System.Drawing.Size(142, 22)
        Me.mnuCores.Text = "Colors"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(139, 6)
        '
        'VerificarLeituraToolStripMenuItem
        '
        Me.VerificarLeituraToolStripMenuItem.Image = CType(resources.GetObject("VerificarLeituraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerificarLeituraToolStripMenuItem.Name = "VerificarLeituraToolStripMenuItem"
        Me.VerificarLeituraToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.VerificarLeituraToolStripMenuItem.Text = "Check"
        '
        'mnuEtiqueta
        '
        Me.mnuEtiqueta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuModeloEtiqueta, Me.PropriedadesDeImpressãoToolStripMenuItem})
        Me.mnuEtiqueta.Name = "mnuEtiqueta"
        Me.mnuEtiqueta.Size = New System.Drawing.Size(47, 20)
        Me.mnuEtiqueta.Text = "&Label"
        '
        'mnuModeloEtiqueta
        '
        Me.mnuModeloEtiqueta.Image = CType(resources.GetObject("mnuModeloEtiqueta.Image"), System.Drawing.Image)
        Me.mnuModeloEtiqueta.Name = "mnuModeloEtiqueta"
        Me.mnuModeloEtiqueta.Size = New System.Drawing.Size(155, 22)
        Me.mnuModeloEtiqueta.Text = "Templates"
        '
        'PropriedadesDeImpressãoToolStripMenuItem
        '
        Me.PropriedadesDeImpressãoToolStripMenuItem.Name = "PropriedadesDeImpressãoToolStripMenuItem"
        Me.PropriedadesDeImpressãoToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PropriedadesDeImpressãoToolStripMenuItem.Text = "Print Properties"
        '
        'mnuAjuda
        '
        Me.mnuAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuManual, Me.mnuVideos1, Me.ToolStripSeparator11, Me.mnuSobre})
        Me.mnuAjuda.Name = "mnuAjuda"
        Me.mnuAjuda.Size = New System.Drawing.Size(44, 20)
        Me.mnuAjuda.Text = "&Help"
        '
        'mnuManual
        '
        Me.mnuManual.Name = "mnuManual"
        Me.mnuManual.Size = New System.Drawing.Size(174, 22)
        Me.mnuManual.Text = "Manual"
        '
        'mnuVideos1
        '
        Me.mnuVideos1.Image = CType(resources.GetObject("mnuVideos1.Image"), System.Drawing.Image)
        Me.mnuVideos1.Name = "mnuVideos1"
        Me.mnuVideos1.Size = New System.Drawing.Size(174, 22)
        Me.mnuVideos1.Text = "Videos"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(171, 6)
        '
        'mnuSobre
        '
        Me.mnuSobre.Name = "mnuSobre"
        Me.mnuSobre.Size = New System.Drawing.Size(174, 22)
        Me.mnuSobre.Text = "About this Product"
        '
        'mnuRenroviaWeb
        '
        Me.mnuRenroviaWeb.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFale, Me.mnuVideos, Me.mnuManual2})
        Me.mnuRenroviaWeb.Name = "mnuRenroviaWeb"
        Me.mnuRenroviaWeb.Size = New System.Drawing.Size(99, 20)
        Me.mnuRenroviaWeb.Text = "&Online Services"
        '
        'mnuFale
        '
        Me.mnuFale.Image = CType(resources.GetObject("mnuFale.Image"), System.Drawing.Image)
        Me.mnuFale.Name = "mnuFale"
        Me.mnuFale.Size = New System.Drawing.Size(172, 22)
        Me.mnuFale.Text = "Contact TelraRex"
        '
        'mnuVideos
        '
        Me.mnuVideos.Image = CType(resources.GetObject("mnuVideos.Image"), System.Drawing.Image)
        Me.mnuVideos.Name = "mnuVideos"
        Me.mnuVideos.Size = New System.Drawing.Size(172, 22)
        Me.mnuVideos.Text = "Videos"
        '
        'mnuManual2
        '
        Me.mnuManual2.Name = "mnuManual2"
        Me.mnuManual2.Size = New System.Drawing.Size(172, 22)
        Me.mnuManual2.Text = "Manual"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolbtnNovo, Me.ToolStripSeparator8, Me.toolbtnImagem, Me.ToolStripSeparator9, Me.toolbtnAbrir, Me.toolbtnSalvar, Me.toolbtnImprimir, Me.ToolStripSeparator7, Me.toolbtnLeitura, Me.ToolStripSeparator10, Me.toolbtnRenrovia})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1112, 37)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolbtnNovo
        '
        Me.toolbtnNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnNovo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImagemToolStripMenuItem, Me.EtiquetaToolStripMenuItem})
        Me.toolbtnNovo.Image = CType(resources.GetObject("toolbtnNovo.Image"), System.Drawing.Image)
        Me.toolbtnNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnNovo.Name = "toolbtnNovo"
        Me.toolbtnNovo.Size = New System.Drawing.Size(43, 34)
        Me.toolbtnNovo.Text = "New"
        '
        'ImagemToolStripMenuItem
        '
        Me.ImagemToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImagemToolStripMenuItem.Name = "ImagemToolStripMenuItem"
        Me.ImagemToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.ImagemToolStripMenuItem.Text = "Image"
        '
        'EtiquetaToolStripMenuItem
        '
        Me.EtiquetaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EtiquetaToolStripMenuItem.Name = "EtiquetaToolStripMenuItem"
        Me.EtiquetaToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.EtiquetaToolStripMenuItem.Text = "Label"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 37)
        '
        'toolbtnImagem
        '
        Me.toolbtnImagem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnImagem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem, Me.SequencialToolStripMenuItem, Me.ArquivoToolStripMenuItem})
        Me.toolbtnImagem.Image = CType(resources.GetObject("toolbtnImagem.Image"), System.Drawing.Image)
        Me.toolbtnImagem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnImagem.Name = "toolbtnImagem"
        Me.toolbtnImagem.Size = New System.Drawing.Size(43, 34)
        Me.toolbtnImagem.Text = "Create image"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ManualToolStripMenuItem.Text = "Manual"
        Me.ManualToolStripMenuItem.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'SequencialToolStripMenuItem
        '
        Me.SequencialToolStripMenuItem.Name = "SequencialToolStripMenuItem"
        Me.SequencialToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.SequencialToolStripMenuItem.Text = "Sequential"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ArquivoToolStripMenuItem.Text = "From file"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 37)
        '
        'toolbtnAbrir
        '
        Me.toolbtnAbrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnAbrir.Image = CType(resources.GetObject("toolbtnAbrir.Image"), System.Drawing.Image)
        Me.toolbtnAbrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnAbrir.Name = "toolbtnAbrir"
        Me.toolbtnAbrir.Size = New System.Drawing.Size(34, 34)
        Me.toolbtnAbrir.Text = "Open label"
        '
        'toolbtnSalvar
        '
        Me.toolbtnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnSalvar.Image = CType(resources.GetObject("toolbtnSalvar.Image"), System.Drawing.Image)
        Me.toolbtnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnSalvar.Name = "toolbtnSalvar"
        Me.toolbtnSalvar.Size = New System.Drawing.Size(34, 34)
        Me.toolbtnSalvar.Text = "Save label"
        '
        'toolbtnImprimir
        '
        Me.toolbtnImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpQuantToolStripMenuItem, Me.ImpSeqToolStripMenuItem, Me.ImpArqToolStripMenuItem})
        Me.toolbtnImprimir.Image = CType(resources.GetObject("toolbtnImprimir.Image"), System.Drawing.Image)
        Me.toolbtnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnImprimir.Name = "toolbtnImprimir"
        Me.toolbtnImprimir.Size = New System.Drawing.Size(43, 34)
        Me.toolbtnImprimir.Text = "Print label"
        '
        'ImpQuantToolStripMenuItem
        '
        Me.ImpQuantToolStripMenuItem.Name = "ImpQuantToolStripMenuItem"
        Me.ImpQuantToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ImpQuantToolStripMenuItem.Text = "Batch"
        '
        'ImpSeqToolStripMenuItem
        '
        Me.ImpSeqToolStripMenuItem.Name = "ImpSeqToolStripMenuItem"
        Me.ImpSeqToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ImpSeqToolStripMenuItem.Text = "Sequential"
        '
        'ImpArqToolStripMenuItem
        '
        Me.ImpArqToolStripMenuItem.Name = "ImpArqToolStripMenuItem"
        Me.ImpArqToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.ImpArqToolStripMenuItem.Text = "From file"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 37)
        '
        'toolbtnLeitura
        '
        Me.toolbtnLeitura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnLeitura.Image = CType(resources.GetObject("toolbtnLeitura.Image"), System.Drawing.Image)
        Me.toolbtnLeitura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnLeitura.Name = "toolbtnLeitura"
        Me.toolbtnLeitura.Size = New System.Drawing.Size(34, 34)
        Me.toolbtnLeitura.Text = "Check"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 37)
        '
        'toolbtnRenrovia
        '
        Me.toolbtnRenrovia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolbtnRenrovia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolFale, Me.toolComoAutenticar, Me.toolVideos, Me.toolManual})
        Me.toolbtnRenrovia.Image = CType(resources.GetObject("toolbtnRenrovia.Image"), System.Drawing.Image)
        Me.toolbtnRenrovia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolbtnRenrovia.Name = "toolbtnRenrovia"
        Me.toolbtnRenrovia.Size = New System.Drawing.Size(43, 34)
        Me.toolbtnRenrovia.Text = "Online Services"
        '
        'toolFale
        '
        Me.toolFale.Name = "toolFale"
        Me.toolFale.Size = New System.Drawing.Size(254, 22)
        Me.toolFale.Text = "Contact TelraRex"
        '
        'toolComoAutenticar
        '
        Me.toolComoAutenticar.Name = "toolComoAutenticar"
        Me.toolComoAutenticar.Size = New System.Drawing.Size(254, 22)
        Me.toolComoAutenticar.Text = "How to authenticate your product"
        '
        'toolVideos
        '
        Me.toolVideos.Name = "toolVideos"
        Me.toolVideos.Size = New System.Drawing.Size(254, 22)
        Me.toolVideos.Text = "Videos"
        '
        'toolManual
        '
        Me.toolManual.Name = "toolManual"
        Me.toolManual.Size = New System.Drawing.Size(254, 22)
        Me.toolManual.Text = "Manual"
        '
        'GroupControlConfCodBarras
        '
        Me.GroupControlConfCodBarras.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControlConfCodBarras.AppearanceCaption.Options.UseFont = True
        Me.GroupControlConfCodBarras.CaptionImage = CType(resources.GetObject("GroupControlConfCodBarras.CaptionImage"), System.Drawing.Image)
        Me.GroupControlConfCodBarras.Controls.Add(Me.XtraTabControl2)
        Me.GroupControlConfCodBarras.Location = New System.Drawing.Point(8, 91)
        Me.GroupControlConfCodBarras.LookAndFeel.SkinName = "Lilian"
        Me.GroupControlConfCodBarras.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlConfCodBarras.Name = "GroupControlConfCodBarras"
        Me.GroupControlConfCodBarras.Size = New System.Drawing.Size(529, 293)
        Me.GroupControlConfCodBarras.TabIndex = 50
        Me.GroupControlConfCodBarras.Text = "Barcode Panel"
        '
        'XtraTabControl2
        '
        Me.XtraTabControl2.Location = New System.Drawing.Point(5, 44)
        Me.XtraTabControl2.LookAndFeel.SkinName = "Lilian"
        Me.XtraTabControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl2.Name = "XtraTabControl2"
        Me.XtraTabControl2.SelectedTabPage = Me.XtraTabPage3
        Me.XtraTabControl2.Size = New System.Drawing.Size(515, 241)
        Me.XtraTabControl2.TabIndex = 45
        Me.XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage3, Me.XtraTabPage4})
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.numLargura)
        Me.XtraTabPage3.Controls.Add(Me.lblLargura)
        Me.XtraTabPage3.Controls.Add(Me.numAltura)
        Me.XtraTabPage3.Controls.Add(Me.lblAltura)
        Me.XtraTabPage3.Controls.Add(Me.cboSimbologias)
        Me.XtraTabPage3.Controls.Add(Me.picCadeado)
        Me.XtraTabPage3.Controls.Add(Me.cmdCriarCodigoBarras)
        Me.XtraTabPage3.Controls.Add(Me.lblDescricao)
        Me.XtraTabPage3.Controls.Add(Me.txtValor)
        Me.XtraTabPage3.Controls.Add(Me.label2)
        Me.XtraTabPage3.Controls.Add(Me.label1)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(507, 212)
        Me.XtraTabPage3.Text = "Symbologies and Data"
        '
        'numLargura
        '
        Me.numLargura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numLargura.Location = New System.Drawing.Point(261, 178)
        Me.numLargura.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numLargura.Name = "numLargura"
        Me.numLargura.Size = New System.Drawing.Size(47, 20)
        Me.numLargura.TabIndex = 5
        '
        'lblLargura
        '
        Me.lblLargura.AutoSize = True
        Me.lblLargura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLargura.Location = New System.Drawing.Point(171, 180)
        Me.lblLargura.Name = "lblLargura"
        Me.lblLargura.Size = New System.Drawing.Size(74, 13)
        Me.lblLargura.TabIndex = 5
        Me.lblLargura.Text = "Width (mm):"
        '
        'numAltura
        '
        Me.numAltura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numAltura.Location = New System.Drawing.Point(96, 178)
        Me.numAltura.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.numAltura.Name = "numAltura"
        Me.numAltura.Size = New System.Drawing.Size(47, 20)
        Me.numAltura.TabIndex = 4
        '
        'lblAltura
        '
        Me.lblAltura.AutoSize = True
        Me.lblAltura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAltura.Location = New System.Drawing.Point(16, 180)
        Me.lblAltura.Name = "lblAltura"
        Me.lblAltura.Size = New System.Drawing.Size(78, 13)
        Me.lblAltura.TabIndex = 47
        Me.lblAltura.Text = "Height (mm):"
        '
        'cboSimbologias
        '
        Me.cboSimbologias.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSimbologias.FormattingEnabled = True
        Me.cboSimbologias.Location = New System.Drawing.Point(119, 18)
        Me.cboSimbologias.Name = "cboSimbologias"
        Me.cboSimbologias.Size = New System.Drawing.Size(227, 21)
        Me.cboSimbologias.TabIndex = 1
        '
        'picCadeado
        '
        Me.picCadeado.Location = New System.Drawing.Point(356, 78)
        Me.picCadeado.Name = "picCadeado"
        Me.picCadeado.Size = New System.Drawing.Size(30, 30)
        Me.picCadeado.TabIndex = 45
        Me.picCadeado.TabStop = False
        '
        'cmdCriarCodigoBarras
        '
        Me.cmdCriarCodigoBarras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCriarCodigoBarras.Location = New System.Drawing.Point(356, 127)
        Me.cmdCriarCodigoBarras.Name = "cmdCriarCodigoBarras"
        Me.cmdCriarCodigoBarras.Size = New System.Drawing.Size(121, 23)
        Me.cmdCriarCodigoBarras.TabIndex = 3
        Me.cmdCriarCodigoBarras.Text = "Create Barcode"
        Me.cmdCriarCodigoBarras.UseVisualStyleBackColor = True
        '
        'lblDescricao
        '
        Me.lblDescricao.AutoSize = True
        Me.lblDescricao.ForeColor = System.Drawing.Color.Red
        Me.lblDescricao.Location = New System.Drawing.Point(13, 51)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(35, 13)
        Me.lblDescricao.TabIndex = 16
        Me.lblDescricao.Text = "label3"
        '
        'txtValor
        '
        Me.txtValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValor.Location = New System.Drawing.Point(119, 80)
        Me.txtValor.Multiline = True
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(231, 70)
        Me.txtValor.TabIndex = 2
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(13, 83)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(87, 13)
        Me.label2.TabIndex = 14
        Me.label2.Text = "Barcode data:"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(13, 21)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(81, 13)
        Me.label1.TabIndex = 13
        Me.label1.Text = "Symbologies:"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage4.Controls.Add(Me.GroupControlLegenda)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.Size = New System.Drawing.Size(507, 212)
        Me.XtraTabPage4.Text = "Caption and Colors"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.ColorEditFundo)
        Me.GroupControl2.Controls.Add(Me.ColorEditBarras)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Location = New System.Drawing.Point(278, 42)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(210, 126)
        Me.GroupControl2.TabIndex = 42
        Me.GroupControl2.Text = "Color"
        '
        'ColorEditFundo
        '
        Me.ColorEditFundo.EditValue = System.Drawing.Color.Empty
        Me.ColorEditFundo.Location = New System.Drawing.Point(91, 86)
        Me.ColorEditFundo.Name = "ColorEditFundo"
        Me.ColorEditFundo.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorEditFundo.Properties.Appearance.Options.UseFont = True
        Me.ColorEditFundo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEditFundo.Properties.LookAndFeel.SkinName = "Lilian"
        Me.ColorEditFundo.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ColorEditFundo.Size = New System.Drawing.Size(100, 19)
        Me.ColorEditFundo.TabIndex = 1
        '
        'ColorEditBarras
        '
        Me.ColorEditBarras.EditValue = System.Drawing.Color.Empty
        Me.ColorEditBarras.Location = New System.Drawing.Point(91, 36)
        Me.ColorEditBarras.Name = "ColorEditBarras"
        Me.ColorEditBarras.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorEditBarras.Properties.Appearance.Options.UseFont = True
        Me.ColorEditBarras.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEditBarras.Properties.LookAndFeel.SkinName = "Lilian"
        Me.ColorEditBarras.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ColorEditBarras.Size = New System.Drawing.Size(100, 19)
        Me.ColorEditBarras.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Background:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bars:"
        '
        'GroupControlLegenda
        '
        Me.GroupControlLegenda.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControlLegenda.AppearanceCaption.Options.UseFont = True
        Me.GroupControlLegenda.Controls.Add(Me.cmdFonte)
        Me.GroupControlLegenda.Controls.Add(Me.numTamanhoFonte)
        Me.GroupControlLegenda.Controls.Add(Me.lblTitTamLegenda)
        Me.GroupControlLegenda.Controls.Add(Me.FontEditFonte)
        Me.GroupControlLegenda.Controls.Add(Me.lblTitFonteLegenda)
        Me.GroupControlLegenda.Controls.Add(Me.chkLegenda)
        Me.GroupControlLegenda.Location = New System.Drawing.Point(9, 42)
        Me.GroupControlLegenda.Name = "GroupControlLegenda"
        Me.GroupControlLegenda.Size = New System.Drawing.Size(220, 126)
        Me.GroupControlLegenda.TabIndex = 41
        Me.GroupControlLegenda.Text = "Caption"
        '
        'cmdFonte
        '
        Me.cmdFonte.Location = New System.Drawing.Point(167, 94)
        Me.cmdFonte.Name = "cmdFonte"
        Me.cmdFonte.Size = New System.Drawing.Size(26, 15)
        Me.cmdFonte.TabIndex = 2
        Me.cmdFonte.UseVisualStyleBackColor = True
        '
        'numTamanhoFonte
        '
        Me.numTamanhoFonte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numTamanhoFonte.Location = New System.Drawing.Point(91, 89)
        Me.numTamanhoFonte.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTamanhoFonte.Name = "numTamanhoFonte"
        Me.numTamanhoFonte.Size = New System.Drawing.Size(56, 20)
        Me.numTamanhoFonte.TabIndex = 1
        Me.numTamanhoFonte.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTitTamLegenda
        '
        Me.lblTitTamLegenda.AutoSize = True
        Me.lblTitTamLegenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitTamLegenda.Location = New System.Drawing.Point(9, 89)
        Me.lblTitTamLegenda.Name = "lblTitTamLegenda"
        Me.lblTitTamLegenda.Size = New System.Drawing.Size(35, 13)
        Me.lblTitTamLegenda.TabIndex = 30
        Me.lblTitTamLegenda.Text = "Size:"
        '
        'FontEditFonte
        '
        Me.FontEditFonte.Location = New System.Drawing.Point(91, 54)
        Me.FontEditFonte.Name = "FontEditFonte"
        Me.FontEditFonte.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontEditFonte.Properties.Appearance.Options.UseFont = True
        Me.FontEditFonte.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FontEditFonte.Properties.LookAndFeel.SkinName = "Lilian"
        Me.FontEditFonte.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.FontEditFonte.Size = New System.Drawing.Size(120, 19)
        Me.FontEditFonte.TabIndex = 0
        '
        'lblTitFonteLegenda
        '
        Me.lblTitFonteLegenda.AutoSize = True
        Me.lblTitFonteLegenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitFonteLegenda.Location = New System.Drawing.Point(9, 57)
        Me.lblTitFonteLegenda.Name = "lblTitFonteLegenda"
        Me.lblTitFonteLegenda.Size = New System.Drawing.Size(36, 13)
        Me.lblTitFonteLegenda.TabIndex = 28
        Me.lblTitFonteLegenda.Text = "Font:"
        '
        'chkLegenda
        '
        Me.chkLegenda.AutoSize = True
        Me.chkLegenda.Checked = True
        Me.chkLegenda.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLegenda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLegenda.Location = New System.Drawing.Point(12, 31)
        Me.chkLegenda.Name = "chkLegenda"
        Me.chkLegenda.Size = New System.Drawing.Size(99, 17)
        Me.chkLegenda.TabIndex = 27
        Me.chkLegenda.Text = "Include caption"
        Me.chkLegenda.UseVisualStyleBackColor = True
        '
        'wkImgPreview
        '
        Me.wkImgPreview.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ReductionOnly
        Me.wkImgPreview.BackColor = System.Drawing.Color.Transparent
        Me.wkImgPreview.DisplayProfile = Nothing
        Me.wkImgPreview.Location = New System.Drawing.Point(6, 19)
        Me.wkImgPreview.Magnifier.BackColor = System.Drawing.Color.White
        Me.wkImgPreview.Magnifier.BorderColor = System.Drawing.Color.Black
        Me.wkImgPreview.Magnifier.Size = New System.Drawing.Size(100, 100)
        Me.wkImgPreview.Name = "wkImgPreview"
        Me.wkImgPreview.OutputProfile = Nothing
        Me.wkImgPreview.Selection = Nothing
        Me.wkImgPreview.Size = New System.Drawing.Size(194, 156)
        Me.wkImgPreview.TabIndex = 63
        Me.wkImgPreview.Text = "WorkspaceViewer1"
        '
        'GroupControlEtiqueta
        '
        Me.GroupControlEtiqueta.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControlEtiqueta.AppearanceCaption.Options.UseFont = True
        Me.GroupControlEtiqueta.CaptionImage = CType(resources.GetObject("GroupControlEtiqueta.CaptionImage"), System.Drawing.Image)
        Me.GroupControlEtiqueta.Controls.Add(Me.XtraTabControl1)
        Me.GroupControlEtiqueta.Location = New System.Drawing.Point(8, 391)
        Me.GroupControlEtiqueta.LookAndFeel.SkinName = "Lilian"
        Me.GroupControlEtiqueta.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlEtiqueta.Name = "GroupControlEtiqueta"
        Me.GroupControlEtiqueta.Size = New System.Drawing.Size(529, 266)
        Me.GroupControlEtiqueta.TabIndex = 51
        Me.GroupControlEtiqueta.Text = "Label Panel"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(5, 42)
        Me.XtraTabControl1.LookAndFeel.SkinName = "Lilian"
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(461, 219)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage5, Me.XtraTabPage6})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Controls.Add(Me.cboModeloEtiqueta)
        Me.XtraTabPage1.Controls.Add(Me.lblModeloEtiqueta)
        Me.XtraTabPage1.Controls.Add(Me.cboFabricante)
        Me.XtraTabPage1.Controls.Add(Me.Label8)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(453, 190)
        Me.XtraTabPage1.Text = "Model"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.lblFormatoEtiqueta)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.picRetrato)
        Me.GroupControl1.Controls.Add(Me.picPaisagem)
        Me.GroupControl1.Controls.Add(Me.lblTotalEtiqueta)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Location = New System.Drawing.Point(9, 84)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(431, 100)
        Me.GroupControl1.TabIndex = 35
        Me.GroupControl1.Text = "Details"
        '
        'lblFormatoEtiqueta
        '
        Me.lblFormatoEtiqueta.AutoSize = True
        Me.lblFormatoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormatoEtiqueta.Location = New System.Drawing.Point(76, 60)
        Me.lblFormatoEtiqueta.Name = "lblFormatoEtiqueta"
        Me.lblFormatoEtiqueta.Size = New System.Drawing.Size(45, 13)
        Me.lblFormatoEtiqueta.TabIndex = 34
        Me.lblFormatoEtiqueta.Text = "Label12"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Format:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(283, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Orientation:"
        '
        'picRetrato
        '
        Me.picRetrato.Image = CType(resources.GetObject("picRetrato.Image"), System.Drawing.Image)
        Me.picRetrato.Location = New System.Drawing.Point(365, 33)
        Me.picRetrato.Name = "picRetrato"
        Me.picRetrato.Size = New System.Drawing.Size(28, 34)
        Me.picRetrato.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRetrato.TabIndex = 31
        Me.picRetrato.TabStop = False
        '
        'picPaisagem
        '
        Me.picPaisagem.Image = CType(resources.GetObject("picPaisagem.Image"), System.Drawing.Image)
        Me.picPaisagem.Location = New System.Drawing.Point(363, 36)
        Me.picPaisagem.Name = "picPaisagem"
        Me.picPaisagem.Size = New System.Drawing.Size(34, 27)
        Me.picPaisagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPaisagem.TabIndex = 30
        Me.picPaisagem.TabStop = False
        '
        'lblTotalEtiqueta
        '
        Me.lblTotalEtiqueta.AutoSize = True
        Me.lblTotalEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalEtiqueta.Location = New System.Drawing.Point(76, 31)
        Me.lblTotalEtiqueta.Name = "lblTotalEtiqueta"
        Me.lblTotalEtiqueta.Size = New System.Drawing.Size(39, 13)
        Me.lblTotalEtiqueta.TabIndex = 29
        Me.lblTotalEtiqueta.Text = "Label4"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Total:"
        '
        'cboModeloEtiqueta
        '
        Me.cboModeloEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModeloEtiqueta.FormattingEnabled = True
        Me.cboModeloEtiqueta.Location = New System.Drawing.Point(135, 42)
        Me.cboModeloEtiqueta.Name = "cboModeloEtiqueta"
        Me.cboModeloEtiqueta.Size = New System.Drawing.Size(305, 21)
        Me.cboModeloEtiqueta.TabIndex = 1
        '
        'lblModeloEtiqueta
        '
        Me.lblModeloEtiqueta.AutoSize = True
        Me.lblModeloEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeloEtiqueta.Location = New System.Drawing.Point(10, 46)
        Me.lblModeloEtiqueta.Name = "lblModeloEtiqueta"
        Me.lblModeloEtiqueta.Size = New System.Drawing.Size(45, 13)
        Me.lblModeloEtiqueta.TabIndex = 33
        Me.lblModeloEtiqueta.Text = "Model:"
        '
        'cboFabricante
        '
        Me.cboFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFabricante.FormattingEnabled = True
        Me.cboFabricante.Location = New System.Drawing.Point(134, 15)
        Me.cboFabricante.Name = "cboFabricante"
        Me.cboFabricante.Size = New System.Drawing.Size(121, 21)
        Me.cboFabricante.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Manufacturer:"
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.cmdFonteTextoLivre)
        Me.XtraTabPage5.Controls.Add(Me.ColorEditTexto)
        Me.XtraTabPage5.Controls.Add(Me.numTamanhoFonteTexto)
        Me.XtraTabPage5.Controls.Add(Me.FontEditTexto)
        Me.XtraTabPage5.Controls.Add(Me.lblTitTamanho)
        Me.XtraTabPage5.Controls.Add(Me.lblTitFonte)
        Me.XtraTabPage5.Controls.Add(Me.lblTitCor)
        Me.XtraTabPage5.Controls.Add(Me.txtTextoLivreEx)
        Me.XtraTabPage5.Controls.Add(Me.lblTitTextoEx)
        Me.XtraTabPage5.Controls.Add(Me.chkTextoLivre)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(453, 190)
        Me.XtraTabPage5.Text = "Text"
        '
        'cmdFonteTextoLivre
        '
        Me.cmdFonteTextoLivre.Location = New System.Drawing.Point(180, 141)
        Me.cmdFonteTextoLivre.Name = "cmdFonteTextoLivre"
        Me.cmdFonteTextoLivre.Size = New System.Drawing.Size(27, 16)
        Me.cmdFonteTextoLivre.TabIndex = 4
        Me.cmdFonteTextoLivre.Text = "..."
        Me.cmdFonteTextoLivre.UseVisualStyleBackColor = True
        '
        'ColorEditTexto
        '
        Me.ColorEditTexto.EditValue = System.Drawing.Color.Empty
        Me.ColorEditTexto.Location = New System.Drawing.Point(76, 165)
        Me.ColorEditTexto.Name = "ColorEditTexto"
        Me.ColorEditTexto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEditTexto.Properties.LookAndFeel.SkinName = "Lilian"
        Me.ColorEditTexto.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ColorEditTexto.Size = New System.Drawing.Size(131, 20)
        Me.ColorEditTexto.TabIndex = 5
        '
        'numTamanhoFonteTexto
        '
        Me.numTamanhoFonteTexto.Location = New System.Drawing.Point(76, 139)
        Me.numTamanhoFonteTexto.Name = "numTamanhoFonteTexto"
        Me.numTamanhoFonteTexto.Size = New System.Drawing.Size(56, 20)
        Me.numTamanhoFonteTexto.TabIndex = 3
        '
        'FontEditTexto
        '
        Me.FontEditTexto.Location = New System.Drawing.Point(76, 113)
        Me.FontEditTexto.Name = "FontEditTexto"
        Me.FontEditTexto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.FontEditTexto.Properties.LookAndFeel.SkinName = "Lilian"
        Me.FontEditTexto.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.FontEditTexto.Size = New System.Drawing.Size(131, 20)
        Me.FontEditTexto.TabIndex = 2
        '
        'lblTitTamanho
        '
        Me.lblTitTamanho.AutoSize = True
        Me.lblTitTamanho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitTamanho.Location = New System.Drawing.Point(9, 144)
        Me.lblTitTamanho.Name = "lblTitTamanho"
        Me.lblTitTamanho.Size = New System.Drawing.Size(35, 13)
        Me.lblTitTamanho.TabIndex = 18
        Me.lblTitTamanho.Text = "Size:"
        '
        'lblTitFonte
        '
        Me.lblTitFonte.AutoSize = True
        Me.lblTitFonte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitFonte.Location = New System.Drawing.Point(9, 116)
        Me.lblTitFonte.Name = "lblTitFonte"
        Me.lblTitFonte.Size = New System.Drawing.Size(36, 13)
        Me.lblTitFonte.TabIndex = 17
        Me.lblTitFonte.Text = "Font:"
        '
        'lblTitCor
        '
        Me.lblTitCor.AutoSize = True
        Me.lblTitCor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitCor.Location = New System.Drawing.Point(9, 168)
        Me.lblTitCor.Name = "lblTitCor"
        Me.lblTitCor.Size = New System.Drawing.Size(44, 13)
        Me.lblTitCor.TabIndex = 16
        Me.lblTitCor.Text = "Corlor:"
        '
        'txtTextoLivreEx
        '
        Me.txtTextoLivreEx.Location = New System.Drawing.Point(76, 47)
        Me.txtTextoLivreEx.Multiline = True
        Me.txtTextoLivreEx.Name = "txtTextoLivreEx"
        Me.txtTextoLivreEx.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTextoLivreEx.Size = New System.Drawing.Size(360, 60)
        Me.txtTextoLivreEx.TabIndex = 1
        '
        'lblTitTextoEx
        '
        Me.lblTitTextoEx.AutoSize = True
        Me.lblTitTextoEx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitTextoEx.Location = New System.Drawing.Point(4, 47)
        Me.lblTitTextoEx.Name = "lblTitTextoEx"
        Me.lblTitTextoEx.Size = New System.Drawing.Size(36, 13)
        Me.lblTitTextoEx.TabIndex = 14
        Me.lblTitTextoEx.Text = "Text:"
        '
        'chkTextoLivre
        '
        Me.chkTextoLivre.AutoSize = True
        Me.chkTextoLivre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTextoLivre.Location = New System.Drawing.Point(5, 13)
        Me.chkTextoLivre.Name = "chkTextoLivre"
        Me.chkTextoLivre.Size = New System.Drawing.Size(85, 17)
        Me.chkTextoLivre.TabIndex = 0
        Me.chkTextoLivre.Text = "Include Text"
        Me.chkTextoLivre.UseVisualStyleBackColor = True
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.grpImgPreview)
        Me.XtraTabPage6.Controls.Add(Me.picComCadeado)
        Me.XtraTabPage6.Controls.Add(Me.picSemCadeado)
        Me.XtraTabPage6.Controls.Add(Me.numLarguraImagem)
        Me.XtraTabPage6.Controls.Add(Me.numAlturaImagem)
        Me.XtraTabPage6.Controls.Add(Me.lblLarguraImagem)
        Me.XtraTabPage6.Controls.Add(Me.lblAlturaImagem)
        Me.XtraTabPage6.Controls.Add(Me.chkProporcao)
        Me.XtraTabPage6.Controls.Add(Me.cmdCaminho)
        Me.XtraTabPage6.Controls.Add(Me.txtCaminho)
        Me.XtraTabPage6.Controls.Add(Me.lblCaminho)
        Me.XtraTabPage6.Controls.Add(Me.chkImagemBase)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(453, 190)
        Me.XtraTabPage6.Text = "Image"
        '
        'grpImgPreview
        '
        Me.grpImgPreview.Controls.Add(Me.wkImgPreview)
        Me.grpImgPreview.Location = New System.Drawing.Point(227, 3)
        Me.grpImgPreview.Name = "grpImgPreview"
        Me.grpImgPreview.Size = New System.Drawing.Size(206, 184)
        Me.grpImgPreview.TabIndex = 43
        Me.grpImgPreview.TabStop = False
        Me.grpImgPreview.Text = "Preview"
        '
        'picComCadeado
        '
        Me.picComCadeado.Image = CType(resources.GetObject("picComCadeado.Image"), System.Drawing.Image)
        Me.picComCadeado.Location = New System.Drawing.Point(152, 121)
        Me.picComCadeado.Name = "picComCadeado"
        Me.picComCadeado.Size = New System.Drawing.Size(24, 33)
        Me.picComCadeado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picComCadeado.TabIndex = 42
        Me.picComCadeado.TabStop = False
        '
        'picSemCadeado
        '
        Me.picSemCadeado.Image = CType(resources.GetObject("picSemCadeado.Image"), System.Drawing.Image)
        Me.picSemCadeado.InitialImage = Nothing
        Me.picSemCadeado.Location = New System.Drawing.Point(152, 121)
        Me.picSemCadeado.Name = "picSemCadeado"
        Me.picSemCadeado.Size = New System.Drawing.Size(24, 33)
        Me.picSemCadeado.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSemCadeado.TabIndex = 41
        Me.picSemCadeado.TabStop = False
        '
        'numLarguraImagem
        '
        Me.numLarguraImagem.Location = New System.Drawing.Point(100, 138)
        Me.numLarguraImagem.Name = "numLarguraImagem"
        Me.numLarguraImagem.Size = New System.Drawing.Size(48, 20)
        Me.numLarguraImagem.TabIndex = 3
        '
        'numAlturaImagem
        '
        Me.numAlturaImagem.Location = New System.Drawing.Point(100, 114)
        Me.numAlturaImagem.Name = "numAlturaImagem"
        Me.numAlturaImagem.Size = New System.Drawing.Size(47, 20)
        Me.numAlturaImagem.TabIndex = 2
        '
        'lblLarguraImagem
        '
        Me.lblLarguraImagem.AutoSize = True
        Me.lblLarguraImagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLarguraImagem.Location = New System.Drawing.Point(9, 138)
        Me.lblLarguraImagem.Name = "lblLarguraImagem"
        Me.lblLarguraImagem.Size = New System.Drawing.Size(83, 13)
        Me.lblLarguraImagem.TabIndex = 38
        Me.lblLarguraImagem.Text = "Width (Pixel):"
        '
        'lblAlturaImagem
        '
        Me.lblAlturaImagem.AutoSize = True
        Me.lblAlturaImagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlturaImagem.Location = New System.Drawing.Point(9, 117)
        Me.lblAlturaImagem.Name = "lblAlturaImagem"
        Me.lblAlturaImagem.Size = New System.Drawing.Size(87, 13)
        Me.lblAlturaImagem.TabIndex = 37
        Me.lblAlturaImagem.Text = "Height (Pixel):"
        '
        'chkProporcao
        '
        Me.chkProporcao.AutoSize = True
        Me.chkProporcao.Location = New System.Drawing.Point(12, 164)
        Me.chkProporcao.Name = "chkProporcao"
        Me.chkProporcao.Size = New System.Drawing.Size(95, 17)
        Me.chkProporcao.TabIndex = 4
        Me.chkProporcao.Text = "Use proportion"
        Me.chkProporcao.UseVisualStyleBackColor = True
        '
        'cmdCaminho
        '
        Me.cmdCaminho.Location = New System.Drawing.Point(152, 67)
        Me.cmdCaminho.Name = "cmdCaminho"
        Me.cmdCaminho.Size = New System.Drawing.Size(24, 16)
        Me.cmdCaminho.TabIndex = 1
        Me.cmdCaminho.Text = "..."
        Me.cmdCaminho.UseVisualStyleBackColor = True
        '
        'txtCaminho
        '
        Me.txtCaminho.Location = New System.Drawing.Point(8, 63)
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.Size = New System.Drawing.Size(136, 20)
        Me.txtCaminho.TabIndex = 34
        '
        'lblCaminho
        '
        Me.lblCaminho.AutoSize = True
        Me.lblCaminho.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaminho.Location = New System.Drawing.Point(8, 47)
        Me.lblCaminho.Name = "lblCaminho"
        Me.lblCaminho.Size = New System.Drawing.Size(37, 13)
        Me.lblCaminho.TabIndex = 32
        Me.lblCaminho.Text = "Path:"
        '
        'chkImagemBase
        '
        Me.chkImagemBase.AutoSize = True
        Me.chkImagemBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImagemBase.Location = New System.Drawing.Point(9, 13)
        Me.chkImagemBase.Name = "chkImagemBase"
        Me.chkImagemBase.Size = New System.Drawing.Size(93, 17)
        Me.chkImagemBase.TabIndex = 0
        Me.chkImagemBase.Text = "Include Image"
        Me.chkImagemBase.UseVisualStyleBackColor = True
        '
        'statusStrip
        '
        Me.statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStripTipo, Me.lblStripNomeArquivo})
        Me.statusStrip.Location = New System.Drawing.Point(0, 661)
        Me.statusStrip.Name = "statusStrip"
        Me.statusStrip.Size = New System.Drawing.Size(1112, 22)
        Me.statusStrip.SizingGrip = False
        Me.statusStrip.TabIndex = 52
        Me.statusStrip.Text = "statusStrip1"
        '
        'lblStripTipo
        '
        Me.lblStripTipo.Name = "lblStripTipo"
        Me.lblStripTipo.Size = New System.Drawing.Size(121, 17)
        Me.lblStripTipo.Text = "ToolStripStatusLabel1"
        '
        'lblStripNomeArquivo
        '
        Me.lblStripNomeArquivo.Name = "lblStripNomeArquivo"
        Me.lblStripNomeArquivo.Size = New System.Drawing.Size(121, 17)
        Me.lblStripNomeArquivo.Text = "ToolStripStatusLabel2"
        '
        'picEmail
        '
        Me.picEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picEmail.Image = CType(resources.GetObject("picEmail.Image"), System.Drawing.Image)
        Me.picEmail.Location = New System.Drawing.Point(1089, 663)
        Me.picEmail.Name = "picEmail"
        Me.picEmail.Size = New System.Drawing.Size(16, 16)
        Me.picEmail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEmail.TabIndex = 53
        Me.picEmail.TabStop = False
        Me.picEmail.Tag = ""
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Controls.Add(Me.picImagemBase)
        Me.Panel1.Controls.Add(Me.lblTextoLivre)
        Me.Panel1.Controls.Add(Me.picBarTemp)
        Me.Panel1.Controls.Add(Me.picEtiqueta)
        Me.Panel1.Controls.Add(Me.picImage)
        Me.Panel1.Controls.Add(Me.lblCodBarra)
        Me.Panel1.Controls.Add(Me.picBarCode)
        Me.Panel1.Location = New System.Drawing.Point(555, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(542, 293)
        Me.Panel1.TabIndex = 54
        '
        'picImagemBase
        '
        Me.picImagemBase.Location = New System.Drawing.Point(342, 13)
        Me.picImagemBase.Name = "picImagemBase"
        Me.picImagemBase.Size = New System.Drawing.Size(124, 66)
        Me.picImagemBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picImagemBase.TabIndex = 10
        Me.picImagemBase.TabStop = False
        Me.picImagemBase.Visible = False
        '
        'lblTextoLivre
        '
        Me.lblTextoLivre.Location = New System.Drawing.Point(285, 168)
        Me.lblTextoLivre.Name = "lblTextoLivre"
        Me.lblTextoLivre.Size = New System.Drawing.Size(100, 23)
        Me.lblTextoLivre.TabIndex = 9
        Me.lblTextoLivre.Text = "lblTextoLivre"
        '
        'picBarTemp
        '
        Me.picBarTemp.Location = New System.Drawing.Point(264, 212)
        Me.picBarTemp.Name = "picBarTemp"
        Me.picBarTemp.Size = New System.Drawing.Size(169, 52)
        Me.picBarTemp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarTemp.TabIndex = 8
        Me.picBarTemp.TabStop = False
        Me.picBarTemp.Visible = False
        '
        'picEtiqueta
        '
        Me.picEtiqueta.Location = New System.Drawing.Point(24, 112)
        Me.picEtiqueta.Name = "picEtiqueta"
        Me.picEtiqueta.Size = New System.Drawing.Size(179, 79)
        Me.picEtiqueta.TabIndex = 6
        Me.picEtiqueta.TabStop = False
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(33, 236)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(100, 50)
        Me.picImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picImage.TabIndex = 5
        Me.picImage.TabStop = False
        Me.picImage.Visible = False
        '
        'lblCodBarra
        '
        Me.lblCodBarra.AutoSize = True
        Me.lblCodBarra.Location = New System.Drawing.Point(285, 135)
        Me.lblCodBarra.Name = "lblCodBarra"
        Me.lblCodBarra.Size = New System.Drawing.Size(61, 13)
        Me.lblCodBarra.TabIndex = 4
        Me.lblCodBarra.Text = "lblCodBarra"
        Me.lblCodBarra.Visible = False
        '
        'picBarCode
        '
        Me.picBarCode.Location = New System.Drawing.Point(32, 13)
        Me.picBarCode.Name = "picBarCode"
        Me.picBarCode.Size = New System.Drawing.Size(195, 83)
        Me.picBarCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarCode.TabIndex = 3
        Me.picBarCode.TabStop = False
        '
        'cmdBorracha
        '
        Me.cmdBorracha.Location = New System.Drawing.Point(721, 393)
        Me.cmdBorracha.Name = "cmdBorracha"
        Me.cmdBorracha.Size = New System.Drawing.Size(96, 23)
        Me.cmdBorracha.TabIndex = 56
        Me.cmdBorracha.Text = "New label"
        Me.cmdBorracha.UseVisualStyleBackColor = True
        '
        'picBorracha
        '
        Me.picBorracha.Image = CType(resources.GetObject("picBorracha.Image"), System.Drawing.Image)
        Me.picBorracha.Location = New System.Drawing.Point(689, 391)
        Me.picBorracha.Name = "picBorracha"
        Me.picBorracha.Size = New System.Drawing.Size(25, 25)
        Me.picBorracha.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBorracha.TabIndex = 61
        Me.picBorracha.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(556, 391)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(27, 25)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 60
        Me.PictureBox1.TabStop = False
        '
        'cmdSalvar
        '
        Me.cmdSalvar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalvar.Location = New System.Drawing.Point(586, 393)
        Me.cmdSalvar.Name = "cmdSalvar"
        Me.cmdSalvar.Size = New System.Drawing.Size(97, 23)
        Me.cmdSalvar.TabIndex = 55
        Me.cmdSalvar.Text = "Save image"
        Me.cmdSalvar.UseVisualStyleBackColor = True
        '
        'ZoomTrackBar
        '
        Me.ZoomTrackBar.EditValue = Nothing
        Me.ZoomTrackBar.Location = New System.Drawing.Point(953, 397)
        Me.ZoomTrackBar.Name = "ZoomTrackBar"
        Me.ZoomTrackBar.Properties.LookAndFeel.SkinName = "Lilian"
        Me.ZoomTrackBar.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ZoomTrackBar.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.ZoomTrackBar.Properties.ShowValueToolTip = True
        Me.ZoomTrackBar.Size = New System.Drawing.Size(144, 19)
        Me.ZoomTrackBar.TabIndex = 59
        '
        'lblZoom
        '
        Me.lblZoom.Location = New System.Drawing.Point(918, 400)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(42, 13)
        Me.lblZoom.TabIndex = 58
        Me.lblZoom.Text = "label6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(861, 400)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Zoom (%):"
        '
        'grpPosicao
        '
        Me.grpPosicao.Controls.Add(Me.GroupControlFigura)
        Me.grpPosicao.Controls.Add(Me.GroupControlTexto)
        Me.grpPosicao.Controls.Add(Me.GroupControlCodBarras)
        Me.grpPosicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPosicao.Location = New System.Drawing.Point(555, 449)
        Me.grpPosicao.Name = "grpPosicao"
        Me.grpPosicao.Size = New System.Drawing.Size(542, 208)
        Me.grpPosicao.TabIndex = 62
        Me.grpPosicao.TabStop = False
        Me.grpPosicao.Text = "Objects"
        '
        'GroupControlFigura
        '
        Me.GroupControlFigura.Controls.Add(Me.numPosSupImagem)
        Me.GroupControlFigura.Controls.Add(Me.numPosLatImagem)
        Me.GroupControlFigura.Controls.Add(Me.lblPosSupImagem)
        Me.GroupControlFigura.Controls.Add(Me.lblPosLatImagem)
        Me.GroupControlFigura.Location = New System.Drawing.Point(288, 19)
        Me.GroupControlFigura.Name = "GroupControlFigura"
        Me.GroupControlFigura.Size = New System.Drawing.Size(238, 86)
        Me.GroupControlFigura.TabIndex = 43
        Me.GroupControlFigura.Text = "Image"
        '
        'numPosSupImagem
        '
        Me.numPosSupImagem.DecimalPlaces = 1
        Me.numPosSupImagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPosSupImagem.Location = New System.Drawing.Point(159, 53)
        Me.numPosSupImagem.Name = "numPosSupImagem"
        Me.numPosSupImagem.Size = New System.Drawing.Size(48, 20)
        Me.numPosSupImagem.TabIndex = 1
        '
        'numPosLatImagem
        '
        Me.numPosLatImagem.DecimalPlaces = 1
        Me.numPosLatImagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPosLatImagem.Location = New System.Drawing.Point(159, 27)
        Me.numPosLatImagem.Name = "numPosLatImagem"
        Me.numPosLatImagem.Size = New System.Drawing.Size(48, 20)
        Me.numPosLatImagem.TabIndex = 0
        '
        'lblPosSupImagem
        '
        Me.lblPosSupImagem.AutoSize = True
        Me.lblPosSupImagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosSupImagem.Location = New System.Drawing.Point(10, 55)
        Me.lblPosSupImagem.Name = "lblPosSupImagem"
        Me.lblPosSupImagem.Size = New System.Drawing.Size(112, 13)
        Me.lblPosSupImagem.TabIndex = 31
        Me.lblPosSupImagem.Text = "Top Position (mm):"
        '
        'lblPosLatImagem
        '
        Me.lblPosLatImagem.AutoSize = True
        Me.lblPosLatImagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPosLatImagem.Location = New System.Drawing.Point(9, 31)
        Me.lblPosLatImagem.Name = "lblPosLatImagem"
        Me.lblPosLatImagem.Size = New System.Drawing.Size(129, 13)
        Me.lblPosLatImagem.TabIndex = 30
        Me.lblPosLatImagem.Text = "Lateral Position (mm):"
        '
        'GroupControlTexto
        '
        Me.GroupControlTexto.Controls.Add(Me.numPosSupTextoLivre)
        Me.GroupControlTexto.Controls.Add(Me.lblTitSuperior)
        Me.GroupControlTexto.Controls.Add(Me.numPosLatTextoLivre)
        Me.GroupControlTexto.Controls.Add(Me.lblTitLateral)
        Me.GroupControlTexto.Location = New System.Drawing.Point(9, 116)
        Me.GroupControlTexto.Name = "GroupControlTexto"
        Me.GroupControlTexto.Size = New System.Drawing.Size(238, 79)
        Me.GroupControlTexto.TabIndex = 42
        Me.GroupControlTexto.Text = "Text"
        '
        'numPosSupTextoLivre
        '
        Me.numPosSupTextoLivre.DecimalPlaces = 1
        Me.numPosSupTextoLivre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPosSupTextoLivre.Location = New System.Drawing.Point(157, 54)
        Me.numPosSupTextoLivre.Name = "numPosSupTextoLivre"
        Me.numPosSupTextoLivre.Size = New System.Drawing.Size(48, 20)
        Me.numPosSupTextoLivre.TabIndex = 1
        '
        'lblTitSuperior
        '
        Me.lblTitSuperior.AutoSize = True
        Me.lblTitSuperior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitSuperior.Location = New System.Drawing.Point(14, 56)
        Me.lblTitSuperior.Name = "lblTitSuperior"
        Me.lblTitSuperior.Size = New System.Drawing.Size(112, 13)
        Me.lblTitSuperior.TabIndex = 19
        Me.lblTitSuperior.Text = "Top Position (mm):"
        '
        'numPosLatTextoLivre
        '
        Me.numPosLatTextoLivre.DecimalPlaces = 1
        Me.numPosLatTextoLivre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPosLatTextoLivre.Location = New System.Drawing.Point(158, 28)
        Me.numPosLatTextoLivre.Name = "numPosLatTextoLivre"
        Me.numPosLatTextoLivre.Size = New System.Drawing.Size(48, 20)
        Me.numPosLatTextoLivre.TabIndex = 0
        '
        'lblTitLateral
        '
        Me.lblTitLateral.AutoSize = True
        Me.lblTitLateral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitLateral.Location = New System.Drawing.Point(14, 30)
        Me.lblTitLateral.Name = "lblTitLateral"
        Me.lblTitLateral.Size = New System.Drawing.Size(129, 13)
        Me.lblTitLateral.TabIndex = 18
        Me.lblTitLateral.Text = "Lateral Position (mm):"
        '
        'GroupControlCodBarras
        '
        Me.GroupControlCodBarras.Controls.Add(Me.numPosLatCod)
        Me.GroupControlCodBarras.Controls.Add(Me.lblTitPosInfCod)
        Me.GroupControlCodBarras.Controls.Add(Me.numPosSupCod)
        Me.GroupControlCodBarras.Controls.Add(Me.lblTitPosSupCod)
        Me.GroupControlCodBarras.Location = New System.Drawing.Point(9, 19)
        Me.GroupControlCodBarras.Name = "GroupControlCodBarras"
        Me.GroupControlCodBarras.Size = New System.Drawing.Size(238, 84)
        Me.GroupControlCodBarras.TabIndex = 41
        Me.GroupControlCodBarras.Text = "Barcode"
        '
        'numPosLatCod
        '
        Me.numPosLatCod.DecimalPlaces = 1
        Me.numPosLatCod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPosLatCod.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numPosLatCod.Location = New System.Drawing.Point(158, 27)
        Me.numPosLatCod.Name = "numPosLatCod"
        Me.numPosLatCod.Size = New System.Drawing.Size(48, 20)
        Me.numPosLatCod.TabIndex = 0
        '
        'lblTitPosInfCod
        '
        Me.lblTitPosInfCod.AutoSize = True
        Me.lblTitPosInfCod.Location = New System.Drawing.Point(14, 29)
        Me.lblTitPosInfCod.Name = "lblTitPosInfCod"
        Me.lblTitPosInfCod.Size = New System.Drawing.Size(129, 13)
        Me.lblTitPosInfCod.TabIndex = 45
        Me.lblTitPosInfCod.Text = "Lateral Position (mm):"
        '
        'numPosSupCod
        '
        Me.numPosSupCod.DecimalPlaces = 1
        Me.numPosSupCod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPosSupCod.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numPosSupCod.Location = New System.Drawing.Point(158, 50)
        Me.numPosSupCod.Name = "numPosSupCod"
        Me.numPosSupCod.Size = New System.Drawing.Size(48, 20)
        Me.numPosSupCod.TabIndex = 1
        '
        'lblTitPosSupCod
        '
        Me.lblTitPosSupCod.AutoSize = True
        Me.lblTitPosSupCod.Location = New System.Drawing.Point(14, 53)
        Me.lblTitPosSupCod.Name = "lblTitPosSupCod"
        Me.lblTitPosSupCod.Size = New System.Drawing.Size(112, 13)
        Me.lblTitPosSupCod.TabIndex = 43
        Me.lblTitPosSupCod.Text = "Top Position (mm):"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "fechadot.gif")
        Me.ImageList1.Images.SetKeyName(1, "abertot.gif")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ImageList4
        '
        Me.ImageList4.ImageStream = CType(resources.GetObject("ImageList4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList4.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList4.Images.SetKeyName(0, "direita.jpg")
        Me.ImageList4.Images.SetKeyName(1, "direita2.jpg")
        Me.ImageList4.Images.SetKeyName(2, "centro.jpg")
        Me.ImageList4.Images.SetKeyName(3, "centro2.jpg")
        Me.ImageList4.Images.SetKeyName(4, "esquerda.jpg")
        Me.ImageList4.Images.SetKeyName(5, "esquerda2.jpg")
        Me.ImageList4.Images.SetKeyName(6, "negrito.jpg")
        Me.ImageList4.Images.SetKeyName(7, "negrito2.jpg")
        Me.ImageList4.Images.SetKeyName(8, "italico.jpg")
        Me.ImageList4.Images.SetKeyName(9, "italico2.jpg")
        Me.ImageList4.Images.SetKeyName(10, "sublinhado.jpg")
        Me.ImageList4.Images.SetKeyName(11, "sublinhado2.jpg")
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "email16.gif")
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolTip1.IsBalloon = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "novo40.jpg")
        '
        'BarCode
        '
        Me.BarCode.AutoCheckdigit = False
        Me.BarCode.BackColor = System.Drawing.Color.White
        Me.BarCode.BarcodeHeight = 16!
        Me.BarCode.BarcodeWidth = 36!
        Me.BarCode.BarRatio = 2.5!
        Me.BarCode.BearerSize = 0!
        Me.BarCode.BorderWidth = 0!
        Me.BarCode.BothBearers = False
        Me.BarCode.Caption = "1234"
        Me.BarCode.CodeType = AbcnetLib.Abcnet.bCode.Code128
        Me.BarCode.CodeTypeValue = 0
        Me.BarCode.ErrorCode = 0
        Me.BarCode.ExtendBearers = False
        Me.BarCode.Extra1 = False
        Me.BarCode.Extra2 = False
        Me.BarCode.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.BarCode.ForeColor = System.Drawing.Color.Black
        Me.BarCode.ImageHeight = 16!
        Me.BarCode.ImageWidth = 36!
        Me.BarCode.Indicators = False
        Me.BarCode.MarginSize = 0!
        Me.BarCode.Mirror = False
        Me.BarCode.Orientation = 0
        Me.BarCode.Reduction = 0
        Me.BarCode.ShowCheckdigit = False
        Me.BarCode.ShowText = True
        Me.BarCode.Status = ""
        Me.BarCode.String2 = ""
        Me.BarCode.TextAlign = System.Drawing.StringAlignment.Center
        Me.BarCode.Unit = System.Drawing.GraphicsUnit.Millimeter
        Me.BarCode.Xunit = 0!
        '
        'BarCode2D
        '
        Me.BarCode2D.AspectFlag = 0
        Me.BarCode2D.AzFlag = False
        Me.BarCode2D.AzMenu = False
        Me.BarCode2D.AzRvideo = False
        Me.BarCode2D.BackColor = System.Drawing.Color.White
        Me.BarCode2D.BorderWidth = 0!
        Me.BarCode2D.ByteNumber = 0
        Me.BarCode2D.Caption = "dBarcode 2D.NET"
        Me.BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.DataMatrix
        Me.BarCode2D.CodeTypeValue = 3
        Me.BarCode2D.Columns = 0
        Me.BarCode2D.ErrorCode = 0
        Me.BarCode2D.Flag = False
        Me.BarCode2D.ForeColor = System.Drawing.Color.Black
        Me.BarCode2D.ImageHeight = 16!
        Me.BarCode2D.ImageWidth = 36!
        Me.BarCode2D.Mirror = False
        Me.BarCode2D.Orientation = 0
        Me.BarCode2D.Reduction = 0
        Me.BarCode2D.SecurityLevel = 0
        Me.BarCode2D.StartMode = 0
        Me.BarCode2D.Status = ""
        Me.BarCode2D.String2 = ""
        Me.BarCode2D.Unit = System.Drawing.GraphicsUnit.Millimeter
        Me.BarCode2D.Xunit = 20!
        Me.BarCode2D.Ymultiplier = 3!
        '
        'wkViewer
        '
        Me.wkViewer.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ReductionOnly
        Me.wkViewer.DisplayProfile = Nothing
        Me.wkViewer.Location = New System.Drawing.Point(292, 64)
        Me.wkViewer.Magnifier.BackColor = System.Drawing.Color.White
        Me.wkViewer.Magnifier.BorderColor = System.Drawing.Color.Black
        Me.wkViewer.Magnifier.Size = New System.Drawing.Size(100, 100)
        Me.wkViewer.Name = "wkViewer"
        Me.wkViewer.OutputProfile = Nothing
        Me.wkViewer.Selection = Nothing
        Me.wkViewer.Size = New System.Drawing.Size(31, 26)
        Me.wkViewer.TabIndex = 63
        Me.wkViewer.Text = "WorkspaceViewer1"
        Me.wkViewer.Visible = False
        '
        'lblDimensao
        '
        Me.lblDimensao.AutoSize = True
        Me.lblDimensao.Location = New System.Drawing.Point(861, 433)
        Me.lblDimensao.Name = "lblDimensao"
        Me.lblDimensao.Size = New System.Drawing.Size(39, 13)
        Me.lblDimensao.TabIndex = 64
        Me.lblDimensao.Text = "Label5"
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1112, 683)
        Me.Controls.Add(Me.lblDimensao)
        Me.Controls.Add(Me.wkViewer)
        Me.Controls.Add(Me.grpPosicao)
        Me.Controls.Add(Me.cmdBorracha)
        Me.Controls.Add(Me.picBorracha)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdSalvar)
        Me.Controls.Add(Me.ZoomTrackBar)
        Me.Controls.Add(Me.lblZoom)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picEmail)
        Me.Controls.Add(Me.statusStrip)
        Me.Controls.Add(Me.GroupControlEtiqueta)
        Me.Controls.Add(Me.GroupControlConfCodBarras)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.mnuMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TelraRex Easy Barcode"
        Me.mnuMenuPrincipal.ResumeLayout(False)
        Me.mnuMenuPrincipal.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.GroupControlConfCodBarras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlConfCodBarras.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.numLargura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAltura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCadeado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.ColorEditFundo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorEditBarras.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlLegenda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlLegenda.ResumeLayout(False)
        Me.GroupControlLegenda.PerformLayout()
        CType(Me.numTamanhoFonte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontEditFonte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlEtiqueta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlEtiqueta.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.picRetrato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPaisagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        Me.XtraTabPage5.PerformLayout()
        CType(Me.ColorEditTexto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTamanhoFonteTexto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FontEditTexto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        Me.XtraTabPage6.PerformLayout()
        Me.grpImgPreview.ResumeLayout(False)
        CType(Me.picComCadeado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSemCadeado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLarguraImagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAlturaImagem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusStrip.ResumeLayout(False)
        Me.statusStrip.PerformLayout()
        CType(Me.picEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picImagemBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEtiqueta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBorracha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomTrackBar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPosicao.ResumeLayout(False)
        CType(Me.GroupControlFigura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlFigura.ResumeLayout(False)
        Me.GroupControlFigura.PerformLayout()
        CType(Me.numPosSupImagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPosLatImagem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlTexto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlTexto.ResumeLayout(False)
        Me.GroupControlTexto.PerformLayout()
        CType(Me.numPosSupTextoLivre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPosLatTextoLivre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControlCodBarras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlCodBarras.ResumeLayout(False)
        Me.GroupControlCodBarras.PerformLayout()
        CType(Me.numPosLatCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPosSupCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
