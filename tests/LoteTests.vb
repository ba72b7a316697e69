''' <summary>
''' Image-mode batch dialogs: frmListagem filled by frmExcel from a worksheet column, and the
''' menus and lock that a sequential dialog takes and gives back.
''' </summary>
Public Class LoteTests

    <Fact>
    Public Sub ExcelImportFillsTheList()
        Dim arquivo As String = Path.Combine(Path.GetTempPath(), "lote-teste.xlsx")
        ' One column, Code, over three values, which the list should receive in sheet order.
        ImpressaoTests.EscreveXlsx(arquivo, {"Code"}, {"789100000001"}, {"789100000002"}, {"789100000003"})
        ' Image mode, set before the main window is made.
        FlagTipoTrabalho = 0
        Ui.Run(Sub()
                   g_frmPrincipal = Ui.NovoPrincipal()
                   Dim lista As New frmListagem
                   lista.Show()
                   ' As frmListagem's Import button does once the file is chosen.
                   PNomeArquivo = arquivo
                   Dim excel As New frmExcel
                   excel.Show()
                   ' The sheet is listed as Sheet1$, the workbook's sheet name followed by a
                   ' dollar sign.
                   Assert.Equal("Sheet1$", CStr(excel.lstboxPlanilhas.Items(0)))
                   excel.lstboxPlanilhas.SelectedIndex = 0
                   excel.txtColuna.Text = "Code"
                   excel.cmdImportar.PerformClick()
                   Assert.True(excel.IsDisposed)
                   ' The header plus the three imported values.
                   Assert.Equal(4, lista.flexListagem.Rows.Count)
                   Assert.Equal("789100000001", lista.flexListagem.GetData(1, 0))
                   Assert.Equal("789100000003", lista.flexListagem.GetData(3, 0))
                   lista.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SequentialDialogLocksAndRestoresTheMenus()
        ' Stays Nothing, so the compare below fails, if the dialog never opens.
        Dim aberto As String = Nothing
        ' Records the state while frmSeqEan is open, then closes the dialog with its own button.
        Ui.Responder = Function(f As Form)
                           Dim seq = TryCast(f, frmSeqEan)
                           If seq Is Nothing Then Return False
                           With g_frmPrincipal
                               ' The Booleans join as True or False: the panel flag, two menu
                               ' states, and whether txtValor is enabled.
                               aberto = String.Join(",", FlagPainelSeq, .mnuGerarSeq.Enabled, .mnuGerarManual.Checked, .txtValor.Enabled)
                           End With
                           seq.cmdFechar.PerformClick()
                           Return True
                       End Function
        FlagTipoTrabalho = 0
        Try
            Ui.Run(Sub()
                       Dim p As frmPrincipal = Ui.NovoPrincipal()
                       p.Show()
                       ' EAN 13, chosen before the sequence menu is clicked.
                       p.cboSimbologias.SelectedIndex = 5
                       p.mnuGerarSeq.PerformClick()
                       ' While the dialog is open, the flag is set, the sequence menu is disabled,
                       ' manual is unchecked and the value box is locked.
                       Assert.Equal("True,False,False,False", aberto)
                       ' Once the dialog closes, each of these is given back.
                       Assert.False(FlagPainelSeq)
                       Assert.True(p.mnuGerarSeq.Enabled)
                       Assert.True(p.SequencialToolStripMenuItem.Enabled)
                       Assert.True(p.mnuGerarManual.Checked)
                       Assert.True(p.txtValor.Enabled)
                       p.Close()
                   End Sub)
        Finally
            Ui.Responder = Nothing
        End Try
    End Sub
End Class
