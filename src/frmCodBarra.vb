' Edits one barcode's settings (symbology, bar and background colors, legend font and alignment,
' margin, size, mirroring, border and encoded value), which are kept in temp2.xml in the startup
' folder. On load the form sets fixed defaults and fills the combos through TipoCodBarra. That
' selection fires cboSimbologias_SelectedIndexChanged, which applies the symbology's defaults, and
' lerTemporario then overwrites the controls with what the file holds. cmdConfigurar reads the
' same file into a DataSet, writes the control values into its second table, saves it, hands the
' values to the main form and closes. Several flags live in Variaveis, and the check boxes write
' to them as they change, so restoring a box at load also rewrites its flag.
Imports System.Xml

Public Class frmCodBarra



        ''' <summary>
        ''' Set by lerTemporario from the Nome element. cmdConfigurar declares its own local Nome
        ''' and reads it again from the data set, so this field is not what gets saved or passed on.
        ''' </summary>
        Dim Nome As String
        ''' <summary>
        ''' Barcode position read from the file by lerTemporario. No control edits these, so
        ''' cmdConfigurar writes them back and passes them to DimensaoEtiqueta unchanged. They stay
        ''' 0 when the file lacks the elements.
        ''' </summary>
        Private PosLatCod, PosSupCod As Double


        ''' <summary>
        ''' The order of items matters: a symbology's position in cboSimbologias is the TipoCod
        ''' number stored in the file and the Case number in cboSimbologias_SelectedIndexChanged
        ''' (index 5 is EAN 13, index 22 is QR Code). The alignment position is stored as
        ''' Alinhamento. Inserting or reordering items shifts every stored code.
        ''' </summary>
        Private Sub TipoCodBarra()
            'Monta simbologias
            cboSimbologias.Items.Add("Code 39")
            cboSimbologias.Items.Add("Code 39 extended")
            cboSimbologias.Items.Add("Interleaved 2 of 5")
            cboSimbologias.Items.Add("Interleaved 2 of 5 Mod 11")
            cboSimbologias.Items.Add("EAN 8")
            cboSimbologias.Items.Add("EAN 13")
            cboSimbologias.Items.Add("UPC A")
            cboSimbologias.Items.Add("Code 11")
            cboSimbologias.Items.Add("128 A")
            cboSimbologias.Items.Add("128 B")
            cboSimbologias.Items.Add("128 C")
            cboSimbologias.Items.Add("Code128")
            cboSimbologias.Items.Add("Codabar")
            cboSimbologias.Items.Add("Code 93")
            cboSimbologias.Items.Add("Code 93 extended")
            cboSimbologias.Items.Add("EAN 14 / DUN 14")
            cboSimbologias.Items.Add("ANATEL")
            cboSimbologias.Items.Add("EAN 128")
            cboSimbologias.Items.Add("PDF 417")
            cboSimbologias.Items.Add("Micro PDF")
            cboSimbologias.Items.Add("PDF Compact")
            cboSimbologias.Items.Add("Datamatrix")
            cboSimbologias.Items.Add("QR Code")
            cboSimbologias.Items.Add("Micro QR")
            cboSimbologias.Items.Add("Aztec")

            ' Selecting index 5 fires cboSimbologias_SelectedIndexChanged, so the EAN 13 defaults
            ' (sample value, length limit, size limits and legend enabling) are in place before
            ' lerTemporario runs.
            cboSimbologias.SelectedIndex = 5

            cboAlinhamento.Items.Add("Left")
            cboAlinhamento.Items.Add("Middle")
            cboAlinhamento.Items.Add("Right")

            ' Middle stays the alignment unless lerTemporario finds the legend on for a
            ' one-dimensional code.
            cboAlinhamento.SelectedIndex = 1

            chkLegenda.Checked = True

        End Sub

        ''' <summary>
        ''' Restores the form from temp2.xml with a forward-only reader, matching elements by name
        ''' wherever they sit below the root. Some values go straight into controls as they are met.
        ''' Others are held in locals and applied after the loop, either because they need several
        ''' elements together (the RGB colors) or because they depend on the symbology (the legend
        ''' block).
        ''' </summary>
        Private Sub lerTemporario()
            ' Element text is assigned to these numeric locals by implicit conversion, which
            ' follows the current culture and throws on text that is not a number. Only a missing
            ' file is caught below.
            Dim CorR, CorG, CorB, CorFundoR, CorFundoG, CorFundoB, TipoCod, Alinhamento As Integer
            Dim Estilo As FontStyle
            Dim FlgLegenda, FlagEspelha As String
            Dim FonteLegenda As String
            Dim TamanhoLegenda As String
            Dim ValorEx As String
            Dim Margem As Integer
            Dim Temporario As String
            Dim Altura, Largura As Double


            Temporario = Application.StartupPath & "\temp2.xml"

            Dim reader As New XmlTextReader(Temporario)
            ' With no resolver, a DTD or external entity referenced by the file is not fetched.
            reader.XmlResolver = Nothing

            ' These start empty so that, when an element is absent, neither legend branch below
            ' matches and the legend state left by the symbology handler stays as it is.
            FlgLegenda = ""
            FonteLegenda = ""
            TamanhoLegenda = ""

            Try
                ' Skips the declaration and lands on the root, so the Read loop walks the root's
                ' descendants.
                reader.MoveToContent()
                While (reader.Read())

                    If reader.NodeType = XmlNodeType.Element And reader.Name = "Nome" Then
                        ' Each matching block steps once more, onto the element's text node, whose
                        ' Value is the element's content; the loop's next Read then moves past it.
                        reader.Read()
                        Nome = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "TipoCod" Then
                        reader.Read()
                        TipoCod = reader.Value
                        ' Changing the selection fires cboSimbologias_SelectedIndexChanged, which
                        ' resets size, value and legend enabling to that symbology's defaults.
                        ' AlturaCod, LarguraCod and ValorExCod restore the stored values only when
                        ' they come after TipoCod in the file.
                        cboSimbologias.SelectedIndex = TipoCod
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "CorR" Then
                        reader.Read()
                        CorR = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "CorG" Then
                        reader.Read()
                        CorG = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "CorB" Then
                        reader.Read()
                        CorB = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "CorFundoR" Then
                        reader.Read()
                        CorFundoR = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "CorFundoG" Then
                        reader.Read()
                        CorFundoG = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "CorFundoB" Then
                        reader.Read()
                        CorFundoB = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "flg_Legenda" Then
                        reader.Read()
                        FlgLegenda = reader.Value
                        ' Turning the legend off here also resets its font to Arial 8 and the
                        ' alignment to Middle. If the user turns the legend back on, those
                        ' defaults appear, not the stored ones.
                        If (FlgLegenda = "False") Then
                            chkLegenda.Checked = False
                            lblTitFonteLegenda.Enabled = False
                            lblFonteLegenda.Enabled = False
                            lblTitTamLegenda.Enabled = False
                            lblTamFonteLegenda.Enabled = False
                            lblAlinhamento.Enabled = False
                            cboAlinhamento.Enabled = False
                            cmdFonteLegenda.Enabled = False
                            lblFonteLegenda.Text = "Arial"
                            lblTamFonteLegenda.Text = "8"
                            cboAlinhamento.SelectedIndex = 1
                        End If
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "FonteLegenda" Then
                        reader.Read()
                        FonteLegenda = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "TamanhoLegenda" Then
                        reader.Read()
                        TamanhoLegenda = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "EstiloLegenda" Then
                        reader.Read()
                        ' The integer form of a FontStyle flag set: 0 is Regular and 3 is Bold
                        ' plus Italic. If the element is absent, Estilo stays 0.
                        Estilo = CInt(reader.Value)
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "flg_Espelhar" Then
                        reader.Read()
                        FlagEspelha = reader.Value
                        ' Only the exact text True checks the box; any other text, including a
                        ' missing or differently cased value, clears it.
                        If (FlagEspelha = "True") Then
                            chkEspelhar.Checked = True
                        Else
                            chkEspelhar.Checked = False
                        End If
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "Alinhamento" Then
                        reader.Read()
                        ' Held until after the loop and applied only when a one-dimensional code
                        ' has its legend on.
                        Alinhamento = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "Margem" Then
                        reader.Read()
                        Margem = reader.Value
                        ' Setting Value outside numMargem's Minimum and Maximum raises
                        ' ArgumentOutOfRangeException, which this Try does not catch.
                        numMargem.Value = Margem
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "PosLatCod" Then
                        reader.Read()
                        PosLatCod = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "PosSupCod" Then
                        reader.Read()
                        PosSupCod = reader.Value
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "AlturaCod" Then
                        reader.Read()
                        Altura = reader.Value
                        ' The limit in force is the one set by the symbology handler, 500 for
                        ' one-dimensional codes and 255 otherwise, so a stored height above it
                        ' makes this assignment throw.
                        numAltura.Value = Altura
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "LarguraCod" Then
                        reader.Read()
                        Largura = reader.Value
                        numLargura.Value = Largura
                    End If
                    If reader.NodeType = XmlNodeType.Element And reader.Name = "ValorExCod" Then
                        reader.Read()
                        ValorEx = reader.Value
                        ' MaxLength only limits typing, so a stored value longer than the
                        ' symbology's limit is still shown whole.
                        txtValor.Text = ValorEx
                        ' ValorExCod ends the scan. Any element after it in the file is never read
                        ' and keeps its default.
                        Exit While
                    End If

                End While

                ' Colors are built after the loop because each needs all three channels. A missing
                ' channel stays 0, so an absent color becomes black, and a channel outside 0 to
                ' 255 makes FromArgb throw.
                lblCor.BackColor = Color.FromArgb(CorR, CorG, CorB)
                lblCorFundo.BackColor = Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)

                ' Only codes at or below PUltimoCod1D carry a legend. For them, a stored True
                ' re-enables the legend controls and applies the stored font, size text and
                ' alignment. For every other code, the legend check box itself is disabled as
                ' well.
                If TipoCod <= Variaveis.PUltimoCod1D Then
                    If (FlgLegenda = "True") Then
                        chkLegenda.Checked = True
                        lblTitFonteLegenda.Enabled = True
                        lblFonteLegenda.Enabled = True
                        lblTitTamLegenda.Enabled = True
                        lblTamFonteLegenda.Enabled = True
                        lblAlinhamento.Enabled = True
                        cboAlinhamento.Enabled = True
                        cmdFonteLegenda.Enabled = True
                        lblFonteLegenda.Text = FonteLegenda
                        lblTamFonteLegenda.Text = TamanhoLegenda
                        ' The label shows the face and style at a fixed 8 points, while the real
                        ' size is carried by lblTamFonteLegenda's text. cmdConfigurar later reads
                        ' the style back from this label's font, so the label is where the style
                        ' is kept.
                        Dim fontLeg As New Font(FonteLegenda, 8, Estilo)
                        lblFonteLegenda.Font = fontLeg
                        cboAlinhamento.SelectedIndex = Alinhamento
                    End If
                Else
                    chkLegenda.Enabled = False
                    cmdFonteLegenda.Enabled = False
                    lblTitFonteLegenda.Enabled = False
                    lblFonteLegenda.Enabled = False
                    lblTitTamLegenda.Enabled = False
                    lblTamFonteLegenda.Enabled = False
                    lblAlinhamento.Enabled = False
                    cboAlinhamento.Enabled = False
                End If

                reader.Close()

            Catch ex As System.IO.FileNotFoundException
                ' A missing temp2.xml shows a critical message and clears FlagEtiquetaNova. End
                ' then stops the whole application at once, so the rest of the form's load never
                ' runs.
                Dim msg As String = "Unable to open the temporary file. This program will be closed."
                Dim style As MsgBoxStyle
                Dim title As String
                style = MsgBoxStyle.Critical
                title = "Error"
                MsgBox(msg, style, title)
                Variaveis.FlagEtiquetaNova = False
                End
            End Try

        End Sub

        ''' <summary>
        ''' Load order matters: fixed defaults first, then the indicator and border boxes from the
        ''' shared flags, then TipoCodBarra, whose selection applies symbology defaults, and last
        ''' lerTemporario. This way the file's values win over every default, and PTab picks the
        ''' opening page only after everything is filled.
        ''' </summary>
        Private Sub frmCodBarra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

            ' Registers this instance in Variaveis so other code can reach the open form.
            Variaveis.g_frmCodBarra = Me

            'Tamanho do Formulario
            Me.Width = 426
            Me.Height = 465

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Placeholder EAN 13 sample; both the symbology handler and lerTemporario overwrite
            ' it.
            txtValor.Text = "789123456789"


            lblCor.BackColor = Color.Black
            lblCorFundo.BackColor = Color.White

            ' Ceiling rounds the limits up, so a page height of 99.2 allows 100. These maximums
            ' last only until TipoCodBarra selects a symbology, whose handler sets them to 500 or
            ' 255.
            numAltura.Maximum = System.Math.Ceiling(PAltura)
            numLargura.Maximum = System.Math.Ceiling(PLargura)

            numAltura.Text = "8"
            numLargura.Text = "13"

            numMargem.Text = "0"

            ' Legend defaults of Arial at 12 points; lerTemporario replaces them when the file
            ' enables the legend for a one-dimensional code.
            lblFonteLegenda.Font = New Font("Arial", 12, FontStyle.Regular)
            lblFonteLegenda.Text = "Arial"
            lblTamFonteLegenda.Text = "12"

            ' Setting Checked fires chkIndicador_CheckedChanged when the state changes, and that
            ' handler writes the same value back to FlagIndicador.
            If (FlagIndicador = True) Then
                chkIndicador.Checked = True
            Else
                chkIndicador.Checked = False
            End If

            ' The stored border is restored only when the main form's symbology list is at index
            ' 15. Otherwise the box is cleared, and clearing a box that was checked fires
            ' chkIncluirBorda_CheckedChanged, which also sets Variaveis.FlagBorda to False.
            If g_frmPrincipal.cboSimbologias.SelectedIndex = 15 Then
                If (FlagBorda = True) Then
                    chkIncluirBorda.Checked = True
                    ' A stored thickness outside numEspessura's limits throws here.
                    numEspessura.Value = PExpessuraBorda
                    numEspessura.Enabled = True
                Else
                    chkIncluirBorda.Checked = False
                    numEspessura.Value = 1
                    numEspessura.Enabled = False
                End If
            Else
                chkIncluirBorda.Checked = False
                numEspessura.Value = 1
                numEspessura.Enabled = False
            End If

            ' The combos must be filled before lerTemporario, because it selects list entries by
            ' the stored indexes.
            TipoCodBarra()

            lerTemporario()

            ' PTab picks the opening page from 0 to 3; any other value leaves the tab control on
            ' its current page.
            If PTab = 0 Then
                Me.TabControl1.SelectedTab = TabPage1
            ElseIf PTab = 1 Then
                Me.TabControl1.SelectedTab = TabPage2
            ElseIf PTab = 2 Then
                Me.TabControl1.SelectedTab = TabPage3
            ElseIf PTab = 3 Then
                Me.TabControl1.SelectedTab = TabPage4
            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Sub

        ''' <summary>
        ''' A number box that is left with an edited text takes its Value from that text, within its limits,
        ''' as the box parses it on Windows; Mono can drop an edit of one keystroke.
        ''' </summary>
        Private Sub numCaixa_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numAltura.Leave, numLargura.Leave, numMargem.Leave, numEspessura.Leave
            ' sender is typed Object, so Text, Value, DecimalPlaces, Minimum and Maximum are
            ' resolved at run time on whichever number box raised the event.
            Dim valor As Decimal
            ' With DecimalPlaces 0 and Value 20, the formatted value is 20. Typed text 600
            ' differs, parses, and is clamped to Maximum, for example 500. Text equal to the
            ' formatted value, or text that does not parse in the current culture, leaves Value
            ' untouched.
            If sender.Text <> CDec(sender.Value).ToString("F" & sender.DecimalPlaces) AndAlso Decimal.TryParse(sender.Text, valor) Then sender.Value = Math.Max(sender.Minimum, Math.Min(sender.Maximum, valor))
        End Sub

        ''' <summary>
        ''' Closes without writing temp2.xml, so nothing changed in the form is saved.
        ''' </summary>
        Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Me.Close()

        End Sub

        ''' <summary>
        ''' Applies the defaults of the chosen symbology. Unit, limits, size and legend enabling are
        ''' set by whether the index is at or below PUltimoCod1D; then a description, sample value
        ''' and length limit are set per code. It runs on every selection change, including changes
        ''' made by code, so values already in those controls are replaced.
        ''' </summary>
        Private Sub cboSimbologias_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSimbologias.SelectedIndexChanged

            Dim index As Integer
            index = cboSimbologias.SelectedIndex

            ' A MaxLength of 0 removes the fixed limit on what the user may type.
            Dim [DEfault] As Integer
            [DEfault] = 0
            Dim controle As Integer
            controle = 1

            ' In both branches Maximum is set before Value, so the new default fits even when the
            ' previous Maximum (for example, one derived from the page size at load) was smaller.
            If index <= PUltimoCod1D Then
                lblAltura.Text = "Height (mm):"
                lblLargura.Text = "Width (mm):"
                numAltura.Maximum = 500
                numLargura.Maximum = 500
                numAltura.DecimalPlaces = 0
                numLargura.DecimalPlaces = 0
                numAltura.Value = 20
                numLargura.Value = 30
                numAltura.Increment = 1
                numLargura.Increment = 1
                chkLegenda.Enabled = True
                cmdFonteLegenda.Enabled = True
                lblTitFonteLegenda.Enabled = True
                lblFonteLegenda.Enabled = True
                lblTitTamLegenda.Enabled = True
                lblTamFonteLegenda.Enabled = True
                lblAlinhamento.Enabled = True
                cboAlinhamento.Enabled = True

            Else
                ' For these codes every legend control, chkLegenda included, is disabled. The box
                ' keeps its checked state, but the user cannot change it.
                lblAltura.Text = "Y (mils):"
                lblLargura.Text = "X (mils):"
                numAltura.Maximum = 255
                numLargura.Maximum = 255
                numAltura.DecimalPlaces = 0
                numLargura.DecimalPlaces = 0
                numAltura.Value = 3
                numLargura.Value = 30
                numAltura.Increment = 1
                numLargura.Increment = 1
                chkLegenda.Enabled = False
                cmdFonteLegenda.Enabled = False
                lblTitFonteLegenda.Enabled = False
                lblFonteLegenda.Enabled = False
                lblTitTamLegenda.Enabled = False
                lblTamFonteLegenda.Enabled = False
                lblAlinhamento.Enabled = False
                cboAlinhamento.Enabled = False
            End If

            ' Case numbers are positions in the list built by TipoCodBarra. For fixed-length
            ' codes, MaxLength matches the digit count the description asks for: 7 for EAN 8, 12
            ' for EAN 13 and ANATEL, 11 for UPC A and 13 for EAN 14.
            Select Case index
                Case 0  'Code 39
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "LB1234"
                    txtValor.MaxLength = [DEfault]
                Case 1  'Code 39 extension
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "lb1234"
                    txtValor.MaxLength = [DEfault]
                Case 2  'Interleaved 2 of 5
                    lblDescricao.Text = "Numeric barcode. Enter an even number of digits."
                    txtValor.Text = "1234"
                    txtValor.MaxLength = [DEfault]
                Case 3  'Interleaved 2 of 5 mod 11
                    lblDescricao.Text = "Numeric barcode. Enter any number of digits."
                    txtValor.Text = "1234"
                    txtValor.MaxLength = [DEfault]
                Case 4  'EAN 8
                    lblDescricao.Text = "Numeric barcode. Enter the first 7 digits of the code."
                    txtValor.Text = "7891234"
                    txtValor.MaxLength = 7
                Case 5  'EAN 13
                    lblDescricao.Text = "Numeric barcode. Enter the first 12 digits of the code."
                    txtValor.Text = "789123456789"
                    txtValor.MaxLength = 12
                Case 6  'UPC A
                    lblDescricao.Text = "Numeric barcode. Enter the first 11 digits of the code."
                    txtValor.Text = "78945612365"
                    txtValor.MaxLength = 11
                Case 7  'Code 11
                    lblDescricao.Text = "Numeric barcode. Enter any number of digits."
                    txtValor.Text = "789741"
                    txtValor.MaxLength = [DEfault]
                Case 8  'Code 128 A
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "LB1234"
                    txtValor.MaxLength = [DEfault]
                Case 9  'Code 128 B
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "LB1234"
                    txtValor.MaxLength = [DEfault]
                Case 10  'Code 128 C
                    lblDescricao.Text = "Numeric barcode. Enter an even number of digits."
                    txtValor.Text = "1234"
                    txtValor.MaxLength = [DEfault]
                Case 11  'Code 128
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "7771234567500122"
                    txtValor.MaxLength = [DEfault]
                Case 12  'Codabar
                    lblDescricao.Text = "Numeric barcode. Enter any number of digits."
                    txtValor.Text = "1234"
                    txtValor.MaxLength = [DEfault]
                Case 13  'Code 93
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "LB1234"
                    txtValor.MaxLength = [DEfault]
                Case 14  'Code 93 extension
                    lblDescricao.Text = "Alphanumeric barcode. Enter any number of characters."
                    txtValor.Text = "lb1234"
                    txtValor.MaxLength = [DEfault]
                Case 15  'Ean 14
                    lblDescricao.Text = "Numeric barcode. Enter the first 13 digits of the code."
                    txtValor.Text = "1789123456789"
                    txtValor.MaxLength = 13
                Case 16  'Anatel
                    lblDescricao.Text = "Numeric barcode. Enter the first 12 digits of the code."
                    txtValor.Text = "789123456789"
                    txtValor.MaxLength = 12
                Case 17  'Ean 128
                    lblDescricao.Text = "Logistics barcode."
                    txtValor.Text = "(01)07891234567895"
                    txtValor.MaxLength = [DEfault]
                Case 18  'PDF417
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "TelraRex A Primeira em Codigo de Barras"
                    txtValor.MaxLength = [DEfault]
                Case 19  'Micro PDF
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "1234"
                    txtValor.MaxLength = [DEfault]
                Case 20  'PDF Compact
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "TelraRex The First Name in Barcode"
                    txtValor.MaxLength = [DEfault]
                Case 21  'Datamatrix
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "TelraRex The First Name in Barcode"
                    txtValor.MaxLength = [DEfault]
                Case 22  'QR CODE
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "TelraRex The First Name in Barcode"
                    txtValor.MaxLength = [DEfault]
                Case 23 'Micro QR
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "TelraRex"
                    txtValor.MaxLength = [DEfault]
                Case 24 'Aztec
                    lblDescricao.Text = "2D barcode alphanumeric."
                    txtValor.Text = "TelraRex The First Name in Barcode"
                    txtValor.MaxLength = [DEfault]
            End Select


        End Sub

        Private Sub cmdCor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCor.Click

            ' The dialog opens without the current color preset, and Cancel leaves lblCor
            ' unchanged. The label's BackColor is where the bar color is kept until cmdConfigurar
            ' splits it into R, G and B.
            Dim Cor As New System.Windows.Forms.ColorDialog
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If Cor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.lblCor.BackColor = Cor.Color()
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Sub

        Private Sub cmdCorFundo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorFundo.Click


            ' Same pattern for the background. lblCorFundo's BackColor holds the value that
            ' cmdConfigurar saves as CorFundoR, CorFundoG and CorFundoB.
            Dim CorFundo As New System.Windows.Forms.ColorDialog

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            If CorFundo.ShowDialog() = Windows.Forms.DialogResult.OK Then


                Me.lblCorFundo.BackColor = CorFundo.Color()


            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Sub

        ''' <summary>
        ''' Only enabling follows the box. Font, size and alignment are kept while the legend is
        ''' off, so turning it back on restores them.
        ''' </summary>
        Private Sub chkLegenda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLegenda.CheckedChanged
            If chkLegenda.Checked = True Then
                lblTitFonteLegenda.Enabled = True
                lblTitTamLegenda.Enabled = True
                lblAlinhamento.Enabled = True
                lblFonteLegenda.Enabled = True
                lblTamFonteLegenda.Enabled = True
                cboAlinhamento.Enabled = True
                cmdFonteLegenda.Enabled = True
            End If

            If chkLegenda.Checked = False Then
                lblTitFonteLegenda.Enabled = False
                lblTitTamLegenda.Enabled = False
                lblAlinhamento.Enabled = False
                lblFonteLegenda.Enabled = False
                lblTamFonteLegenda.Enabled = False
                cboAlinhamento.Enabled = False
                cmdFonteLegenda.Enabled = False
            End If

        End Sub

        ''' <summary>
        ''' Opens the font dialog on the legend label's current font. On OK it stores the choice in
        ''' two places: the face and style in lblFonteLegenda's font at a fixed 12 points, and the
        ''' size as the text of lblTamFonteLegenda.
        ''' </summary>
        Private Sub cmdFonteLegenda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFonteLegenda.Click


            Dim PointFont As New System.Windows.Forms.FontDialog
            Dim Estilo As System.Drawing.FontStyle = FontStyle.Regular

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            With PointFont
                .ShowColor = False
                .AllowScriptChange = False
                .Font = Me.lblFonteLegenda.Font
            End With

            If PointFont.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' The four checks rebuild the style flag by flag; for example, bold plus underline
                ' gives 1 Or 4, which is 5.
                If PointFont.Font.Bold = True Then
                    Estilo = Estilo Or FontStyle.Bold
                End If
                If PointFont.Font.Italic = True Then
                    Estilo = Estilo Or FontStyle.Italic
                End If
                If PointFont.Font.Underline = True Then
                    Estilo = Estilo Or FontStyle.Underline
                End If
                If PointFont.Font.Strikeout = True Then
                    Estilo = Estilo Or FontStyle.Strikeout
                End If

                Dim x As Single
                x = PointFont.Font.Size()
                Dim FontePonto As New Font(PointFont.Font.Name, 12, Estilo)
                Me.lblFonteLegenda.Text = PointFont.Font.Name
                ' The Single size becomes text by implicit conversion in the current culture, so
                ' 10.5 may show as 10.5 or 10,5. This text is what cmdConfigurar saves as
                ' TamanhoLegenda.
                Me.lblTamFonteLegenda.Text = x
                Me.lblFonteLegenda.Font = FontePonto
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Sub

        ''' <summary>
        ''' Keeps Variaveis.FlagIndicador equal to the box. cmdConfigurar saves that flag, not the
        ''' box, as Indicador.
        ''' </summary>
        Private Sub chkIndicador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIndicador.CheckedChanged
            If chkIndicador.Checked = True Then
                Variaveis.FlagIndicador = True
            End If
            If chkIndicador.Checked = False Then
                Variaveis.FlagIndicador = False
            End If
        End Sub

        ''' <summary>
        ''' Saves the form back into temp2.xml and passes its settings to the main form. An empty
        ''' value only shows an error and keeps the form open. Otherwise the file is read into a
        ''' DataSet: the first table's first row holds label data, the second the barcode settings
        ''' edited here, and the third free-text settings. Only the second table is changed before
        ''' WriteXml. Only a missing file is caught; a missing table, row or column raises its own
        ''' exception out of this handler.
        ''' </summary>
        Private Sub cmdConfigurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfigurar.Click
            Dim Contador As Integer
            Dim CorR, CorG, CorB, CorFundoR, CorFundoG, CorFundoB As Integer
            Dim objDataSet As System.Data.DataSet
            Dim Estilo As System.Drawing.FontStyle
            Dim Temporario As String
            Dim Nome As String
            Dim FlgImagemBase As Boolean
            Dim CaminhoImagemBase As String
            Dim PosLat, PosSupImg As Double
            Dim LarguraImagemPixel, AlturaImagemPixel As Integer
            Dim FlgTextoLivre As Boolean
            Dim TextoLivre As String
            Dim FonteTextoLivre As String
            Dim TamanhoFontePonto As Integer
            Dim corTextoLivre As Color
            Dim CorRTextoLivre, CorGTextoLivre, CorBTextoLivre As Integer
            Dim EstiloTextoLivre As System.Drawing.FontStyle
            Dim PosLatTexto, PosSupTexto As Double


            'Teste de branco
            ErrorProvider1.SetError(txtValor, "")
            If txtValor.Text = "" Then
                ErrorProvider1.SetError(txtValor, "Required field.")
            Else
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' The shared thickness takes the box's value, rounded to an integer, even when the
                ' border is off. The file gets 0 in that case.
                PExpessuraBorda = Convert.ToInt32(numEspessura.Value)

                If chkEspelhar.Checked = True Then
                    PEspelhar = True
                Else
                    PEspelhar = False
                End If

                'Cor do código
                CorR = lblCor.BackColor.R
                CorG = lblCor.BackColor.G
                CorB = lblCor.BackColor.B

                'Cor do Fundo
                CorFundoR = lblCorFundo.BackColor.R
                CorFundoG = lblCorFundo.BackColor.G
                CorFundoB = lblCorFundo.BackColor.B

                'Estilo da fonte
                Estilo = lblFonteLegenda.Font.Style

                objDataSet = New System.Data.DataSet()
                Temporario = Application.StartupPath & "\temp2.xml"

                'Inclui o alinhamento
                Variaveis.Alinhamento = cboAlinhamento.SelectedIndex

                'Inclui a margem
                Variaveis.Margem = Convert.ToInt32(numMargem.Value)

                Try
                    'Leitura do arquivo XML 
                    objDataSet.ReadXml(Temporario)

                    ' The fixed 100 is only handed on, unchanged, as Contador to Dimensao or
                    ' DimensaoEtiqueta.
                    Contador = 100

                    Nome = CType(objDataSet.Tables(0).Rows(0).Item("Nome"), String)
                    FlgImagemBase = CType(objDataSet.Tables(0).Rows(0).Item("flg_ImagemBase"), Boolean)
                    CaminhoImagemBase = CType(objDataSet.Tables(0).Rows(0).Item("CaminhoImagemBase"), String)

                    ' In mode 1, the label's base image and free-text settings are read as well,
                    ' because DimensaoEtiqueta takes the whole label. In mode 0 they keep their
                    ' defaults and are not passed anywhere.
                    If Variaveis.FlagTipoTrabalho = 1 Then
                        PosLat = CType(objDataSet.Tables(0).Rows(0).Item("PosLatImagem"), Double)
                        PosSupImg = CType(objDataSet.Tables(0).Rows(0).Item("PosSupImagem"), Double)
                        AlturaImagemPixel = CType(objDataSet.Tables(0).Rows(0).Item("AlturaImagemPixel"), Integer)
                        LarguraImagemPixel = CType(objDataSet.Tables(0).Rows(0).Item("LarguraImagemPixel"), Integer)
                        FlgTextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("flg_TextoLivre"), Boolean)
                        TextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("TextoLivreEx"), String)
                        CorRTextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("CorTextoLivreR"), Integer)
                        CorGTextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("CorTextoLivreG"), Integer)
                        CorBTextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("CorTextoLivreB"), Integer)
                        FonteTextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("FonteTextoLivre"), String)
                        TamanhoFontePonto = CType(objDataSet.Tables(2).Rows(0).Item("TamanhoFonteTextoLivre"), Integer)
                        ' The stored integer becomes a FontStyle flag set by implicit conversion,
                        ' as EstiloLegenda does in lerTemporario.
                        EstiloTextoLivre = CType(objDataSet.Tables(2).Rows(0).Item("EstiloTextoLivre"), Integer)
                        PosLatTexto = CType(objDataSet.Tables(2).Rows(0).Item("PosLatTextoLivre"), Double)
                        PosSupTexto = CType(objDataSet.Tables(2).Rows(0).Item("possuptextolivre"), Double)
                        corTextoLivre = Color.FromArgb(CorRTextoLivre, CorGTextoLivre, CorBTextoLivre)
                    End If

                    ' Each field gets the control's current state. SelectedIndex becomes the
                    ' TipoCod that lerTemporario later uses to pick the list entry, and Indicador
                    ' and Borda come from the shared flags kept by the check box handlers.
                    objDataSet.Tables(1).Rows(0).Item("TipoCod") = cboSimbologias.SelectedIndex
                    objDataSet.Tables(1).Rows(0).Item("CorR") = CorR
                    objDataSet.Tables(1).Rows(0).Item("CorG") = CorG
                    objDataSet.Tables(1).Rows(0).Item("CorB") = CorB
                    objDataSet.Tables(1).Rows(0).Item("CorFundoR") = CorFundoR
                    objDataSet.Tables(1).Rows(0).Item("CorFundoG") = CorFundoG
                    objDataSet.Tables(1).Rows(0).Item("CorFundoB") = CorFundoB
                    objDataSet.Tables(1).Rows(0).Item("flg_Legenda") = chkLegenda.Checked
                    objDataSet.Tables(1).Rows(0).Item("FonteLegenda") = lblFonteLegenda.Text
                    objDataSet.Tables(1).Rows(0).Item("TamanhoLegenda") = lblTamFonteLegenda.Text
                    objDataSet.Tables(1).Rows(0).Item("EstiloLegenda") = CInt(Estilo)
                    objDataSet.Tables(1).Rows(0).Item("flg_Espelhar") = chkEspelhar.Checked
                    objDataSet.Tables(1).Rows(0).Item("Alinhamento") = cboAlinhamento.SelectedIndex
                    objDataSet.Tables(1).Rows(0).Item("Margem") = numMargem.Value
                    objDataSet.Tables(1).Rows(0).Item("PosLatCod") = PosLatCod
                    objDataSet.Tables(1).Rows(0).Item("PosSupCod") = PosSupCod
                    objDataSet.Tables(1).Rows(0).Item("AlturaCod") = numAltura.Value
                    objDataSet.Tables(1).Rows(0).Item("LarguraCod") = numLargura.Value
                    objDataSet.Tables(1).Rows(0).Item("ValorExCod") = txtValor.Text
                    objDataSet.Tables(1).Rows(0).Item("Indicador") = FlagIndicador
                    objDataSet.Tables(1).Rows(0).Item("Borda") = FlagBorda
                    ' Together the two checks always write EspessuraBorda: the box's value when
                    ' the border is on and 0 when it is off.
                    If chkIncluirBorda.Checked = True Then
                        objDataSet.Tables(1).Rows(0).Item("EspessuraBorda") = numEspessura.Value
                    End If
                    If chkIncluirBorda.Checked = False Then
                        objDataSet.Tables(1).Rows(0).Item("EspessuraBorda") = 0
                    End If

                    ' The file is written before the main form is called, so it already holds the
                    ' new settings when Dimensao, DimensaoEtiqueta or Intermediario run.
                    objDataSet.WriteXml(Temporario)
                    objDataSet = Nothing

                    ' FlagTipoTrabalho picks the call. 0 sends the barcode settings to Dimensao; 1
                    ' sends them to DimensaoEtiqueta together with the label's image and free
                    ' text; any other value calls neither. FlagChamaDimensao being False skips
                    ' both calls, but the file is still saved.
                    If Variaveis.FlagTipoTrabalho = 0 Then
                        If FlagChamaDimensao = True Then
                            g_frmPrincipal.Dimensao(numLargura.Value, numAltura.Value, Contador, cboSimbologias.SelectedIndex, lblCor.BackColor, lblCorFundo.BackColor, chkLegenda.Checked, lblFonteLegenda.Text, lblTamFonteLegenda.Text, Estilo, cboAlinhamento.SelectedIndex, numMargem.Value, numAltura.Text, numLargura.Text, txtValor.Text, Nome)
                        End If
                    ElseIf Variaveis.FlagTipoTrabalho = 1 Then
                        If FlagChamaDimensao = True Then
                            g_frmPrincipal.DimensaoEtiqueta(Nome, Variaveis.PLargura, Variaveis.PAltura, Contador, cboSimbologias.SelectedIndex, lblCor.BackColor, lblCorFundo.BackColor, chkLegenda.Checked, lblFonteLegenda.Text, lblTamFonteLegenda.Text, Estilo, Variaveis.Alinhamento, Variaveis.Margem, PosLatCod, PosSupCod, numAltura.Value, numLargura.Value, txtValor.Text, FlgTextoLivre, TextoLivre, corTextoLivre, FonteTextoLivre, TamanhoFontePonto, EstiloTextoLivre, PosLatTexto, PosSupTexto, FlgImagemBase, CaminhoImagemBase, PosLat, PosSupImg, AlturaImagemPixel, LarguraImagemPixel)
                        End If
                    End If

                    ' Both flags are set before Intermediario is called, so that call sees them.
                    Variaveis.FlagEscreveXMl = True
                    Variaveis.FlagEtiquetaNova = True
                    g_frmPrincipal.Intermediario()
                    ' Close does not end this handler: FlagDefault and the cursor below are still
                    ' set after the form closes.
                    Me.Close()
                Catch ex As System.IO.FileNotFoundException
                    Dim msg As String = "Unable to open the temporary file. This program will be closed."
                    Dim style As MsgBoxStyle
                    Dim title As String
                    style = MsgBoxStyle.Critical
                    title = "Error"
                    MsgBox(msg, style, title)
                    ' As at load, a missing file ends the whole application with End after the
                    ' message.
                    Variaveis.FlagEtiquetaNova = False
                    objDataSet = Nothing
                    End
                End Try

                Variaveis.FlagDefault = True
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If

        End Sub

        Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
            PInboardWeb = 1009
            Dim FrmHelp As New frmNoticias()
            FrmHelp.StartPosition = FormStartPosition.CenterParent
            FrmHelp.ShowDialog(Me)

        End Sub

        ''' <summary>
        ''' Keeps Variaveis.FlagBorda equal to the box and enables the thickness only while the
        ''' border is on. The flag is saved as Borda, while the thickness saved depends on the box
        ''' itself.
        ''' </summary>
        Private Sub chkIncluirBorda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncluirBorda.CheckedChanged
            If chkIncluirBorda.Checked = True Then
                Variaveis.FlagBorda = True
                numEspessura.Enabled = True
            End If
            If chkIncluirBorda.Checked = False Then
                Variaveis.FlagBorda = False
                numEspessura.Enabled = False
            End If

        End Sub
    End Class
