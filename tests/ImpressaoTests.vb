' Drives the label-printing dialogs on the UI thread and checks the labels they pass to the print
' panel. Each test first writes a label to temp2.xml with Etiqueta, which also switches to label
' mode, and then sets PTipoImpressao before the dialog is built. AbrePaineis installs a
' Ui.Responder that copies each frmPainelImpressao's grid rows as text and closes the panel, so
' the test compares the collected lists after the run. Linhas reads a dialog's own grid the same
' way, header included. EscreveXlsx builds the minimal workbook that the list import reads, and
' LoteTests uses it too.
Imports System.IO.Compression
Imports System.Reflection

''' <summary>
''' Label printing: each print dialog's flexGrid, frmPainelImpressao's labels made from it, and the
''' sheets the panel counts for a template of def2.dat.
''' </summary>
Public Class ImpressaoTests

    ''' <summary>A saved label on the default template, as temp2.xml holds it.</summary>
    Private Shared Sub Etiqueta(ByVal tipoCod As Integer, ByVal textoLivre As Boolean)
        ' Label mode, the value the start dialog's Label choice sets.
        FlagTipoTrabalho = 1
        ' Only TipoCod and flg_TextoLivre vary, and a Boolean concatenates as True or False. The
        ' free text, Text, is what frmImpQuant shows before the user types. The file is
        ' overwritten on each call, so the last call decides the label.
        File.WriteAllText(Path.Combine(Application.StartupPath, "temp2.xml"),
            "<Etiqueta><Modelo><Nome>" & Variaveis.PModeloPadrao & "</Nome><flg_ImagemBase>False</flg_ImagemBase>" &
            "<CaminhoImagemBase></CaminhoImagemBase><PosLatImagem>0</PosLatImagem><PosSupImagem>0</PosSupImagem>" &
            "<AlturaImagemPixel>0</AlturaImagemPixel><LarguraImagemPixel>0</LarguraImagemPixel><TipoDado>0</TipoDado></Modelo>" &
            "<CodBarra><TipoCod>" & tipoCod & "</TipoCod><CorR>0</CorR><CorG>0</CorG><CorB>0</CorB><CorFundoR>255</CorFundoR>" &
            "<CorFundoG>255</CorFundoG><CorFundoB>255</CorFundoB><flg_Legenda>True</flg_Legenda><FonteLegenda>Arial</FonteLegenda>" &
            "<TamanhoLegenda>8</TamanhoLegenda><EstiloLegenda>0</EstiloLegenda><flg_Espelhar>False</flg_Espelhar>" &
            "<Alinhamento>1</Alinhamento><Margem>0</Margem><PosLatCod>2</PosLatCod><PosSupCod>2</PosSupCod>" &
            "<AlturaCod>8</AlturaCod><LarguraCod>40</LarguraCod><ValorExCod>1</ValorExCod><Indicador>False</Indicador>" &
            "<Borda>False</Borda><EspessuraBorda>0</EspessuraBorda><TextoLivre><flg_TextoLivre>" & textoLivre & "</flg_TextoLivre>" &
            "<TextoLivreEx>Text</TextoLivreEx><CorTextoLivreR>0</CorTextoLivreR><CorTextoLivreG>0</CorTextoLivreG>" &
            "<CorTextoLivreB>0</CorTextoLivreB><FonteTextoLivre>Arial</FonteTextoLivre><TamanhoFonteTextoLivre>8</TamanhoFonteTextoLivre>" &
            "<EstiloTextoLivre>0</EstiloTextoLivre><PosLatTextoLivre>2</PosLatTextoLivre><possuptextolivre>12</possuptextolivre>" &
            "</TextoLivre></CodBarra></Etiqueta>")
    End Sub

    ''' <summary>
    ''' Runs acao on the UI thread and returns the labels of each print panel it opens, one line a
    ''' label: "number|value|text" (text only with free text).
    ''' </summary>
    Private Shared Function AbrePaineis(ByVal acao As Action) As List(Of String())
        ' One array per panel, in the order the panels open.
        Dim lista As New List(Of String())
        ' Other forms get False and are left to Ui. Each panel is read and then closed here, so
        ' none stays open after the run.
        Ui.Responder = Function(f As Form)
                           Dim painel = TryCast(f, frmPainelImpressao)
                           If painel Is Nothing Then Return False
                           Dim g = painel.flexDados
                           ' Rows start at 1 to skip the header. Each row's cells are joined with
                           ' bars, and an empty cell leaves nothing between them, as in 3||.
                           lista.Add(Enumerable.Range(1, g.Rows.Count - 1).Select(
                               Function(r) String.Join("|", Enumerable.Range(0, g.Cols.Count).Select(Function(c) CStr(g.GetData(r, c))))).ToArray())
                           painel.Close()
                           Return True
                       End Function
        Try
            Ui.Run(acao)
        Finally
            ' Cleared even when acao throws, so no later test gets this handler.
            Ui.Responder = Nothing
        End Try
        Return lista
    End Function

    Private Shared Function Linhas(ByVal g As C1.Win.C1FlexGrid.C1FlexGrid) As String()
        ' Unlike AbrePaineis, this includes row 0, the header.
        Return Enumerable.Range(0, g.Rows.Count).Select(
            Function(r) String.Join("|", Enumerable.Range(0, g.Cols.Count).Select(Function(c) CStr(g.GetData(r, c))))).ToArray()
    End Function

    <Fact>
    Public Sub QuantityPrintsOneValueOnEveryLabelAndRefusesAnEmptyQuantity()
        ' EAN 13 with free text on, so the grids have a Text column.
        Etiqueta(5, True)
        PTipoImpressao = 3
        Dim paineis = AbrePaineis(Sub()
                                  Dim frm As New frmImpQuant
                                  frm.Show()
                                  Assert.Equal("Text", frm.txtTextoLivre.Text)
                                  frm.txtValor.Text = "789123456001"
                                  frm.txtTextoLivre.Text = "Lot 7"
                                  frm.cmdImprimir.PerformClick()
                                  Assert.Equal("Required field.", frm.ErrorProvider1.GetError(frm.txtQuantidade))
                                  frm.txtQuantidade.Text = "5"
                                  frm.cmdImprimir.PerformClick()
                                  ' The dialog's grid keeps one row carrying the quantity 5, and
                                  ' the panel spreads it into labels 1 to 5.
                                  Assert.Equal({"Labels|Barcode|Text", "5|789123456001|Lot 7"}, Linhas(g_frmImpQuant.flexGrid))
                                  frm.Close()
                              End Sub)
        ' The first Ok, with no quantity, opened no panel.
        Assert.Equal(1, paineis.Count)
        Assert.Equal(Enumerable.Range(1, 5).Select(Function(i) i & "|789123456001|Lot 7"), paineis(0))
    End Sub

    <Fact>
    Public Sub SequencesKeepEachValueValidForTheirSymbology()
        Dim paineis As New List(Of String())
        ' EAN 13: the check digit typed with the first value is dropped, 12 data digits each.
        Etiqueta(5, False)
        PTipoImpressao = 1
        paineis.AddRange(AbrePaineis(Sub()
                                     Dim frm As New frmImpSeqEanNovo
                                     frm.Show()
                                     ' The quantity is given but the initial value is missing, so
                                     ' the error lands on txtValorInicial.
                                     frm.txtQuantidade.Text = "12"
                                     frm.cmdImprimir.PerformClick()
                                     Assert.Equal("Required field.", frm.ErrorProvider1.GetError(frm.txtValorInicial))
                                     frm.txtValorInicial.Text = "7891234560016"
                                     frm.cmdImprimir.PerformClick()
                                     frm.Close()
                                 End Sub))
        ' 7891234560016 loses its last digit, 6, so counting starts at 789123456001 and label 12
        ' is 789123456012.
        Assert.Equal(Enumerable.Range(1, 12).Select(Function(i) i & "|7891234560" & i.ToString("00")), paineis(0))
        ' Anatel: (01), 0, 12 digits and the check digit.
        Etiqueta(16, False)
        PTipoImpressao = 5
        paineis.AddRange(AbrePaineis(Sub()
                                     Dim frm As New frmImpSeqAnatelNovo
                                     frm.Show()
                                     frm.txtValorInicial.Text = "789123456001"
                                     frm.txtQuantidade.Text = "2"
                                     frm.cmdImprimir.PerformClick()
                                     frm.Close()
                                 End Sub))
        ' 789123456001 and 789123456002 become (01)0 followed by the digits, with final digits 8
        ' and 5.
        Assert.Equal({"1|(01)07891234560018", "2|(01)07891234560025"}, paineis(1))
        ' Others: prefix, the number as wide as the initial value, suffix.
        Etiqueta(0, False)
        PTipoImpressao = 4
        paineis.AddRange(AbrePaineis(Sub()
                                     Dim frm As New frmImpSeqOutrosNovo
                                     frm.Show()
                                     frm.txtPrefixo.Text = "A"
                                     frm.txtSufixo.Text = "Z"
                                     frm.txtValorInicial.Text = "098"
                                     frm.txtQuantidade.Text = "3"
                                     frm.numIncremento.Value = 2
                                     frm.cmdImprimir.PerformClick()
                                     frm.Close()
                                 End Sub))
        ' 098 with step 2 gives 098, 100, 102. The leading zero stays because the number is as
        ' wide as the initial value.
        Assert.Equal({"1|A098Z", "2|A100Z", "3|A102Z"}, paineis(2))
        ' EAN 128: each value passes the AI check; a value it refuses opens no panel.
        Etiqueta(17, False)
        PTipoImpressao = 6
        ' Cleared so that the message list holds only this part's refusal.
        Ui.Fechados.Clear()
        paineis.AddRange(AbrePaineis(Sub()
                                     Dim frm As New frmImpSeqEan128
                                     frm.Show()
                                     frm.txtPrefixo.Text = "10AB"
                                     frm.txtValorInicial.Text = "01"
                                     frm.txtQuantidade.Text = "3"
                                     ' 10AB has no parenthesised AI, so this click gives the
                                     ' message and no panel. (10)AB then passes.
                                     frm.cmdImprimir.PerformClick()
                                     frm.txtPrefixo.Text = "(10)AB"
                                     frm.cmdImprimir.PerformClick()
                                     frm.Close()
                                 End Sub))
        Assert.Equal({"Attention: AI Code as not found in your code."}, Ui.Fechados)
        ' Three earlier panels plus one, because the refused click added nothing.
        Assert.Equal(4, paineis.Count)
        ' The values after the prefix run 01, 02, 03.
        Assert.Equal({"1|(10)AB01", "2|(10)AB02", "3|(10)AB03"}, paineis(3))
        ' EAN 14: ValCod keeps all 14 digits; the count still runs over the 13 data digits.
        Etiqueta(15, False)
        PTipoImpressao = 1
        paineis.AddRange(AbrePaineis(Sub()
                                     Dim frm As New frmImpSeqEanNovo
                                     frm.Show()
                                     frm.txtValorInicial.Text = "17891234560015"
                                     frm.txtQuantidade.Text = "2"
                                     frm.cmdImprimir.PerformClick()
                                     frm.Close()
                                 End Sub))
        ' 17891234560015 prints as 1789123456001, without its last digit, and the next label is
        ' 1789123456002.
        Assert.Equal({"1|1789123456001", "2|1789123456002"}, paineis(4))
    End Sub

    <Fact>
    Public Sub ListPrintsTypedRowsWithBlankPositionsAndImportedRowsWithText()
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), "impressao-teste.xlsx")
        ' A header row with Code and Text, then three rows. The import below names those two
        ' columns.
        EscreveXlsx(arquivo, {"Code", "Text"}, {"A1", "first"}, {"B2", "second"}, {"C3", "third"})
        ' Others, with free text on.
        Etiqueta(0, True)
        PTipoImpressao = 2
        Dim paineis = AbrePaineis(Sub()
                                  Dim frm As New frmImpArquivoNovo
                                  frm.Show()
                                  frm.cmdImprimir.PerformClick()
                                  ' Printing an empty list puts the error on the grid itself.
                                  Assert.Equal("Required field.", frm.ErrorProvider1.GetError(frm.flexGrid))
                                  ' The mark, beside the grid, is inside the window.
                                  Assert.True(frm.flexGrid.Right + frm.ErrorProvider1.Icon.Width <= frm.ClientSize.Width)
                                  ' Typed: two of A, an empty row, one of B.
                                  frm.flexGrid.SetData(1, 0, "2")
                                  frm.flexGrid.SetData(1, 1, "A")
                                  ' Each Include adds a row, giving rows 2 and 3. Row 2 stays
                                  ' empty, and row 3 gets a value but no quantity.
                                  frm.cmdIncluir.PerformClick()
                                  frm.cmdIncluir.PerformClick()
                                  frm.flexGrid.SetData(3, 1, "B")
                                  ' The empty row still takes position 3, and B, with no quantity
                                  ' typed, prints once.
                                  frm.cmdImprimir.PerformClick()
                                  ' Imported, as the Import button does once the file is chosen.
                                  PNomeArquivo = arquivo
                                  ' Shrinking to the header and growing back leaves one empty row,
                                  ' so the import starts from a cleared list.
                                  frm.flexGrid.Rows.Count = 1
                                  frm.flexGrid.Rows.Count = 2
                                  Dim excel As New frmImpArqExcel
                                  excel.Show()
                                  excel.lstboxPlanilhas.SelectedIndex = 0
                                  excel.txtColuna.Text = "Code"
                                  excel.txtColunaTexto.Text = "Text"
                                  excel.cmdImportar.PerformClick()
                                  ' A successful import disposes the Excel dialog.
                                  Assert.True(excel.IsDisposed)
                                  frm.cmdImprimir.PerformClick()
                                  frm.Close()
                              End Sub)
        Assert.Equal({"1|A|", "2|A|", "3||", "4|B|"}, paineis(0))
        ' Imported rows take their text from the Text column.
        Assert.Equal({"1|A1|first", "2|B2|second", "3|C3|third"}, paineis(1))
    End Sub

    <Fact>
    Public Sub PanelCountsSheetsOfTheTemplate()
        ' The default template, Avery(R) 8257 Mailing Label, is 3 columns of 10 rows.
        Const porFolha As Integer = 30
        Etiqueta(0, False)
        PTipoImpressao = 3
        ' Reads a private instance field of the panel by name. If a field is renamed, GetField
        ' returns Nothing and this call throws.
        Dim campo = Function(f As frmPainelImpressao, nome As String) GetType(frmPainelImpressao).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
        Ui.Run(Sub()
                   ' Keeps g_frmPrincipal pointing at a live main window, making a new one if it
                   ' is missing or disposed.
                   If g_frmPrincipal Is Nothing OrElse g_frmPrincipal.IsDisposed Then g_frmPrincipal = Ui.NovoPrincipal()
                   ' Two full sheets and two labels on a third.
                   Dim frm As New frmImpQuant
                   frm.Show()
                   frm.txtValor.Text = "ABC"
                   frm.txtQuantidade.Text = CStr(2 * porFolha + 2)
                   ' The grid is filled by hand with the single row a quantity print leaves, so
                   ' the panel can be opened directly and kept for reading.
                   frm.flexGrid.Rows.Count = 2
                   frm.flexGrid.SetData(1, 0, frm.txtQuantidade.Text)
                   frm.flexGrid.SetData(1, 1, frm.txtValor.Text)
                   Dim painel As New frmPainelImpressao
                   painel.Show()
                   painel.cmdPreview.PerformClick()
                   ' The fields are read after Preview has run.
                   Assert.Equal(porFolha, CInt(campo(painel, "QuantFolha")))
                   Assert.Equal(2 * porFolha + 2, CInt(campo(painel, "Quantidade")))
                   ' 62 labels at 30 a sheet gives 62 = 2*30 + 2, so 3 sheets with 2 labels on the
                   ' last. Folhas is a Single.
                   Assert.Equal(3.0F, CSng(campo(painel, "Folhas")))
                   Assert.Equal(2, CInt(campo(painel, "UltFolha")))
                   painel.Close()
                   frm.Close()
               End Sub)
    End Sub

    ''' <summary>A one-sheet workbook, "Sheet1", of text cells: a header row, then the rows.</summary>
    Friend Shared Sub EscreveXlsx(ByVal arquivo As String, ParamArray linhas()() As String)
        ' Cells are inline strings, so the package needs no shared-strings part. Each row writes
        ' its cells in the order given.
        Dim dados As String = ""
        For n As Integer = 0 To linhas.Length - 1
            dados &= "<row>" & String.Concat(linhas(n).Select(Function(v) "<c t=""inlineStr""><is><t>" & v & "</t></is></c>")) & "</row>"
        Next
        Const ns As String = "http://schemas.openxmlformats.org/"
        ' These are the five parts of a minimal package: content types, the root relationship to
        ' the workbook, the workbook naming Sheet1, its relationship to the sheet, and the sheet
        ' itself.
        Dim partes As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""" & ns & "package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""" & ns & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & ns & "officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""" & ns & "spreadsheetml/2006/main"" xmlns:r=""" & ns & "officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""" & ns & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & ns & "officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""" & ns & "spreadsheetml/2006/main""><sheetData>" & dados & "</sheetData></worksheet>"}}
        ' FileMode.Create replaces any earlier file. Disposing the archive also closes the stream
        ' and writes the zip directory.
        Using zip As New ZipArchive(New FileStream(arquivo, FileMode.Create), ZipArchiveMode.Create)
            For Each parte In partes
                ' In Create mode only one entry may be open at a time, so each writer is closed
                ' before the next entry is made.
                Using w As New StreamWriter(zip.CreateEntry(parte.Key).Open())
                    w.Write(parte.Value)
                End Using
            Next
        End Using
    End Sub
End Class
