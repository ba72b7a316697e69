''' <summary>
''' frmPrincipal's own controls: the symbology, the template, the free text and the base image, as
''' temp2.xml (the label a save copies to a .bf2) holds them after the form's handlers redraw.
''' </summary>
Public Class PrincipalTests

    Private Shared ReadOnly Temp2 As String = Path.Combine(Application.StartupPath, "temp2.xml")

    Private Shared Function Xml(ByVal elemento As String) As String
        Dim doc As New Xml.XmlDocument
        doc.Load(Temp2)
        Return doc.GetElementsByTagName(elemento)(0).InnerText
    End Function

    ''' <summary>
    ''' The main form after its start dialogs.
    ''' </summary>
    Private Shared Function Principal() As frmPrincipal
        Dim p As frmPrincipal = Ui.NovoPrincipal()
        p.Show()
        Return p
    End Function

    ''' <summary>In label mode, as frmSelecao's Label sets it.</summary>
    Private Shared Function Etiqueta() As frmPrincipal
        Dim p As frmPrincipal = Principal()
        p.SelecaoEtiqueta()
        Return p
    End Function

    <Fact>
    Public Sub SymbologyChangeSetsSizesSampleAndDrawing()
        Ui.Run(Sub()
                   Dim p As frmPrincipal = Principal()
                   p.cboSimbologias.SelectedIndex = 22
                   Assert.Equal(255D, p.numAltura.Maximum)
                   Assert.Equal(3D, p.numAltura.Value)
                   ' buc's 2D sample, a sentence, took the place of the EAN 13 digits.
                   Assert.Contains(" ", p.txtValor.Text)
                   Assert.Equal(p.txtValor.Text, Xml("ValorExCod"))
                   Assert.Equal("22", Xml("TipoCod"))
                   Assert.Equal("3", Xml("AlturaCod"))
                   p.cboSimbologias.SelectedIndex = 4
                   Assert.Equal(500D, p.numAltura.Maximum)
                   Assert.Equal(7, p.txtValor.MaxLength)
                   Assert.Equal("4", Xml("TipoCod"))
                   Assert.Equal("20", Xml("AlturaCod"))
                   p.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub TemplateChangeDrawsAndSavesTheNewTemplate()
        Ui.Run(Sub()
                   Dim p As frmPrincipal = Etiqueta()
                   ' Two heights the box shows alike: under Mono it then drops the next text it is given.
                   p.numAltura.Value = 17
                   p.numAltura.Value = 17.4D
                   p.cboFabricante.SelectedItem = "Pimaco"
                   Assert.Equal("Pimaco 6180 Address Label", Xml("Nome"))
                   Assert.Equal("22.4", Xml("AlturaCod"))
                   ' Herma 4347 to 8608: another template, the same barcode size.
                   p.cboFabricante.SelectedItem = "Herma"
                   p.cboModeloEtiqueta.SelectedItem = "Herma 8608 A5 Label"
                   Assert.Equal("Herma 8608 A5 Label", Xml("Nome"))
                   Assert.Equal("26.63", Xml("AlturaCod"))
                   p.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub FreeTextIsSavedErasedAndReopened()
        Ui.Run(Sub()
                   Dim p As frmPrincipal = Etiqueta()
                   p.chkTextoLivre.Checked = True
                   Assert.True(p.numTamanhoFonteTexto.Enabled)
                   p.txtTextoLivreEx.Text = "Lot 7"
                   p.numTamanhoFonteTexto.Value = 14
                   p.ColorEditTexto.Color = Color.Red
                   p.numPosLatTextoLivre.Value = 5
                   p.numPosSupTextoLivre.Value = 7
                   Assert.Equal("True", Xml("flg_TextoLivre"))
                   Assert.Equal("Lot 7", Xml("TextoLivreEx"))
                   Assert.Equal("14", Xml("TamanhoFonteTextoLivre"))
                   Assert.Equal("255", Xml("CorTextoLivreR"))
                   Assert.Equal("5", Xml("PosLatTextoLivre"))
                   Assert.Equal("7", Xml("possuptextolivre"))
                   Dim salvo As String = File.ReadAllText(Temp2)

                   p.cmdBorracha.PerformClick()
                   Assert.Equal("False", Xml("flg_TextoLivre"))
                   Assert.False(p.txtTextoLivreEx.Enabled)

                   File.WriteAllText(Temp2, salvo)
                   p.Intermediario()
                   Assert.True(p.chkTextoLivre.Checked)
                   Assert.Equal("Lot 7", p.txtTextoLivreEx.Text)
                   Assert.Equal(14D, p.numTamanhoFonteTexto.Value)
                   Assert.Equal(7D, p.numPosSupTextoLivre.Value)
                   Assert.Equal(Color.Red.ToArgb(), p.ColorEditTexto.Color.ToArgb())
                   p.Dispose()
               End Sub)
    End Sub

    ''' <summary>Text that replaces a box's text in one edit, as a keystroke over the selected text does; then the box is left for another.</summary>
    Private Shared Sub Digita(ByVal caixa As NumericUpDown, ByVal digito As String, ByVal outra As Control)
        caixa.Focus()
        caixa.Text = digito
        outra.Focus()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub NumberBoxesKeepAOneKeystrokeEditWhenLeft()
        ' Barcode > Measures: first Height and Width passed through with no edit, then a height of
        ' two digits, then one of one digit; each time Ok.
        Dim edita As Boolean = False
        Ui.Responder = Function(f As Form)
                           Dim cod = TryCast(f, frmCodBarra)
                           If cod Is Nothing Then Return False
                           If edita Then
                               Digita(cod.numAltura, "12", cod.numLargura)
                               Digita(cod.numAltura, "7", cod.numLargura)
                           Else
                               cod.numAltura.Focus()
                               cod.numLargura.Focus()
                               cod.txtValor.Focus()
                               Application.DoEvents()
                           End If
                           cod.cmdConfigurar.PerformClick()
                           Return True
                       End Function
        Try
            Ui.Run(Sub()
                       Dim p As frmPrincipal = Etiqueta()
                       ' The template's size, with decimals the boxes do not show, stays when the boxes are only passed through.
                       p.numAltura.Focus()
                       p.numLargura.Focus()
                       p.txtValor.Focus()
                       Application.DoEvents()
                       Assert.Equal("16.05", Xml("AlturaCod"))
                       Assert.Equal("57.15", Xml("LarguraCod"))
                       p.mnuMedidas.PerformClick()
                       Assert.Equal(57.15D, p.numLargura.Value)
                       Assert.Equal("16.05", Xml("AlturaCod"))
                       edita = True
                       Digita(p.numAltura, "8", p.numLargura)
                       Assert.Equal("8", Xml("AlturaCod"))
                       Digita(p.numAltura, "9", p.numLargura)
                       Assert.Equal("9", Xml("AlturaCod"))
                       p.mnuMedidas.PerformClick()
                       Assert.Equal(7D, p.numAltura.Value)
                       p.Dispose()
                   End Sub)
        Finally
            Ui.Responder = Nothing
        End Try
    End Sub

    ''' <summary>The colour the screen shows in the middle of a control.</summary>
    Private Shared Function NaTela(ByVal c As Control) As Color
        c.FindForm().Refresh()
        Application.DoEvents()
        Using b As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(b)
            g.CopyFromScreen(c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2)), Point.Empty, b.Size)
            Return b.GetPixel(0, 0)
        End Using
    End Function

    <Fact>
    Public Sub BaseImageFitsTheLabelAndKeepsItsProportionUnderThePadlock()
        ' A 24-bit picture small enough for the label, then one too large for it.
        Dim pequena As String = Path.Combine(Application.StartupPath, "base.jpg")
        Using b As New Bitmap(40, 20, Imaging.PixelFormat.Format24bppRgb), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.Red)
            b.Save(pequena, Imaging.ImageFormat.Jpeg)
        End Using
        Dim imagem As String = Path.Combine(Application.StartupPath, "base.png")
        Using b As New Bitmap(200, 100)
            b.Save(imagem, Imaging.ImageFormat.Png)
        End Using
        Dim escolhida As String = pequena
        ' The file dialog: the picture's name, then Open.
        Ui.Responder = Function(f As Form)
                           Dim abrir = f.Controls.OfType(Of Button)().FirstOrDefault(Function(c) c.Text = "Open")
                           If abrir Is Nothing Then Return False
                           f.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = escolhida
                           f.BeginInvoke(Sub() abrir.PerformClick())
                           Return True
                       End Function
        Try
            Ui.Run(Sub()
                       Dim p As frmPrincipal = Etiqueta()
                       p.chkImagemBase.Checked = True
                       p.XtraTabControl1.SelectedTabPage = p.XtraTabPage6
                       p.cmdCaminho.PerformClick()
                       ' At its own size, below a lower barcode, the picture shows on the label.
                       Assert.Equal(20D, p.numAlturaImagem.Value)
                       p.numAltura.Value = 5
                       p.numPosSupImagem.Value = 12
                       Dim cor As Color = NaTela(p.picImagemBase)
                       Assert.True(cor.R > 200 AndAlso cor.G < 60 AndAlso cor.B < 60, cor.ToString())

                       escolhida = imagem
                       p.cmdCaminho.PerformClick()
                       Assert.Equal(imagem, p.txtCaminho.Text)
                       Assert.True(p.numAlturaImagem.Value <= CInt(PAltura / 25.4 * 72))
                       Assert.Equal(p.numAlturaImagem.Value * 2, p.numLarguraImagem.Value)

                       p.chkProporcao.Checked = True
                       p.numAlturaImagem.Value = 20
                       Assert.Equal("40", Xml("LarguraImagemPixel"))
                       p.chkProporcao.Checked = False
                       p.numAlturaImagem.Value = 30
                       Assert.Equal("30", Xml("AlturaImagemPixel"))
                       Assert.Equal("40", Xml("LarguraImagemPixel"))
                       Assert.Equal("True", Xml("flg_ImagemBase"))
                       Assert.Equal(imagem, Xml("CaminhoImagemBase"))
                       p.Dispose()
                   End Sub)
        Finally
            Ui.Responder = Nothing
        End Try
    End Sub
End Class
