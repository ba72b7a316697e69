' Puts the main form into sequence mode while this panel is open, and takes it back out when the
' panel closes. Load sets `FlagPainelSeq`, calls `FechaCadeado` and disables the sequence menus.
' FormClosing and the close button reverse each of those changes. The generate button only shows a
' demo notice. The help button opens `frmNoticias` as a modal dialog.
Imports BarraFacil2D.Variaveis
Imports System
Imports System.Data.SqlClient

Public Class frmSeqOutros

    ''' <summary>
    ''' Mirrors every change Load made to the main form, so closing by any route (title bar, code or
    ''' button) restores the menus and calls `AbreCadeado`.
    ''' </summary>
    Private Sub frmSeqOutros_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        FlagPainelSeq = False
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True

        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Registers this instance in `g_frmSeqOutros` before touching the main form, so other code can
    ''' reach the open panel.
    ''' </summary>
    Private Sub frmSeqOutros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        g_frmSeqOutros = Me

        Me.Width = 437
        Me.Height = 649

        cboFormato.Items.Add("TIFF (*.tif)")
        cboFormato.Items.Add("JPEG (*.jpg)")
        cboFormato.Items.Add("PNG (*.png)")
        cboFormato.Items.Add("PCX (*.pcx)")
        cboFormato.Items.Add("PDF (*.pdf)")

        ' Index 0 selects the first item added, TIFF.
        cboFormato.SelectedIndex = 0

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        g_frmPrincipal.FechaCadeado()
        g_frmPrincipal.mnuGerarManual.Checked = False
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarSeq.Enabled = False

        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = False
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
        FlagPainelSeq = True

        ToolStripProgressBar1.Visible = False

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdGerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGerar.Click
        Dim sText As String
        sText = "The demo version does not have this function."
        MsgBox(sText, MsgBoxStyle.Information, "Attention")

    End Sub

    Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
        ' Assigned before `ShowDialog`, so the value is already in place while the modal
        ' `frmNoticias` runs.
        PInboardWeb = 1013
        Dim frmNoticia As New frmNoticias
        frmNoticia.StartPosition = FormStartPosition.CenterParent
        frmNoticia.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The same restore is done here, and `Me.Close` then raises FormClosing, which repeats these
    ''' assignments.
    ''' </summary>
    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        System.Windows.Forms.Cursor.Current = Cursors.Default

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
