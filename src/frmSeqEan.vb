''' <summary>
''' Sequential barcodes for the EAN group of the symbology combo (4 EAN 8, 5 EAN 13, 6 UPC A,
''' 15 EAN 14): a fixed numeric prefix and a variable value from an initial to a final value.
''' </summary>
Public Class frmSeqEan

    ''' <summary>
    ''' Runs on every close, the Fechar button and the window's own close box alike, and undoes what
    ''' Load did: the lock is opened, both generate menus come back, Manual is checked again and
    ''' FlagPainelSeq is cleared.
    ''' </summary>
    Private Sub frmSeqEan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FlagPainelSeq = False
        Cursor.Current = Cursors.Default
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Marks this sequential panel open. FlagPainelSeq stays True until FormClosing clears it.
    ''' </summary>
    Private Sub frmSeqEan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmSeqEAN = Me
        Me.Width = 416
        Me.Height = 469
        cboFormato.Items.Add("TIFF (*.tif)")
        cboFormato.Items.Add("JPEG (*.jpg)")
        cboFormato.Items.Add("PNG (*.png)")
        cboFormato.Items.Add("PCX (*.pcx)")
        cboFormato.Items.Add("PDF (*.pdf)")
        cboFormato.SelectedIndex = 0

        Cursor.Current = Cursors.WaitCursor
        g_frmPrincipal.FechaCadeado()
        g_frmPrincipal.mnuGerarManual.Checked = False
        ' This is the reverse of frmListagem's Load: here the list menu stays on and both
        ' sequential items go off, so the same panel cannot be opened twice.
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarSeq.Enabled = False
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = False
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
        FlagPainelSeq = True
        ToolStripProgressBar1.Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Generate only shows the demo notice; no barcode is produced.
    ''' </summary>
    Private Sub cmdGerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGerar.Click
        Dim strtext As String
        strtext = "The demo version does not have this function."
        MsgBox(strtext, MsgBoxStyle.Information, "Attention")
    End Sub

    Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
        ' frmListagem's help sets 1010 before it opens frmNoticias; this panel sets 1012.
        PInboardWeb = 1012
        Dim Frm As New frmNoticias
        Frm.StartPosition = FormStartPosition.CenterParent
        Frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Sets the same values FormClosing sets again when Me.Close runs, so the second pass changes
    ''' nothing but the cursor.
    ''' </summary>
    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        FlagPainelSeq = False
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
        Me.Close()
    End Sub
End Class
