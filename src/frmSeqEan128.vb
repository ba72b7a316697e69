''' <summary>
''' Sequential barcodes for EAN 128 (symbology combo 17): a fixed part with its application
''' identifiers, and the application identifier of the variable value that runs from an initial to
''' a final value.
''' </summary>
Public Class frmSeqEan128

    ''' <summary>
    ''' Undoes what Load set on the main form (lock, menus, FlagPainelSeq), so the main menus come
    ''' back however this form is closed.
    ''' </summary>
    Private Sub frmSeqEan128_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FlagPainelSeq = False
        Cursor.Current = Cursors.Default
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
    End Sub

    Private Sub frmSeqEan128_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global, set first so it is in place before
        ' anything else runs.
        g_frmSeqEan128 = Me
        Me.Width = 416
        Me.Height = 497
        cboFormato.Items.Add("TIFF (*.tif)")
        cboFormato.Items.Add("JPEG (*.jpg)")
        cboFormato.Items.Add("PNG (*.png)")
        cboFormato.Items.Add("PCX (*.pcx)")
        cboFormato.Items.Add("PDF (*.pdf)")
        ' Index 0 makes TIFF the default output format.
        cboFormato.SelectedIndex = 0

        Cursor.Current = Cursors.WaitCursor
        ' While this panel is open, the main form is locked and its Sequential entries are
        ' disabled; FormClosing releases both.
        g_frmPrincipal.FechaCadeado()
        g_frmPrincipal.mnuGerarManual.Checked = False
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarSeq.Enabled = False
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = False
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
        ' Marks the sequential panel as open; both close paths set it back to False.
        FlagPainelSeq = True
        ToolStripProgressBar1.Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdGerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGerar.Click
        Dim strtext As String
        ' Generating in this build only shows this notice; no barcodes are produced.
        strtext = "The demo version does not have this function."
        MsgBox(strtext, MsgBoxStyle.Information, "Attention")
    End Sub

    Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
        PInboardWeb = 1014
        Dim Frm As New frmNoticias
        Frm.StartPosition = FormStartPosition.CenterParent
        ' ShowDialog blocks until the help dialog closes.
        Frm.ShowDialog(Me)
    End Sub

    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        FlagPainelSeq = False
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
        ' Close raises FormClosing, which repeats the same restore steps on the main form.
        Me.Close()
    End Sub
End Class
