Imports Abcnet2dLib
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Estas variáveis serão usadas para guardar os parâmetros das etiquetas a gravar ou gravadas

    Private Sub EtiquetaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EtiquetaToolStripMenuItem.Click

        'Selecionar novo documento Etiqueta
        Variaveis.FlagTipoTrabalho = 1                              'Tipo trabalho = 1: Etiqueta
        Variaveis.FlagEtiquetaNova = True                           'Se a Etiqueta está por gravar: Nova; ou já gravada

        mnuNovoEtiqueta.Checked = True                              'Menu: Novo Etiqueta = Sim
        mnuNovoImagem.Checked = False                               'Novo documento imagem está desselecionado
        mnuNovoEtiqueta.Enabled = False                             'Menu novo Etiqueta está desativo
        mnuNovoImagem.Enabled = True                                'Menu novo imagem está ativo

        ImagemToolStripMenuItem.Enabled = True                      'Botão Imagem no Topo está ativo
        EtiquetaToolStripMenuItem.Enabled = False                   'Botão Etiqueta no Topo está desativo

        GroupControlEtiqueta.Enabled = True
        lblModeloEtiqueta.Enabled = True
        cboModeloEtiqueta.Enabled = True
        lblTitPosSupCod.Enabled = True   'Obriga a selecionar a posição do codigo de barras visto que aqui não funciona o drag drop
        lblTitPosInfCod.Enabled = True
        numPosSupCod.Enabled = True
        numPosLatCod.Enabled = True

        mnuAbrir.Enabled = True                                         'Menu Principal: Abrir
        mnuSalvar.Enabled = True                                        'Menu Principal: Guardar
        mnuImprimir.Enabled = True
        mnuImpressaoSequencial.Enabled = True
        mnuImpressaoListagem.Enabled = True
        mnuImpressaoQuantidade.Enabled = True
        mnuGerarManual.Enabled = False                                  'Menu Arquivo: Gerar Manual
        mnuGerarSeq.Enabled = False                                     'Menu Arquivo: Gerar Sequencial
        mnuGerarListagem.Enabled = False                                'Menu Arquivo: Gerar Listagem
        mnuEtiqueta.Enabled = True                                      'Menu Etiqueta está ativo (Etiqueta Actual)
        mnuArqGerar.Enabled = False                                     'Menu Arquivo  está desativo (Etiqueta Actual)
        cmdSalvar.Enabled = True                                        'Botão Guardar Etiqueta está activo (Etiqueta Actual)

        cmdSalvar.Text = "Save label"                                 'Botão passa a "Guardar Etiqueta"
        lblStripTipo.Text = "Mode: Label"               'Barra de estado: modo Etiqueta
        lblStripNomeArquivo.Text = "Label name: No label name"  'Barra de estado: etiqueta sem nome

        toolbtnNovo.Enabled = True
        toolbtnImagem.Enabled = False
        toolbtnAbrir.Enabled = True
        toolbtnSalvar.Enabled = True
        toolbtnImprimir.Enabled = True
        toolbtnLeitura.Enabled = True

        lblTextoLivre.Visible = False                               'Texto livre começa invisivel porque não foi escrito nada, e não foi definido posição
        lblTextoLivre.AutoSize = True
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BackColor = Color.White
        lblTextoLivre.BringToFront()
        FontEditTexto.Font = New Font("Arial", 10, FontStyle.Regular)
        FontEditTexto.Text = "Arial"                                'Não dá erro porque ainda não há janela renderização
        numTamanhoFonteTexto.Value = 10                             'Estamos a trabalhar com o valor referencia de 10
        Dim EstiloLetra As FontStyle = (FontEditTexto.Font.Style)
        ColorEditTexto.Color = Color.Black                          'Highly important, senão dá erro porque na renderização
        txtTextoLivreEx.Text = "Text"
        GroupControlFigura.Enabled = False
        GroupControlTexto.Enabled = False
        GroupControlCodBarras.Enabled = True
        lblTitTextoEx.Enabled = False
        txtTextoLivreEx.Enabled = False
        lblTitCor.Enabled = False
        ColorEditTexto.Enabled = False
        lblTitFonte.Enabled = False
        FontEditTexto.Enabled = False
        lblTitTamanho.Enabled = False
        numTamanhoFonteTexto.Enabled = False
        numPosLatTextoLivre.Value = 0
        numPosSupTextoLivre.Value = 0
        lblCaminho.Enabled = False
        txtCaminho.Enabled = False
        txtCaminho.Text = ""
        cmdCaminho.Enabled = False
        chkProporcao.Enabled = False
        lblAlturaImagem.Enabled = False
        lblLarguraImagem.Enabled = False
        numAlturaImagem.Enabled = False
        numLarguraImagem.Enabled = False
        picSemCadeado.Visible = False
        picComCadeado.Visible = False
        wkImgPreview.Image = Nothing
        grpImgPreview.Enabled = False
        numAlturaImagem.Value = 0
        numLarguraImagem.Value = 0
        numPosLatImagem.Value = 0
        numPosSupImagem.Value = 0
        picImagemBase.Visible = False
        picBorracha.Visible = True
        cmdBorracha.Visible = True

        'Vamos carregar restantes variáveis referente à etiqueta padrão (Modelo Padrão e parcial).
        Variaveis.PIdxEtiqueta = cboModeloEtiqueta.SelectedIndex
        Variaveis.PCodigo = cboModeloEtiqueta.SelectedItem

        'Vamos carregar a definição do zoom (100% ao início)
        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100

        'Carregamento dos dados do modelo padrão
        Dim MinhaLigacao As New OleDbConnection(Variaveis.CaminhoDef)
        MinhaLigacao.Open()
        Dim I As Integer
        ' An InvalidCastException from DetalhesParciais is ignored, so the switch to label mode
        ' continues with whatever values it had already set.
        Try
            DetalhesParciais()
        Catch ex As InvalidCastException
        End Try
        MinhaLigacao.Close()
        Dim MeuConjuntoRegistos As OleDbDataReader = Nothing
        MinhaLigacao = Nothing

        'Mostrar a etiqueta na origem da área de trabalho
        picEtiqueta.Visible = True
        picEtiqueta.BackColor = Color.White
        picEtiqueta.Location = New Point(0, 0)
        ' Bringing picBarCode to the front keeps it drawn above its siblings, including
        ' picEtiqueta, which was just placed at the origin.
        picBarCode.BringToFront()

        'Seleccionar o modelo padrão na combo, o que dispara o evento SelectedIndexChanged de cboModeloEtiqueta
        I = cboModeloEtiqueta.FindString(Variaveis.PModeloPadrao)
        cboModeloEtiqueta.SelectedIndex = I

        MostrarAvisoImpressao()

        'Fim do processo

    End Sub

    ''' <summary>
    ''' Renders the barcode into picBarCode at the given zoom, sizes and places that picture, and
    ''' updates lblDimensao. While FlagEscreveXMl is set, it also saves the settings to temp2.xml.
    ''' </summary>
    Friend Sub Dimensao(ByVal Largura As Double, ByVal Altura As Double, ByVal Zoom As Integer, ByVal TipoCod As Integer, ByVal Cor As System.Drawing.Color, ByVal CorFundo As System.Drawing.Color, ByVal Legenda As Boolean, ByVal FonteLegenda As String, ByVal TamanhoLegenda As Integer, ByVal EstiloLegenda As System.Drawing.FontStyle, ByVal Alinhamento As Integer, ByVal Margem As Integer, ByVal AlturaCod As Double, ByVal LarguraCod As Double, ByVal ValorExCod As String, ByVal Modelo As String)

        'Esta função renderiza o código de barras com as dimensões e parâmetros indicados
        Dim AlturaPixByCM As Double                                                     'Altura Cod: milímetros para polegadas
        Dim AlturaPixByCMint As Integer                                                 'Altura cod em pixeis
        Dim LarguraCodPixByCM As Double                                              'Largura Cod: milímetros para polegadas
        Dim LarguraCodPixByCMint As Integer                                          'Largura em pixeis

        Dim VarGestZoom As Double
        ' "/" is floating-point division, so zoom 150 gives 1.5 and zoom 25 gives 0.25.
        VarGestZoom = Zoom / 100                                                'Escala de zoom para o lado e comprimento
        Dim VarGest1, VarGest2, VarGest3, VarGest4, VarGest5, VarGest6 As Integer
        ' These locals share names with the class fields, and TipoCod, AlturaCod, LarguraCod,
        ' ValorExCod and the caption parameters do the same. Inside this method every such name
        ' refers to the local or parameter, so the fields are never read or assigned here.
        Dim CorR, CorG, CorB, CorFundoR, CorFundoG, CorFundoB As Integer
        Dim LarguraCod2D, AlturaCod2D As Integer                'Dimensões do código de barras 2D com zoom
        Dim TamanhoLegendaZoom As Integer                       'Tamanho da legenda com zoom
        Dim VarSn As Integer

        'Rotinas de renderização do código de barras
        Dim AbstractGraphcs As System.Drawing.Graphics

        ' Cases 0 to 17 below set up only BarCode, and cases 18 to 24 only BarCode2D. This test
        ' and the one further down must send each type number to the control its case configures.
        If TipoCod <= Variaveis.PUltimoCod1D Then
            'Se o Código de barras for linear, convertemos os milímetros para polegadas
            'e depois para pixeis, baseados na resolução DPI definida em "Variaveis.PDpi"
            '                   (100 milímetros = 3.94 polegadas)
            LarguraCodPixByCM = LarguraCod / 25.4
            ' Millimetres are converted to inches, then to pixels at PDpi. At 300 dpi, a 50 mm
            ' width gives 50 / 25.4 × 300 = 590.55, which CInt rounds to 591.
            AlturaPixByCM = AlturaCod / 25.4
            LarguraCodPixByCMint = CInt(LarguraCodPixByCM * Variaveis.PDpi)
            AlturaPixByCMint = CInt(AlturaPixByCM * Variaveis.PDpi)
        Else
            'Para codigos de Barra 2D
            LarguraCodPixByCM = LarguraCod / 0.001
            AlturaPixByCM = AlturaCod / 0.001
            LarguraCodPixByCMint = CInt(LarguraCodPixByCM * Variaveis.PDpi)
            AlturaPixByCMint = CInt(AlturaPixByCM * Variaveis.PDpi)
        End If

        'Posições do código de barras
        VarGest3 = 0
        VarGest6 = 0
        VarGest1 = 0                                                                    'PosLatCod (renderização)
        VarGest2 = 0                                                                    'PosSupCod (renderização)
        VarGest4 = 0                                                                    'PosLatCod (XML)
        VarGest5 = 0                                                                    'PosSupCod (XML)

        ' This Graphics is given to the barcode control to render and is disposed right after in
        ' each branch. Any new exit placed before those lines would leave it undisposed.
        AbstractGraphcs = picBarCode.CreateGraphics()
        If TipoCod <= Variaveis.PUltimoCod1D Then
            'Códigos de Barras lineares
            BarCode.SerialNo = Variaveis.BarSerial
            BarCode.Unit = GraphicsUnit.Pixel
            ' Zoom scales the pixel size already rounded for 100%, so 591 px at zoom 150 gives
            ' 886.5.
            BarCode.BarcodeWidth = LarguraCodPixByCMint * VarGestZoom
            BarCode.BarcodeHeight = AlturaPixByCMint * VarGestZoom
        Else
            'Códigos de Barras 2D
            BarCode2D.SerialNo = Variaveis.BarSerial2
            BarCode2D.Unit = GraphicsUnit.Pixel
            ' For 2D codes LarguraCod and AlturaCod are not treated as millimetres. They become
            ' the module width and height multiplier, scaled by zoom and rounded by CInt, which
            ' rounds halves to even. Width 3 at zoom 150 gives 4.5, which becomes 4, and width 1
            ' at zoom 40 gives 0.4, which becomes 0.
            LarguraCod2D = CInt(LarguraCod * VarGestZoom)
            AlturaCod2D = CInt(AlturaCod * VarGestZoom)
            BarCode2D.Xunit = LarguraCod2D
            BarCode2D.Ymultiplier = AlturaCod2D
        End If

        'Codigo de barras tem um código de autenticação associado
        Dim Autenticacao As New AutenticarCodigo

        'Renderização do código de barras em todos os tipos formatos
        Select Case TipoCod
            Case 0
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cUpca
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(0, ValorExCod)
            Case 1
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cUpcae
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(1, ValorExCod)
            ' Types 2 and 3 configure the same EAN-13 symbology, as do 8 to 11 with Code 128 and
            ' 16 and 17 with Code 11. Within each group they differ only in the type number passed
            ' to ValCod.
            Case 2
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cEan13
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(2, ValorExCod)
            Case 3
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cEan13
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(3, ValorExCod)
            Case 4
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cPzn
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = Autenticacao.ValCod(4, ValorExCod)
            Case 5
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.c2of5
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = Autenticacao.ValCod(5, ValorExCod)
            Case 6
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cItf
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = Autenticacao.ValCod(6, ValorExCod)
            Case 7
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.c3of9
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(7, ValorExCod)
            Case 8
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.c128
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(8, ValorExCod)
            Case 9
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.c128
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(9, ValorExCod)
            Case 10
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.c128
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(10, ValorExCod)
            Case 11
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.c128
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(11, ValorExCod)
            Case 12
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cPostnet
                BarCode.AutoCheckdigit = False
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(12, ValorExCod)
            Case 13
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cPharma
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(13, ValorExCod)
            Case 14
                ' Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cMsi
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(14, ValorExCod)
            Case 15
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cCodabar
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = True
                BarCode.Caption = Autenticacao.ValCod(15, ValorExCod)
            Case 16
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cCode11
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(16, ValorExCod)
            Case 17
                'Vamos dar o valor / Tipo de codificação ao código Linear
                BarCode.CodeType = AbcnetLib.Abcnet.bCode.cCode11
                BarCode.AutoCheckdigit = True
                BarCode.ShowCheckdigit = False
                BarCode.Caption = Autenticacao.ValCod(17, ValorExCod)
            Case 18
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 0
                BarCode2D.CodeType = Abcnet2d.bCode.bDataMatrix
                BarCode2D.Caption = Autenticacao.ValCod(18, ValorExCod)
            Case 19
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 0
                BarCode2D.CodeType = Abcnet2d.bCode.bPDF417
                BarCode2D.Caption = Autenticacao.ValCod(19, ValorExCod)
            Case 20
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 0
                BarCode2D.CodeType = Abcnet2d.bCode.QrCode
                BarCode2D.Caption = Autenticacao.ValCod(20, ValorExCod)
            Case 21
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 0
                BarCode2D.CodeType = Abcnet2d.bCode.bAztec
                BarCode2D.Caption = Autenticacao.ValCod(21, ValorExCod)
            Case 22
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 2
                BarCode2D.CodeType = Abcnet2d.bCode.DataBarStacked
                BarCode2D.Caption = Autenticacao.ValCod(22, ValorExCod)
            Case 23
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 2
                BarCode2D.CodeType = Abcnet2d.bCode.DataBarExpandedStacked
                BarCode2D.Caption = Autenticacao.ValCod(23, ValorExCod)
            Case 24
                'Vamos dar o valor / Tipo de codificação ao código 2D
                BarCode2D.StartMode = 0
                BarCode2D.CodeType = Abcnet2d.bCode.bAzcA
                BarCode2D.Caption = Autenticacao.ValCod(24, ValorExCod)
        End Select

        'Agora vamos tratar as cores. A cor é definida pelo sistema RGB
        CorR = Cor.R                'Cor de renderização
        CorG = Cor.G                'Cor de renderização
        CorB = Cor.B                'Cor de renderização
        CorFundoR = CorFundo.R      'CorFundo de renderização
        CorFundoG = CorFundo.G      'CorFundo de renderização
        CorFundoB = CorFundo.B      'CorFundo de renderização

        If TipoCod <= Variaveis.PUltimoCod1D Then
            'Códigos de barra lineares
            BarCode.ForeColor = Color.FromArgb(CorR, CorG, CorB)
            BarCode.BackColor = Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)
            If Legenda = True Then
                'Se foi escolhido legenda, vamos ver o tamanho e vamos renderizar.
                BarCode.ShowText = True
                ' Font throws ArgumentException when the size is not greater than 0, so caption
                ' size and zoom must keep this at 1 or more. For example, size 10 at zoom 4 gives
                ' CInt(0.4) = 0.
                TamanhoLegendaZoom = CInt(TamanhoLegenda * VarGestZoom)
                BarCode.Font = New Font(FonteLegenda, TamanhoLegendaZoom, EstiloLegenda)
                lblCodBarra.Font = New Font(FonteLegenda, TamanhoLegendaZoom, EstiloLegenda)
                lblCodBarra.Text = BarCode.Caption
                VarSn = 0
                'Tratar o posicionamento
                Select Case Alinhamento
                    Case 0
                        BarCode.TextAlign = StringAlignment.Near
                    Case 1
                        BarCode.TextAlign = StringAlignment.Center
                    Case 2
                        BarCode.TextAlign = StringAlignment.Far
                End Select
            End If
            'Sem legenda (sem texto)
            If Legenda = False Then
                BarCode.ShowText = False
                VarSn = 0
            End If

            'Espelhar
            If Variaveis.PEspelhar = True Then
                BarCode.Mirror = True
            Else
                BarCode.Mirror = False
            End If

            'Margem
            BarCode.MarginSize = Margem * VarGestZoom

            'Se tem indicador
            If Variaveis.FlagIndicador = True Then
                BarCode.Indicators = True
            Else
                BarCode.Indicators = False
            End If

            'Se tem orla
            If Variaveis.FlagBorda = True Then
                ' The Codabar branch does not set BothBearers, so it keeps whatever value the last
                ' render of another type left.
                If TipoCod = 15 Then
                    'Caso o codigo de Barra seja codabar
                    BarCode.BearerSize = Variaveis.PExpessuraBorda
                    BarCode.ExtendBearers = True
                Else
                    'Caso o codigo de barras tiver 2 bordas ao mesmo tamanho
                    BarCode.BothBearers = True
                    BarCode.ExtendBearers = True
                    BarCode.BearerSize = Variaveis.PExpessuraBorda
                End If
            Else
                BarCode.BothBearers = False
                BarCode.ExtendBearers = False
                BarCode.BearerSize = 0
            End If

            'Vamos renderizar o código de barras consoante a definição da slider.
            picBarCode.Image = BarCode.Barcode(AbstractGraphcs)
            AbstractGraphcs.Dispose()
            ' VarGest1 and VarGest2 are always 0 here, so the barcode picture is always placed at
            ' its container's origin whatever the zoom.
            picBarCode.Location = New Point(VarGest1 * VarGestZoom, VarGest2 * VarGestZoom)
            ' Both branches above leave VarSn at 0, so the caption never adds height to the
            ' picture box. Under implicit conversion 591 × 0.5 = 295.5 becomes 296.
            picBarCode.Size = New Size(LarguraCodPixByCMint * VarGestZoom, (AlturaPixByCMint + VarSn) * VarGestZoom)
            picBarCode.BackColor = Color.White

            'Dimensões do código de barras (mm)
            Dim Matematica As Double, MatematicaL As Double
            Matematica = Math.Round(0.0847 * BarCode.ImageHeight, 2)
            MatematicaL = Math.Round(0.0847 * BarCode.ImageWidth, 2)
            lblDimensao.Text = "Height: " & AlturaCod.ToString & " mm Width: " & LarguraCod.ToString & " mm"
        Else
            'Códigos de barra 2D
            If Variaveis.PEspelhar = True Then
                BarCode2D.Mirror = True
            Else
                BarCode2D.Mirror = False
            End If
            BarCode2D.ForeColor = Color.FromArgb(CorR, CorG, CorB)
            BarCode2D.BackColor = Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)
            picBarCode.Image = BarCode2D.Barcode(AbstractGraphcs)
            AbstractGraphcs.Dispose()
            picBarCode.Location = New Point(VarGest1 * VarGestZoom, VarGest2 * VarGestZoom)
            picBarCode.Size = New Size(LarguraCod2D, AlturaCod2D)
            picBarCode.BackColor = Color.White

            'Vamos verificar os milímetros quando o zoom é 100%
            If VarGestZoom = 1 Then
                Dim Matematica As Double, MatematicaL As Double
                Matematica = Math.Round(0.0847 * BarCode2D.ImageHeight, 2)
                MatematicaL = Math.Round(0.0847 * BarCode2D.ImageWidth, 2)
                lblDimensao.Text = "Height: " & Matematica.ToString & " mm Width: " & MatematicaL.ToString & " mm"
            End If
        End If
        'fim da renderização do codigos de barras

        'Escrita do XML
        If Variaveis.FlagEscreveXMl = True Then
            Try
                Dim XmlFicheiro As String, XMLEscreve As XmlTextWriter
                'Define o lugar onde guardar o XMl
                XmlFicheiro = Application.StartupPath & "\temp2.xml"
                XMLEscreve = New XmlTextWriter(XmlFicheiro, System.Text.Encoding.UTF8)
                XMLEscreve.IndentChar = ControlChars.Tab
                XMLEscreve.Indentation = 1
                XMLEscreve.Formatting = Formatting.Indented

                'Vamos começar a gerar o XML
                XMLEscreve.WriteStartDocument(True)
                XMLEscreve.WriteStartElement("Etiqueta")
                XMLEscreve.WriteStartElement("Modelo")
                XMLEscreve.WriteElementString("Nome", Modelo)
                ' With implicit conversion, Booleans are written as "True" or "False" and
                ' EstiloLegenda as its numeric FontStyle value, so Bold plus Italic gives "3".
                ' Doubles such as AlturaCod use the current culture, so 12.5 may appear as "12,5".
                ' Whatever reads this file must parse it the same way.
                XMLEscreve.WriteElementString("flg_ImagemBase", flg_ImagemBase)
                XMLEscreve.WriteElementString("CaminhoImagemBase", CaminhoImagemBase)
                XMLEscreve.WriteElementString("TipoDado", "0")
                XMLEscreve.WriteEndElement()
                XMLEscreve.WriteStartElement("CodBarra")
                XMLEscreve.WriteElementString("TipoCod", TipoCod)
                XMLEscreve.WriteElementString("CorR", CorR)
                XMLEscreve.WriteElementString("CorG", CorG)
                XMLEscreve.WriteElementString("CorB", CorB)
                XMLEscreve.WriteElementString("CorFundoR", CorFundoR)
                XMLEscreve.WriteElementString("CorFundoG", CorFundoG)
                XMLEscreve.WriteElementString("CorFundoB", CorFundoB)
                XMLEscreve.WriteElementString("flg_Legenda", Legenda)
                XMLEscreve.WriteElementString("FonteLegenda", FonteLegenda)
                XMLEscreve.WriteElementString("TamanhoLegenda", TamanhoLegenda)
                XMLEscreve.WriteElementString("EstiloLegenda", EstiloLegenda)
                XMLEscreve.WriteElementString("flg_Espelhar", Variaveis.PEspelhar)
                XMLEscreve.WriteElementString("Alinhamento", Alinhamento)
                XMLEscreve.WriteElementString("Margem", Margem)
                ' VarGest4 and VarGest5 are set to 0 above and never changed, so the saved
                ' position is always 0, 0.
                XMLEscreve.WriteElementString("PosLatCod", VarGest4)
                XMLEscreve.WriteElementString("PosSupCod", VarGest5)
                XMLEscreve.WriteElementString("AlturaCod", AlturaCod)
                XMLEscreve.WriteElementString("LarguraCod", LarguraCod)
                XMLEscreve.WriteElementString("ValorExCod", ValorExCod)
                XMLEscreve.WriteElementString("Indicador", Variaveis.FlagIndicador)
                XMLEscreve.WriteElementString("Borda", Variaveis.FlagBorda)
                XMLEscreve.WriteElementString("EspessuraBorda", Variaveis.PExpessuraBorda)
                XMLEscreve.WriteEndElement()
                XMLEscreve.WriteEndElement()
                XMLEscreve.Close()

                ' After a successful write this is set to True again, the same value the
                ' label-mode switch gives it.
                Variaveis.FlagEtiquetaNova = True
            Catch ex As IOException
                Exit Sub
            End Try
        End If

        'Fim do processo. Temos o código de barras codificado de acordo o seu valor
    End Sub
End Class
