' Drives the label-layout side of the main form. It reads label formats and manufacturers from an
' OLE DB database into the combos, and copies the chosen label's size, sheet, count and
' orientation into the form and into Variaveis. It also passes the current colours, fonts,
' positions and image settings on to Dimensao or DimensaoEtiqueta. resetEtiqueta and
' resetEtiqueta2 fill both combos first and then call DetalhesParciais or DetalhesParciais2, which
' rely on those items being present; DetalhesParciais may in turn call IntDimensao.
' Variaveis.FlagTipoTrabalho selects the mode throughout: 0 for plain barcodes and 1 for labels.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects the barcode, free-text and base-image settings from the form and hands them to the
    ''' renderer for the current work type. In label mode it also enables or disables the image size
    ''' and position controls to match chkImagemBase.
    ''' </summary>
    Private Sub IntDimensao()

        Dim Altura As Integer
        Dim NomeImagem As String
        'pega os atributos da barra
        Dim CorFundo, CorBarras As Drawing.Color
        Dim StyleNomeFonte As FontStyle = FontEditFonte.Font.Style
        CorBarras = ColorEditBarras.Color
        CorFundo = ColorEditFundo.Color

        'pega os atributos do texto livre
        Dim StyleNomeFonteTexto As FontStyle = FontEditTexto.Font.Style
        Dim CorFonteTexto As Drawing.Color = ColorEditTexto.Color

        Dim Largura As Integer
        Dim PosLate As Double
        Dim PosSup As Double

        'TRATAMENTOS PARA A BARRA-----------------------------------------------------------------------------
        'pega o valor do índice selecionado da simbologia
        Dim Index As Integer = cboSimbologias.SelectedIndex()
        ' The selected index and the string buc returns for it are both passed on; Index is -1
        ' when no symbology is selected.
        Dim strSimb As String = buc(Index) 'retorna String com Simbologia

        ' The image block runs only in label mode, the only mode whose call below uses NomeImagem
        ' and the image values, so they are always assigned before DimensaoEtiqueta receives them.
        If Variaveis.FlagTipoTrabalho = 1 Then
            'Trata imagem
            If chkImagemBase.Checked = True Then
                ' os botões do form Principal devem estar ok
                NomeImagem = txtCaminho.Text
                lblAlturaImagem.Enabled = True
                lblLarguraImagem.Enabled = True
                lblPosLatImagem.Enabled = True
                lblPosSupImagem.Enabled = True
                numAlturaImagem.Enabled = True
                numLarguraImagem.Enabled = True
                numPosLatImagem.Enabled = True
                numPosSupImagem.Enabled = True
                If chkProporcao.Checked = True Then
                    picComCadeado.Visible = True
                End If
                If chkProporcao.Checked = False Then
                    picSemCadeado.Visible = False
                End If
                chkProporcao.Enabled = True
                ' Image position and size come from the numeric controls only while a base image
                ' is used.
                PosLate = numPosLatImagem.Value
                PosSup = numPosSupImagem.Value
                Altura = numAlturaImagem.Value
                Largura = numLarguraImagem.Value
            End If
            If chkImagemBase.Checked = False Then
                'dados para logo
                NomeImagem = "no image"
                'caso nao use logo (sem imagem)
                'Labels, numerics e opções devem ser desabilitados

                lblAlturaImagem.Enabled = False
                lblLarguraImagem.Enabled = False
                lblPosLatImagem.Enabled = False
                lblPosSupImagem.Enabled = False
                numAlturaImagem.Enabled = False
                numLarguraImagem.Enabled = False
                numPosLatImagem.Enabled = False
                numPosSupImagem.Enabled = False
                If chkProporcao.Checked = True Then
                    picComCadeado.Visible = True
                End If
                If chkProporcao.Checked = False Then
                    picSemCadeado.Visible = False
                End If
                chkProporcao.Enabled = False
                'não carrega dados para logo
                PosLate = 0
                PosSup = 0
                Altura = 0
                Largura = 0
            End If
        End If

        ' The drawing routines are called only while Variaveis.FlagChamaDimensao is True, so the
        ' controls can be changed with the flag cleared without triggering the call; any other
        ' FlagTipoTrabalho value does nothing here.
        Select Case Variaveis.FlagTipoTrabalho
            Case Is = 0 'tipo de trabalho Barcode (4)
                ' Barcode mode sends an empty Nome and passes numAltura and numLargura twice, once
                ' as the size and again in the later height and width slots.
                Nome = ""
                If Variaveis.FlagChamaDimensao = True Then
                    Dimensao(numLargura.Value, numAltura.Value, lblZoom.Text, Index, _
                     CorBarras, CorFundo, chkLegenda.Checked, FontEditFonte.Text, _
                     numTamanhoFonte.Value, StyleNomeFonte, Variaveis.Alinhamento, Variaveis.Margem, _
                     numAltura.Value, numLargura.Value, strSimb, Nome)
                End If
            Case Is = 1
                ' Label mode uses the code stored by DetalhesParciais as Nome and the label's own
                ' size from Variaveis.PLargura and PAltura, with the barcode size and position,
                ' free text and image values added.
                Nome = Variaveis.PCodigo
                If Variaveis.FlagChamaDimensao = True Then

                    DimensaoEtiqueta(Nome, Variaveis.PLargura, Variaveis.PAltura, lblZoom.Text, Index, _
                    CorBarras, CorFundo, chkLegenda.Checked, FontEditFonte.Text, _
                    numTamanhoFonte.Value, StyleNomeFonte, Variaveis.Alinhamento, Variaveis.Margem, _
                    numPosLatCod.Value, numPosSupCod.Value, numAltura.Value, numLargura.Value, strSimb, chkTextoLivre.Checked, txtTextoLivreEx.Text, _
                    CorFonteTexto, FontEditTexto.Text, numTamanhoFonteTexto.Value, StyleNomeFonteTexto, _
                    numPosLatTextoLivre.Value, numPosSupTextoLivre.Value, chkImagemBase.Checked, NomeImagem, PosLate, PosSup, Altura, Largura)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows the error text, prefixed with the application name and version, in frmErroGeral as a
    ''' modal dialog and then ends the application. The text is handed over through
    ''' Variaveis.PTextoErro, so it must be set before the form is created.
    ''' </summary>
    Friend Sub ErroGeral(ByVal Erro As String)

        'Sub criada para tratamento de erro com alerta (View->Mensagem de Erro) (modelo 02 sub ErroGeral)

        Dim Frm As frmErroGeral

        Try

            Variaveis.PTextoErro = "Application: " & Application.ProductName & vbCrLf & _
                                   "Version: " & Application.ProductVersion & vbCrLf & vbCrLf & Erro

            Frm = New frmErroGeral
            Frm.StartPosition = FormStartPosition.CenterParent
            Frm.ShowDialog(Me)

            ' Application.Exit is reached on both paths: here after the dialog closes, and in the
            ' Finally below if building or showing the dialog throws.
            Application.Exit()

        Catch

            Try
                ' Fallback when frmErroGeral itself fails; the Finally makes the exit happen even
                ' if this message box cannot be shown.
                MessageBox.Show("The application will be terminated", "Fatal Error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Application.Exit()
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the files directly inside the temp folder under the startup path, leaving subfolders
    ''' alone. On Error Resume Next lets a missing folder or a locked file be skipped quietly
    ''' instead of raising an error.
    ''' </summary>
    Private Sub DelTemp()
        On Error Resume Next
        'apaga todos os arquivos temporários da pasta temp
        Dim Arq As String
        Dim Arquivos As String() = Directory.GetFiles(Application.StartupPath & "\temp")

        For Each Arq In Arquivos
            File.Delete(Arq)
        Next
    End Sub


    ''' <summary>
    ''' Resets zoom to 100 and reloads both combos from the database at Variaveis.CaminhoDef, then
    ''' fills in the current label's details through DetalhesParciais. The manufacturer list must be
    ''' loaded first because DetalhesParciais selects a manufacturer by searching it, and the label
    ''' selection must be set first because DetalhesParciais reads the selected code.
    ''' </summary>
    Public Sub resetEtiqueta()
        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100
        Dim DadosFabricante, DadosCodigo As String
        Dim CaminhoCompleto As String = Variaveis.CaminhoDef
        Dim objLeitor As OleDbDataReader
        Dim strComando As String

        'zera os itens dos combos
        cboModeloEtiqueta.Items.Clear()
        cboFabricante.Items.Clear()

        'carrega o modo drawing com seta de relógio
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The connection is opened before the Try, so the OleDbException handler below covers only
        ' the queries.
        Dim objConexao As New OleDbConnection(CaminhoCompleto)
        objConexao.Open()
        Try
            'carrega os fabricantes cadastrados
            strComando = "Select Fabricante From tblFabricante"
            Dim objComando As New OleDbCommand(strComando, objConexao)
            objLeitor = objComando.ExecuteReader
            While objLeitor.Read
                DadosFabricante = objLeitor.Item("Fabricante")
                cboFabricante.Items.Add(DadosFabricante)
            End While
            ' Each reader is closed before the next command runs on the same connection, since an
            ' OLE DB connection serves one open reader at a time.
            objLeitor.Close()
            strComando = "Select Codigo From tblEtiqueta"
            objComando = New OleDbCommand(strComando, objConexao)
            objLeitor = objComando.ExecuteReader
            While objLeitor.Read
                DadosCodigo = objLeitor.Item("Codigo")
                cboModeloEtiqueta.Items.Add(DadosCodigo)
            End While
            'verifica se o valor foi setado no Arquivo de Configuração
            If Variaveis.FlagDefault = True Then
                ' With a default from the configuration, the stored index picks the label;
                ' otherwise nothing is selected and DetalhesParciais queries with an empty code.
                cboModeloEtiqueta.SelectedIndex = Variaveis.PIdxEtiqueta
            End If
            objLeitor.Close()
            'carrega os detalhes do Codigo da Etiqueta
            Try
                ' Cast errors from the details are ignored so the combos stay filled.
                DetalhesParciais()
            Catch ex As InvalidCastException
            End Try

        Catch ErroOleDb As OleDbException
            ' On a database error the message is shown and the routine leaves early after closing
            ' the connection.
            Dim msgErroOleDb As String = "Unable to open the settings file."
            MsgBox(msgErroOleDb, vbCritical, "Error")
            objConexao.Close()
            objLeitor = Nothing
            objConexao = Nothing
            Exit Sub
        End Try
        Cursor.Current = System.Windows.Forms.Cursors.Default
        objLeitor.Close()
        objConexao.Close()
        objLeitor = Nothing
        objConexao = Nothing
    End Sub



    ''' <summary>
    ''' Looks up the label chosen in cboModeloEtiqueta. In label mode it copies the label's size
    ''' into Variaveis and the numeric limits, sets default barcode dimensions, and shows the sheet
    ''' name, labels per sheet, orientation and manufacturer. Any runtime error jumps to Erro and
    ''' ends the routine with no message.
    ''' </summary>
    Private Sub DetalhesParciais()
        On Error GoTo Erro
        Dim CaminhoCompleto As String = Variaveis.CaminhoDef
        Dim Codigo As String
        Dim objLeitor As OleDbDataReader
        Dim strComando As String
        Dim objConexao As New OleDbConnection(CaminhoCompleto)
        objConexao.Open()
        Codigo = cboModeloEtiqueta.SelectedItem
        ' The code is kept in Variaveis.PCodigo, where IntDimensao reads it as the label name.
        Variaveis.PCodigo = Codigo
        strComando = "Select Altura, Largura, Folha, Orientacao, Colunas, Fileiras, Fabricante From tblEtiqueta Where Codigo=?"
        Dim objComando As New OleDbCommand(strComando, objConexao)
        ' A null selection is sent as an empty string, which matches no row; in label mode the
        ' Item reads below then fail and control goes to Erro.
        objComando.Parameters.AddWithValue("?", If(Codigo, ""))
        objLeitor = objComando.ExecuteReader
        objLeitor.Read()


        If Variaveis.FlagTipoTrabalho = 1 Then

            '-----------------------------------------------------------------------------
            'DADOS PARA FOTO
            '-----------------------------------------------------------------------------
            'formato
            Variaveis.PAltura = objLeitor.Item("Altura")
            Variaveis.PLargura = objLeitor.Item("Largura")
            'ajuste manual do tamanho e posicao do codigo de barras
            numPosSupCod.Maximum = Variaveis.PAltura
            numPosLatCod.Maximum = Variaveis.PLargura
            numAltura.Maximum = Variaveis.PAltura
            numLargura.Maximum = Variaveis.PLargura

            'Carregar altura e largura
            ' Value, not Text: Mono's NumericUpDown can drop a Text assignment that Windows parses,
            ' within Maximum, on the next read; the label is drawn and saved from Value.
            If cboSimbologias.SelectedIndex() <= Variaveis.PUltimoCod1D Then
                numAltura.Value = Variaveis.PAltura - 3
                numLargura.Value = Variaveis.PLargura
            Else
                numAltura.Value = 3
                numLargura.Value = Math.Min(30, Variaveis.PLargura)
                IntDimensao()
            End If
            lblFormatoEtiqueta.Text = objLeitor.Item("Folha")
            Dim Colunas As Integer, Fileiras As Integer, Total As Integer
            Colunas = objLeitor.Item("Colunas")
            Fileiras = objLeitor.Item("Fileiras")
            ' Labels per sheet is columns times rows, so 3 columns by 10 rows shows 30.
            Total = (Colunas * Fileiras)
            lblTotalEtiqueta.Text = Total
            'orientacao da etiqueta
            Dim Ori As String = objLeitor.Item("Orientacao")
            Dim Fabric As String = objLeitor.Item("Fabricante")
            ' Only "P" and "L" change the pictures; any other value leaves both as they were.
            Select Case Ori
                Case "P"
                    'vertical em retrataco
                    'aparecer a etiquteta em pé
                    picPaisagem.Visible = False
                    picRetrato.Visible = True
                Case "L"
                    picPaisagem.Visible = True
                    picRetrato.Visible = False
                    'horizotal em paisagaem
                    'comando para aparecer a etiquteta deitada
            End Select

            'posiciona o combo na etiqueta corrente
            Dim IndFabric As Integer = cboFabricante.FindString(Fabric)
            cboFabricante.SelectedIndex = IndFabric
            objLeitor.Close()
            objConexao.Close()
            objLeitor = Nothing
            objConexao = Nothing
        End If
        Exit Sub
' Errors from any step end here without a message, leaving whatever controls were already set.
Erro:
    End Sub

    ''' <summary>
    ''' Same reload as resetEtiqueta, but the details come from DetalhesParciais2, which works from
    ''' the code already stored in Variaveis.PCodigo rather than the combo selection. In label mode
    ''' it then reselects that code, replacing any default index set here.
    ''' </summary>
    Public Sub resetEtiqueta2()
        lblZoom.Text = "100"
        ZoomTrackBar.Value = 100
        Dim DadosFabricante, DadosCodigo As String
        Dim CaminhoCompleto As String = Variaveis.CaminhoDef
        Dim objLeitor As OleDbDataReader
        Dim strComando As String

        'zera os itens dos combos
        cboModeloEtiqueta.Items.Clear()
        cboFabricante.Items.Clear()

        'carrega o modo drawing com seta de relógio
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim objConexao As New OleDbConnection(CaminhoCompleto)
        objConexao.Open()
        Try
            'carrega os fabricantes cadastrados
            strComando = "Select Fabricante From tblFabricante"
            Dim objComando As New OleDbCommand(strComando, objConexao)
            objLeitor = objComando.ExecuteReader
            While objLeitor.Read
                DadosFabricante = objLeitor.Item("Fabricante")
                cboFabricante.Items.Add(DadosFabricante)
            End While
            objLeitor.Close()
            strComando = "Select Codigo From tblEtiqueta"
            objComando = New OleDbCommand(strComando, objConexao)
            objLeitor = objComando.ExecuteReader
            While objLeitor.Read
                DadosCodigo = objLeitor.Item("Codigo")
                cboModeloEtiqueta.Items.Add(DadosCodigo)
            End While
            'verifica se o valor foi setado no Arquivo de Configuração
            If Variaveis.FlagDefault = True Then
                cboModeloEtiqueta.SelectedIndex = Variaveis.PIdxEtiqueta
            End If
            objLeitor.Close()
            'carrega os detalhes do Codigo da Etiqueta
            Try
                DetalhesParciais2()
            Catch ex As InvalidCastException
            End Try

        Catch ErroOleDb As OleDbException
            Dim msgErroOleDb As String = "Unable to open the settings file."
            MsgBox(msgErroOleDb, vbCritical, "Error")
            objConexao.Close()
            objLeitor = Nothing
            objConexao = Nothing
            Exit Sub
        End Try
        Cursor.Current = System.Windows.Forms.Cursors.Default
        objLeitor.Close()
        objConexao.Close()
        objLeitor = Nothing
        objConexao = Nothing

    End Sub

    ''' <summary>
    ''' Label-mode details for the code in Variaveis.PCodigo. It works like DetalhesParciais, but it
    ''' always applies the full-size defaults whatever the symbology, never calls IntDimensao, and
    ''' finishes by pointing cboModeloEtiqueta at the stored code. Errors jump to Erro and end it
    ''' silently.
    ''' </summary>
    Private Sub DetalhesParciais2()
    On Error GoTo Erro
        Dim CaminhoCompleto As String = Variaveis.CaminhoDef
        Dim objLeitor As OleDbDataReader
        Dim strComando As String
        Dim objConexao As New OleDbConnection(CaminhoCompleto)
        objConexao.Open()
        strComando = "Select Altura, Largura, Folha, Orientacao, Colunas, Fileiras, Fabricante From tblEtiqueta Where Codigo=?"
        Dim objComando As New OleDbCommand(strComando, objConexao)
        ' A null PCodigo becomes an empty string, which matches no row, so in label mode the reads
        ' below fail into Erro.
        objComando.Parameters.AddWithValue("?", If(Variaveis.PCodigo, ""))
        objLeitor = objComando.ExecuteReader
        objLeitor.Read()

        If Variaveis.FlagTipoTrabalho = 1 Then

            '-----------------------------------------------------------------------------
            'DADOS PARA FOTO
            '-----------------------------------------------------------------------------
            'formato

            Variaveis.PAltura = objLeitor.Item("Altura")
            Variaveis.PLargura = objLeitor.Item("Largura")

            'ajuste manual do tamanho e posicao do codigo de barras
            numPosSupCod.Maximum = Variaveis.PAltura
            numPosLatCod.Maximum = Variaveis.PLargura
            numAltura.Maximum = Variaveis.PAltura
            numLargura.Maximum = Variaveis.PLargura

            'Trazer as dimensões padrão
            numAltura.Value = Variaveis.PAltura - 3
            numLargura.Value = Variaveis.PLargura


            lblFormatoEtiqueta.Text = objLeitor.Item("Folha")
            Dim Colunas As Integer, Fileiras As Integer, Total As Integer
            Colunas = objLeitor.Item("Colunas")
            Fileiras = objLeitor.Item("Fileiras")
            Total = (Colunas * Fileiras)
            lblTotalEtiqueta.Text = Total

            'orientacao da etiqueta
            Dim Ori As String = objLeitor.Item("Orientacao")
            Dim Fabric As String = objLeitor.Item("Fabricante")

            Select Case Ori
                Case "P"
                    'vertical em retrataco
                    'aparecer a etiquteta em pé
                    picPaisagem.Visible = False
                    picRetrato.Visible = True

                Case "L"
                    picPaisagem.Visible = True
                    picRetrato.Visible = False
                    'horizotal em paisagaem
                    'comando para aparecer a etiquteta deitada
            End Select

            'posiciona o combo na etiqueta corrente
            Dim IndFabric As Integer = cboFabricante.FindString(Fabric)
            cboFabricante.SelectedIndex = IndFabric

            ' FindString picks the first item that starts with the code, ignoring case, and gives
            ' -1 when none does, which clears the selection.
            Dim IndCodigo As Integer = cboModeloEtiqueta.FindString(Variaveis.PCodigo)
            cboModeloEtiqueta.SelectedIndex = IndCodigo

            objLeitor.Close()
            objConexao.Close()
            objLeitor = Nothing
            objConexao = Nothing
        End If
        Exit Sub
Erro:
    End Sub

End Class
