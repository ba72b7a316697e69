' Runs the program's EAN 128 check, its Template window and its Excel import, each inside Ui.Run,
' and compares the message texts collected in Ui.Fechados. The template test points
' Variaveis.CaminhoDef at a temporary copy of def2.dat and answers dialogs through Ui.Responder,
' and restores both in Finally so later tests see the shipped file. Consulta reads the copy
' straight through Mono.Data.Sqlite to check what the window wrote. The Excel test builds a
' one-sheet xlsx by hand and sets the FlagTipoTrabalho and PNomeArquivo globals before the import
' window is shown.
Imports System.IO.Compression

''' <summary>
''' The data files through the Jet provider: EAN 128 values checked by ValCod against ai2.dat, label
''' templates saved, updated and deleted in def2.dat by the Template window, and a workbook column
''' that the Excel import does not find.
''' </summary>
Public Class DadosTests

    ''' <summary>ValCod as the program calls it, with the messages it showed.</summary>
    Private Shared Function Ean128(ByVal valor As String, ByRef mensagens As String) As String
        ' The result is passed out through a captured local because a ByRef parameter such as
        ' mensagens cannot be used inside a lambda in VB.
        Dim resultado As String = Nothing
        Ui.Run(Sub()
                   Ui.Fechados.Clear()
                   resultado = New AutenticarCodigo().ValCod(17, valor)
               End Sub)
        ' With no message the join gives "", which the tests compare against; several messages are
        ' separated by " / ".
        mensagens = String.Join(" / ", Ui.Fechados)
        Return resultado
    End Function

    <Fact>
    Public Sub Ean128AcceptsAisAndEndsVariableFieldsWithFnc1()
        Dim mensagens As String = Nothing
        ' 01 has a predefined length and needs no FNC1; 10 is variable and gets one as more follows;
        ' 3102 is looked up as 310; the last field gets none.
        Assert.Equal("(01)07891234567895(10)ABC123Ì(3102)001250(21)77", Ean128("(01)07891234567895(10)ABC123(3102)001250(21)77", mensagens))
        Assert.Equal("", mensagens)
    End Sub

    <Theory>
    <InlineData("(01)123", "AI: 01 must have 14 characters.")>
    <InlineData("(10)ABCDEFGHIJKLMNOPQRSTU", "AI: 10 with length greater than 20 characters.")>
    <InlineData("(17)12AB56", "The AI: 17 must contain only numbers.")>
    <InlineData("(01)07891234567895(02)07891234567895", "You cannot use AI 01 together with AI 02")>
    <InlineData("(89)123", "The AI: 89 was not valid.")>
    <InlineData("(99", "AI Code as not found in your code.")>
    Public Sub Ean128RefusesDataTheAiDoesNotAllow(ByVal valor As String, ByVal mensagem As String)
        Dim mensagens As String = Nothing
        ' A refused value gives "", and since one message has no " / ", equality with a single
        ' "Attention: " text also proves only one message box was shown.
        Assert.Equal("", Ean128(valor, mensagens))
        Assert.Equal("Attention: " & mensagem, mensagens)
    End Sub

    <Fact>
    Public Sub TemplateWindowSavesUpdatesAndDeletesTemplates()
        ' The path is saved so Finally can put it back even when an assertion fails.
        Dim original = Variaveis.CaminhoDef
        Dim copia = Path.Combine(Path.GetTempPath(), "dados-teste.dat")
        ' The copy is overwritten on each run, so a copy left by an earlier run does not change
        ' the counts, and the shipped def2.dat is never written.
        File.Copy(Path.Combine(Application.StartupPath, "def2.dat"), copia, True)
        Variaveis.CaminhoDef = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & copia
        ' altura and colunas are captured by the responder lambda, so changing them before the
        ' second click changes what the detail window is filled with.
        Dim altura As Decimal = 30
        Dim colunas As String = "2"
        ' It returns True once it has clicked OK or Yes, and False for a form that has neither
        ' detail fields nor a Yes button.
        Ui.Responder = Function(f As Form)
                           Dim det = TryCast(f, frmDetalheEtiqueta)
                           If det IsNot Nothing Then
                               det.txtCodigo.Text = "Test 100"
                               det.txtFabricante.Text = "Acme"
                               det.numAltura.Value = altura
                               det.numLargura.Value = 60
                               ' Columns and rows as typed into the boxes.
                               det.numEtColuna.Text = colunas
                               det.numEtLinha.Text = "8"
                               det.cboFolha.SelectedIndex = 1
                               det.cmdOk.PerformClick()
                               Return True
                           End If
                           ' Yes to "Are you sure you want to delete".
                           Dim sim = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                           If sim Is Nothing Then Return False
                           Ui.Fechados.Add(f.Text & ": " & Ui.TextoDe(f))
                           sim.PerformClick()
                           Return True
                       End Function
        Try
            Ui.Run(Sub()
                       Ui.Fechados.Clear()
                       PCodigo = Variaveis.PModeloPadrao
                       Dim frm As New frmEtiquetaNovo
                       frm.Show()
                       ' 13 is the template count of the shipped def2.dat; the same count at the
                       ' end shows the new template is gone and nothing else was removed.
                       Assert.Equal(13, frm.lstEtiqueta.Items.Count)
                       ' New: a template of a new manufacturer, which becomes its default.
                       frm.cmdNovo.PerformClick()
                       Assert.Contains("Test 100", frm.lstEtiqueta.Items.Cast(Of String)())
                       ' Acme, the sheet at index 1 (A4), height 30, default 1 as the first
                       ' template of a new manufacturer, Sistema 0, 2 columns and 8 rows.
                       Assert.Equal("Acme|A4|30|1|0|2|8", Linha(copia, "Test 100"))
                       ' New with the same code updates it.
                       altura = 25.4D
                       colunas = "3"
                       frm.cmdNovo.PerformClick()
                       ' The same code gives 25.4 and 3 in the existing row; Linha returns only
                       ' the first match, so the count check further down is what shows no second
                       ' row was added.
                       Assert.Equal("Acme|A4|25.4|1|0|3|8", Linha(copia, "Test 100"))
                       ' Delete: the one in use and a shipped one refuse, the new one goes with its manufacturer.
                       Dim clique = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       ' PCodigo was set to the default template above, so it is the one in use;
                       ' the Avery template is a shipped one; Test 100 is the only one that can
                       ' go.
                       For Each codigo In {PCodigo, "Avery(R) 5160 Address Label", "Test 100"}
                           ' A click on the list item shows its details, then Delete.
                           frm.lstEtiqueta.SelectedItem = codigo
                           clique.Invoke(frm.lstEtiqueta, {EventArgs.Empty})
                           frm.cmdExcluir.PerformClick()
                       Next
                       Assert.Equal(13, frm.lstEtiqueta.Items.Count)
                       Assert.Null(Linha(copia, "Test 100"))
                       ' No tblFabricante row is left for Acme once its only template is deleted.
                       Assert.Equal(0, Consulta(copia, "Select Fabricante From tblFabricante Where Fabricante='Acme'").Count)
                       frm.Close()
                   End Sub)
            Assert.Equal({"Atenção: You can not delete a label template in use.",
                          "Information: This is a label template system and can not be deleted.",
                          "Attention: Are you sure you want to delete this label template?" & Chr(13) & "If you delete this label template, you can not open or print a label based on this template."},
                         Ui.Fechados.ToArray())
        Finally
            ' Both globals are restored here rather than at the end of the Try so a failing
            ' assertion cannot leave the copy in use.
            Ui.Responder = Nothing
            Variaveis.CaminhoDef = original
        End Try
    End Sub

    <Fact>
    Public Sub ExcelImportSaysAColumnIsNotThere()
        ' A fixed name; FileMode.Create below truncates any earlier file.
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), "dados-teste.xlsx")
        ' Parts of the smallest package the reader is given: one sheet named Codes whose first row
        ' holds the header Code and second row one number.
        Dim xml = "<?xml version=""1.0""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/></Types>"
        Dim rel = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        ' The ZipArchive owns the FileStream and disposes it; the archive is only complete on disk
        ' once this Using ends, before the window opens it.
        Using zip As New ZipArchive(New FileStream(arquivo, FileMode.Create), ZipArchiveMode.Create)
            For Each parte In {({"[Content_Types].xml", xml}),
                               ({"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""r1"" Type=""" & rel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"}),
                               ({"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""" & rel & """><sheets><sheet name=""Codes"" sheetId=""1"" r:id=""r1""/></sheets></workbook>"}),
                               ({"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""r1"" Type=""" & rel & "/worksheet"" Target=""s1.xml""/></Relationships>"}),
                               ({"xl/s1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData><row><c t=""inlineStr""><is><t>Code</t></is></c></row><row><c><v>7891234567895</v></c></row></sheetData></worksheet>"})}
                Using w As New StreamWriter(zip.CreateEntry(parte(0)).Open())
                    w.Write(parte(1))
                End Using
            Next
        End Using
        ' A minimal label description: the default template, barcode type 0 and free text off.
        File.WriteAllText(Path.Combine(Application.StartupPath, "temp2.xml"),
            "<Etiqueta><Modelo><Nome>" & Variaveis.PModeloPadrao & "</Nome></Modelo><CodBarra><TipoCod>0</TipoCod>" &
            "<TextoLivre><flg_TextoLivre>False</flg_TextoLivre></TextoLivre></CodBarra></Etiqueta>")
        ' These globals must be set before Show; the barcode tests use FlagTipoTrabalho 0 instead.
        FlagTipoTrabalho = 1
        PNomeArquivo = arquivo
        Ui.Run(Sub()
                   Ui.Fechados.Clear()
                   Dim excel As New frmImpArqExcel
                   excel.Show()
                   ' Codes holds only letters, so the sheet is listed as Codes$ without quotes.
                   Assert.Equal("Codes$", CStr(excel.lstboxPlanilhas.Items(0)))
                   excel.lstboxPlanilhas.SelectedIndex = 0
                   ' Cod is only the start of the header Code, so a lookup by whole name finds no
                   ' column.
                   excel.txtColuna.Text = "Cod"
                   excel.cmdImportar.PerformClick()
                   ' After the refusal the window is still open, so it is closed by hand.
                   Assert.False(excel.IsDisposed)
                   excel.Close()
               End Sub)
        Assert.Equal({"Attention: Column was not found with the given name."}, Ui.Fechados.ToArray())
    End Sub

    ''' <summary>Fabricante|Folha|Altura|EtiquetaDefault|Sistema|Colunas|Fileiras of a template, Nothing when absent.</summary>
    Private Shared Function Linha(ByVal banco As String, ByVal codigo As String) As String
        ' FirstOrDefault gives Nothing when no row has that code, which Assert.Null checks after
        ' the delete.
        Return Consulta(banco, "Select Fabricante, Folha, Altura, EtiquetaDefault, Sistema, Colunas, Fileiras From tblEtiqueta Where Codigo='" & codigo & "'").FirstOrDefault()
    End Function

    Private Shared Function Consulta(ByVal banco As String, ByVal sql As String) As List(Of String)
        Dim linhas As New List(Of String)
        ' Each call opens its own SQLite connection, independent of the program's provider, and
        ' closes it before returning.
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & banco)
            conn.Open()
            Using r = New Mono.Data.Sqlite.SqliteCommand(sql, conn).ExecuteReader()
                While r.Read()
                    ' The invariant culture writes 25.4 with a point in any culture; a DBNull
                    ' field becomes "".
                    linhas.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) Convert.ToString(r.GetValue(i), Globalization.CultureInfo.InvariantCulture))))
                End While
            End Using
        End Using
        Return linhas
    End Function
End Class
