''' <summary>
''' Generate from a list: the barcode values are typed in flexListagem (row 0 is the header, the
''' values are in column 0) or imported by frmExcel from a column of an Excel worksheet.
''' </summary>
Public Class frmListagem

    ''' <summary>
    ''' Runs on every close path (Exit, and g_frmListagem.Close from the Manual menu) and undoes
    ''' the menu and lock changes made in Load.
    ''' </summary>
    Private Sub frmListagem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        FlagPainelList = False
        Cursor.Current = Cursors.Default
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
    End Sub

    Private Sub frmListagem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmListagem = Me
        Me.Width = 416
        Me.Height = 469
        cboFormato.Items.Add("TIFF (*.tif)")
        cboFormato.Items.Add("JPEG (*.jpg)")
        cboFormato.Items.Add("PNG (*.png)")
        cboFormato.Items.Add("PCX (*.pcx)")
        cboFormato.Items.Add("PDF (*.pdf)")
        cboFormato.SelectedIndex = 0

        Cursor.Current = Cursors.WaitCursor
        montaGrid()
        g_frmPrincipal.FechaCadeado()
        g_frmPrincipal.mnuGerarManual.Checked = False
        g_frmPrincipal.mnuGerarListagem.Enabled = False
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = False
        ' Stays True while this dialog is open; both close paths reset it to False.
        FlagPainelList = True
        ToolStripProgressBar1.Visible = False
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' One column of values. The designer leaves one blank row under the header: frmExcel writes
    ''' each value into the last row and then adds a row.
    ''' </summary>
    Private Sub montaGrid()
        With flexListagem
            With .Cols(0)
                .Name = "Barcode"
                .DataType = GetType(String)
                .Width = 300
            End With
            .Item(0, 0) = .Cols(0).Name
        End With
    End Sub

    Private Sub cmdIncluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIncluir.Click
        flexListagem.Rows.Add()
    End Sub

    ''' <summary>Removes the last row; the header row 0 stays.</summary>
    Private Sub cmdExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcluir.Click
        If flexListagem.Rows.Count > 1 Then
            flexListagem.RemoveItem(flexListagem.Rows.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' frmExcel reads the worksheets of PNomeArquivo and, in image mode (FlagTipoTrabalho 0),
    ''' adds the chosen column to flexListagem.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Dim AbrirArquivo As New OpenFileDialog
        With AbrirArquivo
            .Title = "Import Excel spreadsheet"
            .Filter = "Excel (*.xls;*.xlsx)|*.xls;*.xlsx"
            .FilterIndex = 1
        End With
        If AbrirArquivo.ShowDialog = Windows.Forms.DialogResult.OK Then
            PNomeArquivo = AbrirArquivo.FileName
            Dim Frm As New frmExcel
            Frm.StartPosition = FormStartPosition.CenterParent
            Frm.ShowDialog(Me)
        End If
    End Sub

    Private Sub cmdGerar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGerar.Click
        Dim strtext As String
        strtext = "The demo version does not have this function."
        MsgBox(strtext, MsgBoxStyle.Information, "Attention")
    End Sub

    Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
        PInboardWeb = 1010
        Dim Frm As New frmNoticias
        Frm.StartPosition = FormStartPosition.CenterParent
        Frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' With ControlBox off, this button is the usual way out. Keep these lines in step with
    ''' FormClosing, which Me.Close runs again.
    ''' </summary>
    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        FlagPainelList = False
        g_frmPrincipal.AbreCadeado()
        g_frmPrincipal.mnuGerarSeq.Enabled = True
        g_frmPrincipal.mnuGerarListagem.Enabled = True
        g_frmPrincipal.mnuGerarManual.Checked = True
        g_frmPrincipal.SequencialToolStripMenuItem.Enabled = True
        g_frmPrincipal.ArquivoToolStripMenuItem.Enabled = True
        Me.Close()
    End Sub
End Class
