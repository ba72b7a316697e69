' Loads a saved label model from temp2.xml in the program folder into the label editor's controls
' and form fields, then redraws the label preview through DimensaoEtiqueta. Intermediario chooses
' the loader from FlagTipoTrabalho: value 1 calls lerTemporarioEtiqueta and value 0 calls
' lerTemporario. It sets FlagEscreveXMl and FlagChamaDimensao to False for the duration of the
' load and back to True afterwards. Data flows from XML elements into locals or form fields, then
' into controls, and finally into the DimensaoEtiqueta call. The legend, free-text and base-image
' settings are applied only after the whole file has been read, so element order inside the file
' does not matter for them.
Imports System.Drawing.Text
Imports System.Data.OleDb
Imports System.IO
Imports AbcnetLib
Imports Abcnet2dLib
Imports Atalasoft.Imaging
Imports System.Xml
Imports System.Globalization
Imports Atalasoft.Imaging.Codec
Imports Atalasoft.Imaging.WinControls
Imports Atalasoft.Imaging.ImageProcessing
Imports DevExpress.XtraEditors

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads temp2.xml one node at a time, matching each element by its exact name and taking the
    ''' following text node as the value. Text parsing, form-field assignments and some control
    ''' updates happen during the loop. After the loop it turns the legend, free-text and base-image
    ''' sections on or off and ends with one call to DimensaoEtiqueta. A malformed file shows a
    ''' message and returns before that call. A missing file ends the program.
    ''' </summary>
    Public Sub lerTemporarioEtiqueta()

        ' The path is fixed: the file is always temp2.xml next to the executable.
        Dim Caminho As String = Application.StartupPath & "\temp2.xml"
        Dim reader As XmlTextReader = New XmlTextReader(Caminho)
        ' With no resolver, the reader does not fetch external resources such as DTDs referenced
        ' by the file.
        reader.XmlResolver = Nothing

        'Recupera os valores da localidade
        Dim Cultura As CultureInfo = CultureInfo.CurrentCulture
        ' Positions and sizes are stored with either "." or "," as the decimal mark. They are
        ' rewritten to this culture's separator because CType(String, Double) parses with the
        ' current culture.
        Dim separadorDecimal As String = Cultura.NumberFormat.NumberDecimalSeparator
        Dim Texto As String

        ' Starts as Nothing and keeps the last mark found across elements. A later value with no
        ' mark holds none of that character, so the carried-over value changes nothing.
        Dim caracterDecimal As String = Nothing
        Dim i As Integer

        Dim AlturaCod As Double

        Dim LarguraCod As Double

        Dim CorR As Integer
        Dim CorG As Integer
        Dim CorB As Integer

        Dim CorFundoR As Integer
        Dim CorFundoG As Integer
        Dim CorFundoB As Integer

        Dim FlgLegenda As String
        Dim FonteLegenda As String
        Dim TamanhoLegenda As String
        Dim EstiloLegenda As FontStyle
        Dim Alinhamento As Integer
        Dim Margem As Integer

        Dim PosLatCod As Double
        Dim PosSupCod As Double

        Dim cod As Integer

        'Texto Livre:
        Dim FlgTextoLivre As String
        Dim TextoEx As String
        Dim CorTextoR As Integer
        Dim CorTextoG As Integer
        Dim CorTextoB As Integer
        Dim FonteTextoLivre As String
        Dim TamanhoFonteTextoLivre As String
        Dim EstiloTextoLivre As FontStyle
        Dim PosLatTextoLivre As Double
        Dim PosSupTextoLivre As Double

        Dim nomeAnterior As String
        Dim testeNome As Integer

        Dim FlgImagemBase As String

        Dim PosLatImagem As Double
        Dim PosSupImagem As Double

        Dim AlturaImagemPixel As Integer
        Dim LarguraImagemPixel As Integer

        Dim flgVerForm As String

        Dim msg As String
        Dim qtdCaracteres As Integer

        'Ler o arquivo temporário...
        Try

            reader.MoveToContent()

            ' Each element whose name matches calls reader.Read() to step onto its text node. The
            ' remaining Ifs in the same pass then see a text node and do not match. Elements may
            ' come in any order, and a missing element leaves its local at 0 or Nothing.
            Do While reader.Read()
                If reader.NodeType = XmlNodeType.Element And
               reader.Name = "Nome" Then
                    ' Steps from the start tag to its text node, whose Value holds the element's
                    ' content.
                    reader.Read()
                    nomeAnterior = reader.Value

                    'Atribui ao combo...
                    testeNome = cboModeloEtiqueta.FindString(nomeAnterior)
                    ' FindString matches by prefix, so the first item starting with the saved name
                    ' is selected.
                    cboModeloEtiqueta.SelectedIndex = testeNome
                    reader.MoveToNextAttribute()
                End If

                If reader.NodeType = XmlNodeType.Element And
                reader.Name = "flg_ImagemBase" Then
                    reader.Read()
                    FlgImagemBase = reader.Value
                    ' The test is case-sensitive, so only the exact text "False" takes this
                    ' branch. "True" or any other text takes the Else branch.
                    If FlgImagemBase = "False" Then
                        chkImagemBase.Checked = False
                        cmdCaminho.Enabled = False
                        txtCaminho.Text = ""
                        lblAlturaImagem.Enabled = False
                        lblLarguraImagem.Enabled = False
                        lblPosLatImagem.Enabled = False
                        lblPosSupImagem.Enabled = False
                        numAlturaImagem.Enabled = False
                        numLarguraImagem.Enabled = False
                        numPosLatImagem.Enabled = False
                        numPosSupImagem.Enabled = False

                        ' Both branches reset the proportion lock to its closed state with
                        ' chkProporcao checked. Only the Enabled state of chkProporcao differs
                        ' between them.
                        picComCadeado.Visible = True
                        picSemCadeado.Visible = False
                        chkProporcao.Checked = True
                        chkProporcao.Enabled = False


                    Else
                        lblAlturaImagem.Enabled = True
                        lblLarguraImagem.Enabled = True
                        lblPosLatImagem.Enabled = True
                        lblPosSupImagem.Enabled = True
                        numAlturaImagem.Enabled = True
                        numLarguraImagem.Enabled = True
                        numPosLatImagem.Enabled = True
                        numPosSupImagem.Enabled = True

                        picComCadeado.Visible = True
                        picSemCadeado.Visible = False
                        chkProporcao.Checked = True
                        chkProporcao.Enabled = True

                    End If
                End If


                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "CaminhoImagemBase" Then
                    reader.Read()
                    ' CaminhoImagemBase is a form field, so the path outlives this method and is
                    ' passed to DimensaoEtiqueta at the end.
                    CaminhoImagemBase = reader.Value
                    ' "no image" marks a label without a base image. Only a real path checks
                    ' chkImagemBase here; this code never unchecks it.
                    If CaminhoImagemBase <> "no image" Then
                        txtCaminho.Text = CaminhoImagemBase
                        chkImagemBase.Checked = True

                    Else
                        txtCaminho.Text = ""

                    End If
                End If


                If reader.NodeType = XmlNodeType.Element And
                reader.Name = "PosLatImagem" Then
                    reader.Read()

                    ' Finds the first "." or "," in the value. For example, "12.5" gives "." and,
                    ' under a culture using ",", becomes "12,5", which parses to 12.5.
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto
                            Exit For
                        End If
                    Next i

                    ' A count of -1 makes Replace change every occurrence, not just the first.
                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    ' Text that cannot be parsed raises InvalidCastException. That exception is
                    ' not one of the two caught below, so it leaves this method.
                    PosLatImagem = CType(flgVerForm, Double)

                End If

                If reader.NodeType = XmlNodeType.Element And
                  reader.Name = "PosSupImagem" Then
                    reader.Read()
                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto

                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    PosSupImagem = CType(flgVerForm, Double)

                End If

                If reader.NodeType = XmlNodeType.Element And
                    reader.Name = "AlturaImagemPixel" Then
                    reader.Read()
                    ' Pixel sizes are plain integers and need no decimal-mark handling.
                    AlturaImagemPixel = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                 reader.Name = "LarguraImagemPixel" Then
                    reader.Read()
                    LarguraImagemPixel = CInt(reader.Value)

                End If

                ' These two assignments run on every node, not just on a matching element. They
                ' end up holding the last height and width read, or 0 if the elements are absent.
                PAlturaImagemPixel = AlturaImagemPixel
                PLarguraImagemPixel = LarguraImagemPixel


                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "TipoCod" Then
                    reader.Read()
                    ' cod selects the symbology by list position. It is also the value later
                    ' passed to buc and to DimensaoEtiqueta.
                    cod = CInt(reader.Value)
                    cboSimbologias.SelectedIndex = cod

                End If

                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "CorR" Then
                    reader.Read()
                    CorR = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "CorG" Then
                    reader.Read()
                    CorG = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "CorB" Then
                    reader.Read()
                    CorB = CInt(reader.Value)

                End If


                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "CorFundoR" Then
                    reader.Read()
                    CorFundoR = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "CorFundoG" Then
                    reader.Read()
                    CorFundoG = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "CorFundoB" Then
                    reader.Read()
                    CorFundoB = CInt(reader.Value)

                End If

                ' Both colour editors are rebuilt on every node from whatever components have been
                ' read so far. Components not yet read count as 0, so the editors show the final
                ' colours only once all six have been parsed.
                ColorEditBarras.Color = Color.FromArgb(CorR, CorG, CorB)
                ColorEditFundo.Color = Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)

                'Ler a legenda
                If reader.NodeType = XmlNodeType.Element And
                            reader.Name = "flg_Legenda" Then
                    reader.Read()
                    FlgLegenda = reader.Value
                    ' A disabled legend resets its font editor to Arial size 10. An enabled legend
                    ' is applied after the loop from FonteLegenda and TamanhoLegenda.
                    If FlgLegenda = "False" Then
                        chkLegenda.Checked = False
                        lblTitFonteLegenda.Enabled = False
                        FontEditFonte.Enabled = False
                        lblTitTamLegenda.Enabled = False
                        numTamanhoFonte.Enabled = False
                        FontEditFonte.Text = "Arial"
                        numTamanhoFonte.Value = 10


                    End If

                End If

                If reader.NodeType = XmlNodeType.Element And
                            reader.Name = "FonteLegenda" Then
                    reader.Read()
                    ' FonteLegenda and TamanhoLegenda are only held here. They reach the controls
                    ' after the loop, and only if flg_Legenda was "True".
                    FonteLegenda = reader.Value

                End If


                If reader.NodeType = XmlNodeType.Element And
                           reader.Name = "TamanhoLegenda" Then
                    reader.Read()
                    TamanhoLegenda = reader.Value

                End If


                If reader.NodeType = XmlNodeType.Element And
                          reader.Name = "EstiloLegenda" Then
                    reader.Read()
                    ' The integer is cast directly to the FontStyle flags. For example, 3 means
                    ' Bold plus Italic, and 0 means Regular.
                    EstiloLegenda = CInt(reader.Value)


                End If

                'Espelhamento da etiqueta:
                If reader.NodeType = XmlNodeType.Element And
                         reader.Name = "flg_Espelhar" Then
                    reader.Read()
                    ' PEspelhar is a form field; this method stores it and does not read it again.
                    PEspelhar = CBool(reader.Value)
                End If


                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "Alinhamento" Then
                    reader.Read()
                    Alinhamento = CInt(reader.Value)
                End If

                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "Margem" Then
                    reader.Read()
                    Margem = CInt(reader.Value)
                End If


                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "PosLatCod" Then
                    reader.Read()
                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto

                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    PosLatCod = CType(flgVerForm, Double)
                    ' Code position and size go straight into their numeric controls as soon as
                    ' they are read. Image and free-text positions wait until after the loop.
                    numPosLatCod.Value = PosLatCod

                End If

                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "PosSupCod" Then
                    reader.Read()
                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto

                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    PosSupCod = CType(flgVerForm, Double)
                    numPosSupCod.Value = PosSupCod


                End If


                If reader.NodeType = XmlNodeType.Element And
                                      reader.Name = "AlturaCod" Then
                    reader.Read()
                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto
                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    AlturaCod = CType(flgVerForm, Double)
                    ' AlturaCod and LarguraCod are kept as locals as well, because
                    ' DimensaoEtiqueta receives them directly rather than from the controls.
                    numAltura.Value = AlturaCod

                End If


                If reader.NodeType = XmlNodeType.Element And
                                      reader.Name = "LarguraCod" Then
                    reader.Read()
                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto
                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    LarguraCod = CType(flgVerForm, Double)
                    numLargura.Value = LarguraCod

                End If


                If reader.NodeType = XmlNodeType.Element And
                             reader.Name = "Indicador" Then
                    reader.Read()
                    ' FlagIndicador, FlagBorda and PExpessuraBorda are form fields; this method
                    ' only stores them.
                    FlagIndicador = CBool(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "Borda" Then
                    reader.Read()
                    FlagBorda = CBool(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                             reader.Name = "EspessuraBorda" Then
                    reader.Read()
                    PExpessuraBorda = CInt(reader.Value)

                End If

                'Leitura do campo de texto livre.............
                If reader.NodeType = XmlNodeType.Element And
                          reader.Name = "flg_TextoLivre" Then
                    reader.Read()
                    FlgTextoLivre = reader.Value
                    ' A disabled free-text block gets default contents: "Text", black, Arial size
                    ' 10, at position 0, 0. These defaults are what DimensaoEtiqueta receives,
                    ' because the call reads the controls.
                    If FlgTextoLivre = "False" Then
                        chkTextoLivre.Checked = False
                        lblTitTextoEx.Enabled = False
                        txtTextoLivreEx.Enabled = False
                        lblTitCor.Enabled = False
                        ColorEditTexto.Enabled = False
                        lblTitFonte.Enabled = False
                        FontEditTexto.Enabled = False
                        lblTitTamanho.Enabled = False
                        numTamanhoFonteTexto.Enabled = False
                        lblTitLateral.Enabled = False
                        numPosLatTextoLivre.Enabled = False
                        lblTitSuperior.Enabled = False
                        numPosSupTextoLivre.Enabled = False

                        txtTextoLivreEx.Text = "Text"
                        ColorEditTexto.Color = Color.Black
                        FontEditTexto.Text = "Arial"
                        numTamanhoFonteTexto.Value = 10
                        numPosLatTextoLivre.Value = 0
                        numPosSupTextoLivre.Value = 0

                    End If

                End If

                If reader.NodeType = XmlNodeType.Element And
                            reader.Name = "TextoLivreEx" Then
                    reader.Read()
                    ' TextoEx, the text colour, the font and the positions are held in locals.
                    ' They are copied to the controls after the loop, only when flg_TextoLivre is
                    ' "True".
                    TextoEx = reader.Value

                End If

                If reader.NodeType = XmlNodeType.Element And
                             reader.Name = "CorTextoLivreR" Then
                    reader.Read()
                    CorTextoR = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "CorTextoLivreG" Then
                    reader.Read()
                    CorTextoG = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                              reader.Name = "CorTextoLivreB" Then
                    reader.Read()
                    CorTextoB = CInt(reader.Value)

                End If

                If reader.NodeType = XmlNodeType.Element And
                               reader.Name = "FonteTextoLivre" Then
                    reader.Read()
                    FonteTextoLivre = reader.Value

                End If


                If reader.NodeType = XmlNodeType.Element And
                            reader.Name = "TamanhoFonteTextoLivre" Then
                    reader.Read()
                    TamanhoFonteTextoLivre = reader.Value

                End If

                If reader.NodeType = XmlNodeType.Element And
               reader.Name = "EstiloTextoLivre" Then
                    reader.Read()
                    ' Same flags encoding as EstiloLegenda.
                    EstiloTextoLivre = CInt(reader.Value)

                End If


                If reader.NodeType = XmlNodeType.Element And
                          reader.Name = "PosLatTextoLivre" Then
                    reader.Read()
                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto

                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    PosLatTextoLivre = CType(flgVerForm, Double)

                End If


                ' Element names are compared case-sensitively, so only an element written exactly
                ' in lower case is read here.
                If reader.NodeType = XmlNodeType.Element And
                          reader.Name = "possuptextolivre" Then
                    reader.Read()

                    'A partir da macro, o separador decimal é o ponto
                    qtdCaracteres = Len(reader.Value)
                    For i = 1 To qtdCaracteres
                        Texto = Mid(reader.Value, i, 1)
                        If Texto = "." Or Texto = "," Then
                            caracterDecimal = Texto

                            Exit For
                        End If
                    Next i

                    flgVerForm = Replace(reader.Value, caracterDecimal, separadorDecimal, 1, -1)
                    PosSupTextoLivre = CType(flgVerForm, Double)

                End If


            Loop

            ' Reached only when the loop runs to the end of the document.
            reader.Close()

            ' msg is computed from buc(cod) and is passed on to DimensaoEtiqueta. If TipoCod was
            ' missing, cod is 0.
            msg = buc(cod)


        Catch ex As XmlException
            'Prevê a condição de leitura...
            msg = "Unable to open the temporary file."

            ' On malformed XML, any controls already filled keep their values. The method returns
            ' without applying the deferred sections or calling DimensaoEtiqueta.
            MsgBox(msg, MsgBoxStyle.Critical, "Error")
            reader.Close()
            FlagEtiquetaNova = False
            Exit Sub


        Catch ex As System.IO.FileNotFoundException
            msg = "Unable to open the temporary file. " & _
           "This program will be closed."

            MsgBox(msg, MsgBoxStyle.Critical, "Error")
            FlagEtiquetaNova = False

            ' After closing the reader, End stops the whole application immediately, so no caller
            ' code runs after this.
            reader.Close()

            End

        End Try

        ' If flg_Legenda was absent, FlgLegenda is Nothing and neither the enabling here nor the
        ' earlier disabling ran, so the legend controls keep their previous state.
        If FlgLegenda = "True" Then
            chkLegenda.Checked = True
            lblTitFonteLegenda.Enabled = True
            FontEditFonte.Enabled = True
            lblTitTamLegenda.Enabled = True
            numTamanhoFonte.Enabled = True

            FontEditFonte.Text = FonteLegenda
            ' The size text is converted implicitly to the control's numeric value using the
            ' current culture.
            numTamanhoFonte.Value = TamanhoLegenda

            ' The editor's display font always uses size 10 with the saved style. The real size is
            ' held in numTamanhoFonte.
            Dim FonteAx As New Font(FonteLegenda, 10, EstiloLegenda)

            FontEditFonte.Font = FonteAx

        End If

        'Criando a Cor da borda da etiqueta
        Dim corEnvelope As Color = Color.FromArgb(CorR, CorG, CorB)

        'criando a cor de fundo da etiqueta
        Dim corFundoExemplo As Color = Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)

        'Criando a cor do texto Livre
        Dim corTextoLivre As Color = Color.FromArgb(CorTextoR, CorTextoG, CorTextoB)

        If FlgTextoLivre = "True" Then
            chkTextoLivre.Checked = True

            Dim FonteAx As New Font(FonteTextoLivre, 10, EstiloTextoLivre)

            FontEditTexto.Text = FonteTextoLivre
            FontEditTexto.Font = FonteAx

            ' As with the legend size, the string is converted implicitly with the current
            ' culture.
            numTamanhoFonteTexto.Value = TamanhoFonteTextoLivre

            lblTitTextoEx.Enabled = True
            txtTextoLivreEx.Enabled = True
            lblTitCor.Enabled = True
            lblTitFonte.Enabled = True
            lblTitTamanho.Enabled = True
            lblTitLateral.Enabled = True
            numPosLatTextoLivre.Enabled = True
            lblTitSuperior.Enabled = True
            numPosSupTextoLivre.Enabled = True
            ' The colour and positions are copied into the controls here. DimensaoEtiqueta reads
            ' those controls, not the locals.
            ColorEditTexto.Color = corTextoLivre
            txtTextoLivreEx.Text = TextoEx
            numPosLatTextoLivre.Value = PosLatTextoLivre
            numPosSupTextoLivre.Value = PosSupTextoLivre

        End If


        ' The image is opened only for the exact text "True" in flg_ImagemBase. A path alone,
        ' without this flag, does not load a preview.
        If FlgImagemBase = "True" Then
            Try
                wkImgPreview.Visible = True

                'abre uma imagem qualquer
                wkImgPreview.Open(CaminhoImagemBase)

                'Armazena a proporção da imagem original
                '('Sempre estará na proporção da área de figura...
                wkImgPreview.AutoZoom = AutoZoomMode.BestFit
                ' Stores height divided by width as a Double. For example, an 800×600 image gives
                ' 0.75.
                PProporcao = wkImgPreview.Image.Height / wkImgPreview.Image.Width


                'Imprime o caminho da imagem a etiqueta de saída
                txtCaminho.Text = CaminhoImagemBase

                'Evitar imagens maiores que a etiqueta
                numLarguraImagem.Maximum = LarguraImagemPixel

                numAlturaImagem.Maximum = AlturaImagemPixel

                numPosLatImagem.Value = PosLatImagem

                numPosSupImagem.Value = PosSupImagem

                ' Each Maximum was set to the same pixel value just before, so these Value
                ' assignments stay within range.
                numAlturaImagem.Value = AlturaImagemPixel
                numLarguraImagem.Value = LarguraImagemPixel


            Catch ex As System.IO.FileNotFoundException
                ' Only a missing image file is handled here. The image section is then switched
                ' off the same way as for flg_ImagemBase "False", but CaminhoImagemBase keeps the
                ' saved path.
                msg = "Could not find the image file. Verify that this file was removed."
                MsgBox(msg, MsgBoxStyle.Information, "Attention")
                chkImagemBase.Checked = False
                cmdCaminho.Enabled = False
                txtCaminho.Text = ""
                lblAlturaImagem.Enabled = False
                lblLarguraImagem.Enabled = False
                lblPosLatImagem.Enabled = False
                lblPosSupImagem.Enabled = False
                numAlturaImagem.Enabled = False
                numLarguraImagem.Enabled = False
                numPosLatImagem.Enabled = False
                numPosSupImagem.Enabled = False

                picComCadeado.Visible = True
                picSemCadeado.Visible = False
                chkProporcao.Checked = True
                chkProporcao.Enabled = False

            End Try


        End If

        ' Zoom comes from lblZoom's current text, because Intermediario resets it to "100" only
        ' after this method returns. Legend, free-text and base-image state are taken from the
        ' controls as they were left above. Code geometry, image geometry and msg come from the
        ' locals and fields.
        DimensaoEtiqueta(nomeAnterior, PLargura, _
                        PAltura, _
                         CType(lblZoom.Text, Integer), cod, corEnvelope, corFundoExemplo, _
                         chkLegenda.Checked, FontEditFonte.Text, numTamanhoFonte.Value, EstiloLegenda, _
                         Alinhamento, Margem, PosLatCod, PosSupCod, AlturaCod, LarguraCod, msg, _
                         chkTextoLivre.Checked, txtTextoLivreEx.Text, corTextoLivre, _
                         FontEditTexto.Text, numTamanhoFonteTexto.Value, EstiloTextoLivre, _
                         numPosLatTextoLivre.Value, numPosSupTextoLivre.Value, _
                         chkImagemBase.Checked, CaminhoImagemBase, PosLatImagem, PosSupImagem, AlturaImagemPixel, LarguraImagemPixel)

    End Sub

    ''' <summary>
    ''' Fills the editor from a file according to FlagTipoTrabalho, with FlagEscreveXMl and
    ''' FlagChamaDimensao held False throughout the load. If a loader raises an unhandled exception,
    ''' those flags stay False. An early Exit Sub in lerTemporarioEtiqueta still lets them be
    ''' restored.
    ''' </summary>
    Public Sub Intermediario()

        ' FlagDefault is cleared here and not set again in this method.
        FlagEscreveXMl = False

        FlagDefault = False

        FlagChamaDimensao = False

        ' Only values 0 and 1 load anything. Any other value leaves the controls untouched and
        ' only resets the zoom and flags.
        Select Case FlagTipoTrabalho

            Case 0
                'Estou na criação de um modelo novo a partir por default
                'Leitura do arquivo Padrao.xml
                lerTemporario()

            Case 1
                'Estou na alteração de um modelo padrão a partir de um
                'modelo salvo...
                'Leitura do arquivo temp2.xml
                lerTemporarioEtiqueta()

        End Select

        ' The zoom text is set after loading, so the preview drawn during the load used the
        ' previous zoom value.
        lblZoom.Text = "100"

        ' The flags are restored only after both the load and the zoom reset, so controls changed
        ' by either step run while the flags are still False.
        FlagEscreveXMl = True

        FlagChamaDimensao = True

    End Sub


End Class
