' Restores the barcode editor's settings from an XML file stored beside the executable. It reads
' the file element by element into the form's fields and controls, then enables the legend
' controls once the whole pass ends. The loop stops at ValorExCod, so only elements before it in
' the file are read. A missing file shows a message and ends the application.
Imports System.IO
Imports System.Xml


Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub lerTemporario()
        Dim strCaminho As String = Application.StartupPath & "\temp2.xml"

        ' The reader is created outside the Try, but the file is opened only by MoveToContent, so
        ' a missing file is caught below.
        Dim XMLTempR As New System.Xml.XmlTextReader(strCaminho)
        ' With no resolver, external DTDs or entities named in the file are not fetched.
        XMLTempR.XmlResolver = Nothing
        Try
            XMLTempR.MoveToContent()

            Do While XMLTempR.Read

                ' The Read inside a matched branch leaves the reader on the element's text node,
                ' so the later tests in the same pass see Text, not Element. At most one element
                ' is handled per pass. An element with no text leaves Value empty, and the
                ' conversion then throws.
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "TipoCod") Then
                    XMLTempR.Read()
                    TipoCod = CInt(XMLTempR.Value)
                    ' TipoCod must be a valid item index of the combo box, or setting
                    ' SelectedIndex throws.
                    cboSimbologias.SelectedIndex = TipoCod
                End If

                ' Cor das barras
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "CorR") Then
                    XMLTempR.Read()
                    CorR = CInt(XMLTempR.Value)
                End If
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "CorG") Then
                    XMLTempR.Read()
                    CorG = CInt(XMLTempR.Value)
                End If
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "CorB") Then
                    XMLTempR.Read()
                    CorB = CInt(XMLTempR.Value)
                End If

                'Cor do fundo
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "CorFundoR") Then
                    XMLTempR.Read()
                    CorFundoR = CInt(XMLTempR.Value)
                End If
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "CorFundoG") Then
                    XMLTempR.Read()
                    CorFundoG = CInt(XMLTempR.Value)
                End If
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "CorFundoB") Then
                    XMLTempR.Read()
                    CorFundoB = CInt(XMLTempR.Value)
                End If


                ' This runs on every pass, so the swatches show whichever components have been
                ' read so far. Color.FromArgb throws if any component is outside 0 to 255.
                Me.ColorEditBarras.Color = Color.FromArgb(CorR, CorG, CorB)
                Me.ColorEditFundo.Color = Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)

                'Verificar se deve ser impressa o valor na parte inferior
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "flg_Legenda") Then
                    XMLTempR.Read()
                    FlgLegenda = XMLTempR.Value
                    ' When the legend is off, the font controls are disabled and reset to Arial
                    ' 10, and alignment is forced to 1. A later Alinhamento element can still
                    ' override that.
                    If FlgLegenda = "False" Then
                        Me.chkLegenda.Checked = False
                        Me.lblTitFonteLegenda.Enabled = False
                        Me.FontEditFonte.Enabled = False
                        Me.lblTitTamLegenda.Enabled = False
                        Me.numTamanhoFonte.Enabled = False
                        Me.FontEditFonte.Text = "Arial"
                        Me.numTamanhoFonte.Value = 10
                        Alinhamento = 1
                    End If

                End If

                'Obter a fonte a ser utilizada na legenda
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "FonteLegenda") Then
                    XMLTempR.Read()
                    FonteLegenda = XMLTempR.Value
                End If

                'Obter o tamanho da fonte da legenda
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "TamanhoLegenda") Then
                    XMLTempR.Read()
                    TamanhoLegenda = XMLTempR.Value
                End If

                'Obter estilo da fonte da legenda
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "EstiloLegenda") Then
                    XMLTempR.Read()
                    ' The integer is the combined FontStyle flags. For example, 3 is Bold plus
                    ' Italic.
                    EstiloLegenda = CType(CInt(XMLTempR.Value), FontStyle)
                End If

                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "flg_Espelhar") Then
                    XMLTempR.Read()
                    PEspelhar = CBool(XMLTempR.Value)
                End If

                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "Alinhamento") Then
                    XMLTempR.Read()
                    Alinhamento = CInt(XMLTempR.Value)
                End If

                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "Margem") Then
                    XMLTempR.Read()
                    Margem = CInt(XMLTempR.Value)
                End If

                'Altura e Largura do Cod
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "AlturaCod") Then
                    XMLTempR.Read()
                    ' CDbl parses with the current culture. The value must also lie within the
                    ' NumericUpDown's Minimum and Maximum, or the assignment throws.
                    AlturaCod = CDbl(XMLTempR.Value)
                    Me.numAltura.Value = CDec(AlturaCod)
                End If
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "LarguraCod") Then
                    XMLTempR.Read()
                    LarguraCod = CDbl(XMLTempR.Value)
                    Me.numLargura.Value = CDec(LarguraCod)
                End If

                'Valor do Codigo que será impresso
                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "ValorExCod") Then
                    XMLTempR.Read()
                    ValorExCod = XMLTempR.Value
                    Me.txtValor.Text = ValorExCod
                    ' Leaving the loop here means Borda and EspessuraBorda are applied only if
                    ' they come before ValorExCod in the file.
                    Exit Do
                End If

                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "Borda") Then
                    XMLTempR.Read()
                    FlagBorda = CBool(XMLTempR.Value)
                End If

                If (XMLTempR.NodeType = System.Xml.XmlNodeType.Element) And (XMLTempR.Name = "EspessuraBorda") Then
                    XMLTempR.Read()
                    PExpessuraBorda = CInt(XMLTempR.Value)
                End If

            Loop

            ' This is done after the loop because the font name and size may appear after
            ' flg_Legenda in the file.
            If FlgLegenda = "True" Then
                Me.chkLegenda.Checked = True
                Me.lblTitFonteLegenda.Enabled = True
                Me.FontEditFonte.Enabled = True
                Me.lblTitTamLegenda.Enabled = True
                Me.numTamanhoFonte.Enabled = True
                Me.FontEditFonte.Text = FonteLegenda
                Me.numTamanhoFonte.Value = CDec(TamanhoLegenda)
                ' The preview font is always size 10 with the saved style. The saved size is shown
                ' only through numTamanhoFonte.
                Dim LegendaFonte As New Font(FonteLegenda, 10, EstiloLegenda)
                Me.FontEditFonte.Font = LegendaFonte
            End If

            XMLTempR.Close()
            Exit Sub

        Catch ex As FileNotFoundException
            Dim Msg As String = "Unable to open the temporary file. This program will be closed."
            MsgBox(Msg, MsgBoxStyle.Critical, "Error")
            ' Only a missing file is handled. Conversion or range errors propagate to the caller.
            ' End terminates the whole application at once, without the usual form closing.
            FlagEtiquetaNova = False
            End
        End Try

    End Sub

End Class
