Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.ImageFormats
Imports System.Drawing.Printing
Imports Abcnet2dLib.Classes.CodigosTipo2D
Imports Abcnet2dLib.Classes
Imports System.Windows.Forms


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ImageList4 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The 1D and 2D barcode components are separate fields. Symbology settings applied to one do
    ''' not carry over to the other.
    ''' </summary>
    Friend WithEvents BarCode As AbcnetLib.Abcnet
    Friend WithEvents BarCode2D As Abcnet2dLib.Abcnet2d
    ''' <summary>
    ''' This viewer and wkViewer are independent instances. An image loaded into one is not shown in
    ''' the other unless it is loaded there too.
    ''' </summary>
    Friend WithEvents wkImgPreview As Atalasoft.Imaging.WinControls.WorkspaceViewer
    Friend WithEvents wkViewer As Atalasoft.Imaging.WinControls.WorkspaceViewer
    Friend WithEvents lblDimensao As System.Windows.Forms.Label

    ''' <summary>
    ''' The path is tied to the executable's folder, not to the current working directory. This
    ''' keeps it stable however the program is launched. It is fixed once, when the form instance is
    ''' created.
    ''' </summary>
    Dim xmlPath As String = Application.StartupPath & "\temp2.xml"

    ''' <summary>
    ''' The reader is created while the form is being built, but it only looks for the file when it
    ''' is first read. A missing temp2.xml therefore surfaces at the first Read call, not at
    ''' construction.
    ''' </summary>
    Dim xmlReader As New System.Xml.XmlTextReader(xmlPath)

    REM Cor Barra Código Barras
    Dim CorR, CorG, CorB As Integer
    REM Cor Fundo Código Barras
    Dim CorFundoR, CorFundoG, CorFundoB As Integer
    REM Ativar Legendas
    Dim FlgLegenda As String
    REM Propedades fonte legendas
    Dim FonteLegenda As String
    ''' <summary>
    ''' The legend size is kept as text, like FlgLegenda and FonteLegenda. It has to be converted to
    ''' a number before a Font can be built from it.
    ''' </summary>
    Dim TamanhoLegenda As String
    ''' <summary>
    ''' The default value is FontStyle.Regular, so a legend font with no loaded style is drawn plain
    ''' rather than failing.
    ''' </summary>
    Dim EstiloLegenda As Drawing.FontStyle
    REM Posição código de barras
    Dim PosLatCod, PosSupCod, AlturaCod, LarguraCod As Double
    REM Valor no código de barras
    Dim ValorExCod As String
    REM Tipo de código de barras
    Dim TipoCod As Integer
    REM Nome do Arquivo
    Dim Nome As String
    ''' <summary>
    ''' The form starts with no base image. This flag and CaminhoImagemBase are meant to change
    ''' together, so an empty path alongside a True flag leaves nothing to load.
    ''' </summary>
    Private flg_ImagemBase As Boolean = False
    Private CaminhoImagemBase As String = ""

    Dim Aqui As String

    ''' <summary>
    ''' The DesignerGenerated attribute expects the constructor to call InitializeComponent. Any
    ''' work that touches the controls has to come after that call, because until then every
    ''' WithEvents field above is Nothing.
    ''' </summary>
    Public Sub New()
        ' Field initializers run before this constructor body, so xmlReader already exists here.
        ' Setting XmlResolver to Nothing stops the reader from fetching external DTDs or entities
        ' the file refers to. It must stay ahead of the first Read, because a resolver set
        ' afterwards does not change what was already resolved.
        xmlReader.XmlResolver = Nothing
        InitializeComponent()
    End Sub

End Class
