''' <summary>
''' Holds the program's shared state as module-level fields that any code in the project can read
''' and change: label and print settings, one reference per form, Boolean and Integer flags, and two
''' OLE DB connection strings. Nothing here enforces an order of access, so each field keeps
''' whatever value was last written to it.
''' </summary>
Module Variaveis
    Friend PCodigo As String
    Public PExpessuraBorda As Integer
    Public PTab As Integer
    Public Margem As Integer
    Public Alinhamento As Integer
    Public PIdxEtiqueta As Integer
    Public PTipoImpressao As Integer
    Public MargemImpressora As Double
    Public PEspelhar As Boolean
    Public PNomeArquivo As String
    Public PTextoErro As String
    Public PInboardWeb As Integer
    Public PAlturaImagemPixel As Integer
    Public PLarguraImagemPixel As Integer
    Public PProporcao As Double
    Public PLinhaMultiLinhas As Integer
    Public PColunaMultiLinhas As Integer


    'FORMS
    Public g_frmPrincipal As frmPrincipal
    ''' <summary>
    ''' Each form field holds at most one instance of its form type and stays Nothing until
    ''' something assigns it, so callers must check for Nothing before use.
    ''' </summary>
    Public g_frmCodBarra As frmCodBarra
    Public g_frmListagem As frmListagem
    Public g_frmSobre As frmSobre
    Public g_frmAbertura As frmAbertura
    Public g_frmDetalheEtiqueta As frmDetalheEtiqueta
    Public g_frmImprimir As frmImprimir
    Public g_frmPropriedades As frmPropriedades
    Public g_frmExcel As frmExcel
    Public g_frmLeitura As frmLeitura
    Public g_frmImpQuant As frmImpQuant
    Public g_frmPainelImpressao As frmPainelImpressao
    Public g_frmSeqEAN As frmSeqEan
    Public g_frmSeqOutros As frmSeqOutros
    Public g_frmSeqAnatel As frmSeqAnatel
    Public g_ErroGeral As frmErroGeral
    Public g_Noticias As frmNoticias

    'ABCNet
    Public g_frmImpArquivoNovo As frmImpArquivoNovo
    ''' <summary>
    ''' These form fields follow the same rule: each stays Nothing until assigned.
    ''' </summary>
    Public g_frmImpSeqAnatelNovo As frmImpSeqAnatelNovo
    Public g_frmImpSeqEanNovo As frmImpSeqEanNovo
    Public g_frmImpSeqOutrosNovo As frmImpSeqOutrosNovo
    Public g_frmEtiquetaNovo As frmEtiquetaNovo
    Public g_frmSelecao As frmSelecao
    Public g_frmSeqEan128 As frmSeqEan128
    Public g_frmImpSeqEan128 As frmImpSeqEan128
    Public g_frmMultiLinhas As frmMultilinhas
    Public g_frmImpArqExcel As frmImpArqExcel
    Public g_frmAvisoImpressao As frmAvisoImpressao
    Public g_frmComprar As frmComprar
    Public g_frmAvisoDemonstracao As frmAvisoDemonstracao


    ''' <summary>
    ''' Fields with no initializer start at the language defaults, False for Boolean and 0 for
    ''' Integer.
    ''' </summary>
    Public FlagDefault As Boolean
    Public FlagEscreveXMl As Boolean
    Public FlagIndicador As Boolean
    Public FlagBorda As Boolean
    Public FlagEtiquetaNova As Boolean
    Public FlagChamaDimensao As Boolean
    Public FlagNovaEtiqueta As Boolean
    Public FlagNovoCodigo As Boolean
    Public FlagDescricao As Boolean
    Public FlagPainelSeq As Boolean
    Public FlagPainelList As Boolean
    Public FlagTipoTrabalho As Integer
    Public FlagExecutaTrocaFabricante As Boolean
    Public FlagOrigemPedido As Integer

    ''' <summary>
    ''' These initializers run once, when the module is first accessed, and give the starting values
    ''' before any settings are applied.
    ''' </summary>
    Public PDpi As Integer = 300
    Public PAltura As Double = 500
    Public PLargura As Double = 500
    Public BarSerial As String = ""
    Public BarSerial2 As String = ""
    Public PNomeEtiqueta As String = ""
    Public PMostrarNovaVersao As Boolean = False
    Public PModeloPadrao As String = "Avery(R) 8257 Mailing Label"
    Public PUltimoCod1D As Integer = 17

    Public MostrouFormPedido As Boolean = False
    Public PMostrarAtualizacao As Boolean = False

    Public PAtualizar As Boolean = False

    ''' <summary>
    ''' Both strings open a file in the executable's folder as a Jet 4.0 database. That provider
    ''' exists only for 32-bit processes, so the program must run as 32-bit to connect.
    ''' </summary>
    Friend CaminhoDef As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\def2.dat"
    Friend CaminhoAi As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Application.StartupPath & "\ai2.dat"


End Module
