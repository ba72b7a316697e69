' Menu handlers on the main form that open modal dialogs, handing each one its context through
' shared fields in Variaveis that are set just before ShowDialog. The three print handlers share
' one gate: while Variaveis.FlagEtiquetaNova is True, the user is told to save first, temp2.xml
' from the startup folder is copied to a .bf2 path picked in a SaveFileDialog, and the print
' dialog opens only if that leaves the flag False. mnuSalvar_Click runs the same copy on its own.
' On success it switches the menus from the generation state to the printing state.
Imports Atalasoft.Imaging.WinControls
Imports System.Data.SqlClient
Imports CipherLite.Streams
Imports System.Security.Cryptography

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Imaging


Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each of the five handlers from here to mnuAutConexao_Click sets FlagOrigemPedido to 1 and
    ''' opens frmComprar modally. Only the menu item that raised the click differs, so the dialog
    ''' cannot tell them apart.
    ''' </summary>
    Private Sub mnuAutCadAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutCadAut.Click
        Variaveis.FlagOrigemPedido = 1

        Dim frm As New frmComprar
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuAutRemAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutRemAut.Click
        Variaveis.FlagOrigemPedido = 1

        Dim frm As New frmComprar
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuAutAltAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutAltAut.Click
        Variaveis.FlagOrigemPedido = 1

        Dim frm As New frmComprar
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuAutControle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutControle.Click
        Variaveis.FlagOrigemPedido = 1

        Dim frm As New frmComprar
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuAutConexao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutConexao.Click
        Variaveis.FlagOrigemPedido = 1

        Dim frm As New frmComprar
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' Sets the wait cursor before building the dialog. Nothing in this handler resets it after
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub mnuSobre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSobre.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frm As New frmSobre
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub PropriedadesDeImpressãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropriedadesDeImpressãoToolStripMenuItem.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frm As New frmPropriedades
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' These handlers differ only in the Variaveis.PInboardWeb value set before frmNoticias opens.
    ''' Both video items use 4, both manual items use 6, and mnuFale uses 1. The field must be set
    ''' before ShowDialog, because the dialog is created and shown right after.
    ''' </summary>
    Private Sub mnuVideos1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVideos1.Click

        Variaveis.PInboardWeb = 4
        Dim frm As New frmNoticias
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManual.Click

        Variaveis.PInboardWeb = 6
        Dim frm As New frmNoticias
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuManual2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuManual2.Click

        Variaveis.PInboardWeb = 6
        Dim frm As New frmNoticias
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)
    End Sub
    Private Sub mnuVideos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVideos.Click

        Variaveis.PInboardWeb = 4
        Dim frm As New frmNoticias
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuFale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFale.Click

        Variaveis.PInboardWeb = 1
        Dim frm As New frmNoticias
        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' Acts only when the item is unchecked, so clicking it again while checked does nothing. It
    ''' does not uncheck any other menu item.
    ''' </summary>
    Private Sub mnuGerarManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGerarManual.Click
        If mnuGerarManual.Checked = False Then
            ' Closes the listing form held in g_frmListagem only when FlagPainelList says that
            ' panel is open.
            If Variaveis.FlagPainelList = True Then Variaveis.g_frmListagem.Close()
            mnuGerarManual.Checked = True
            mnuGerarSeq.Enabled = True
            mnuGerarListagem.Enabled = True
            SequencialToolStripMenuItem.Enabled = True
            ArquivoToolStripMenuItem.Enabled = True
        End If

    End Sub
    Private Sub mnuModeloEtiqueta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuModeloEtiqueta.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm As New frmEtiquetaNovo

        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' The four frmCodBarra handlers differ only in Variaveis.PTab: 0 here, then 1 for mnuLegendas,
    ''' 2 for mnuMedidas and 3 for mnuCores. It is set before the dialog is constructed.
    ''' </summary>
    Private Sub mnuSibologias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSibologias.Click
        Cursor.Current = Cursors.WaitCursor
        Variaveis.PTab = 0
        Dim frm As New frmCodBarra

        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuLegendas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLegendas.Click
        Cursor.Current = Cursors.WaitCursor
        Variaveis.PTab = 1
        Dim frm As New frmCodBarra

        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuMedidas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMedidas.Click
        Cursor.Current = Cursors.WaitCursor
        Variaveis.PTab = 2
        Dim frm As New frmCodBarra

        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    Private Sub mnuCores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCores.Click
        Cursor.Current = Cursors.WaitCursor
        Variaveis.PTab = 3
        Dim frm As New frmCodBarra

        frm.StartPosition = FormStartPosition.CenterParent
        frm.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' ResetZoom runs before any save prompt or dialog, including when the user later cancels.
    ''' After that, the unsaved-label gate runs, and frmImpQuant opens with PTipoImpressao = 3 only
    ''' if the label ends up saved.
    ''' </summary>
    Private Sub mnuImpressaoQuantidade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpressaoQuantidade.Click

        ResetZoom()


        ' FlagEtiquetaNova True means the current definitions exist only in temp2.xml. Printing is
        ' blocked until they are copied to a named .bf2 file.
        If Variaveis.FlagEtiquetaNova = True Then
            Dim sfdNomeEtiqueta As New System.Windows.Forms.SaveFileDialog()
            Dim info, localEtiqueta As System.IO.FileInfo
            Dim Msg As String

            Msg = "The definitions of this tag are not saved. To print you must first save your label."
            MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgBoxStyle), "Attention")
            localEtiqueta = New System.IO.FileInfo(Application.StartupPath() & "\temp2.xml")
            ' With no remembered name, the dialog opens titled "Save as" with an empty file name.
            ' Otherwise it opens titled "Save" and prefilled with PNomeEtiqueta.
            If Variaveis.PNomeEtiqueta = "" Then
                With sfdNomeEtiqueta
                    .Title = "Save as"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                End With
            Else
                With sfdNomeEtiqueta
                    .Title = "Save"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                    .FileName = Variaveis.PNomeEtiqueta
                End With

            End If
            Cursor.Current = Cursors.WaitCursor
            ' If the user cancels, nothing is copied and FlagEtiquetaNova stays True, so the check
            ' below skips the print dialog.
            If sfdNomeEtiqueta.ShowDialog() = Windows.Forms.DialogResult.OK Then

                ' Picking the same path as PNomeEtiqueta and picking a new path both reach the
                ' same CopyTo call below.
                If sfdNomeEtiqueta.FileName = Variaveis.PNomeEtiqueta Then
                    sfdNomeEtiqueta.OverwritePrompt = True
                Else

                    sfdNomeEtiqueta.OverwritePrompt = False
                End If

                Try

                    ' CopyTo is called with overwrite True, so an existing file at the chosen path
                    ' is replaced. The flag, the remembered name and the status label change only
                    ' after the copy returns without an exception.
                    info = localEtiqueta.CopyTo(sfdNomeEtiqueta.FileName, True)

                    Variaveis.FlagEtiquetaNova = False
                    Variaveis.PNomeEtiqueta = sfdNomeEtiqueta.FileName
                    Me.lblStripNomeArquivo.Text = "Label name: " + Variaveis.PNomeEtiqueta
                Catch ex As System.IO.IOException
                    Msg = "Could not write the label."
                    MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Error")
                    Variaveis.FlagEtiquetaNova = True

                End Try
                Cursor.Current = Cursors.Default

            End If

        End If
        ' Checked again rather than put in an Else. This lets a label saved by the block above go
        ' straight to printing in the same click.
        If Variaveis.FlagEtiquetaNova = False Then
            Cursor.Current = Cursors.WaitCursor
            Variaveis.PTipoImpressao = 3
            Dim frm As New frmImpQuant()
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog(Me)
        End If

    End Sub
    ''' <summary>
    ''' Same ResetZoom call and save gate as the quantity handler. After them, the print dialog is
    ''' chosen from the selected index in cboSimbologias.
    ''' </summary>
    Private Sub mnuImpressaoSequencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpressaoSequencial.Click
        ResetZoom()


        ' A copy of the unsaved-label block in mnuImpressaoQuantidade_Click. A change to that
        ' block belongs here and in mnuImpressaoListagem_Click too.
        If Variaveis.FlagEtiquetaNova = True Then
            Dim sfdNomeEtiqueta As New System.Windows.Forms.SaveFileDialog()
            Dim info, localEtiqueta As System.IO.FileInfo
            Dim Msg As String

            Msg = "The definitions of this tag are not saved. To print you must first save your label."
            MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgBoxStyle), "Attention")
            localEtiqueta = New System.IO.FileInfo(Application.StartupPath() & "\temp2.xml")
            If Variaveis.PNomeEtiqueta = "" Then
                With sfdNomeEtiqueta
                    .Title = "Save as"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                End With
            Else
                With sfdNomeEtiqueta
                    .Title = "Save"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                    .FileName = Variaveis.PNomeEtiqueta
                End With

            End If


            Cursor.Current = Cursors.WaitCursor
            If sfdNomeEtiqueta.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If sfdNomeEtiqueta.FileName = Variaveis.PNomeEtiqueta Then
                    sfdNomeEtiqueta.OverwritePrompt = True
                Else

                    sfdNomeEtiqueta.OverwritePrompt = False
                End If
                Try
                    info = localEtiqueta.CopyTo(sfdNomeEtiqueta.FileName, True)

                    Variaveis.FlagEtiquetaNova = False
                    Variaveis.PNomeEtiqueta = sfdNomeEtiqueta.FileName
                    Me.lblStripNomeArquivo.Text = "Label name: " + Variaveis.PNomeEtiqueta
                Catch ex As System.IO.IOException
                    Msg = "Could not write the label."
                    MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Error")
                    Variaveis.FlagEtiquetaNova = True

                End Try
                Cursor.Current = Cursors.Default

            End If

        End If

        ' The index tests below do not overlap, so at most one dialog opens. If no symbology is
        ' selected, SelectedIndex is -1, no test matches, and nothing opens.
        If Variaveis.FlagEtiquetaNova = False Then


            Cursor.Current = Cursors.WaitCursor
            ' Indexes 4, 5, 6 and 15 go to frmImpSeqEanNovo with PTipoImpressao 1. For example,
            ' index 15 sets the type to 1 and opens that form.
            If Me.cboSimbologias.SelectedIndex = 4 Or Me.cboSimbologias.SelectedIndex = 5 Or Me.cboSimbologias.SelectedIndex = 6 Or Me.cboSimbologias.SelectedIndex = 15 Then
                Variaveis.PTipoImpressao = 1
                Dim frm2 As New frmImpSeqEanNovo()
                frm2.StartPosition = FormStartPosition.CenterParent
                frm2.ShowDialog(Me)

            End If

            ' Indexes 0 to 3 and 7 to 14 use frmImpSeqOutrosNovo with PTipoImpressao 4. Index 9,
            ' for example, lands here.
            If Me.cboSimbologias.SelectedIndex = 0 Or Me.cboSimbologias.SelectedIndex = 1 Or Me.cboSimbologias.SelectedIndex = 2 Or Me.cboSimbologias.SelectedIndex = 3 Or Me.cboSimbologias.SelectedIndex = 7 Or Me.cboSimbologias.SelectedIndex = 8 Or Me.cboSimbologias.SelectedIndex = 9 Or Me.cboSimbologias.SelectedIndex = 10 Or Me.cboSimbologias.SelectedIndex = 11 Or Me.cboSimbologias.SelectedIndex = 12 Or Me.cboSimbologias.SelectedIndex = 13 Or Me.cboSimbologias.SelectedIndex = 14 Then
                Variaveis.PTipoImpressao = 4
                Dim frm2 As New frmImpSeqOutrosNovo()
                frm2.StartPosition = FormStartPosition.CenterParent
                frm2.ShowDialog(Me)

            End If
            ' Index 16 alone opens frmImpSeqAnatelNovo, with PTipoImpressao 5.
            If Me.cboSimbologias.SelectedIndex = 16 Then
                Variaveis.PTipoImpressao = 5
                Dim frm2 As New frmImpSeqAnatelNovo()
                frm2.StartPosition = FormStartPosition.CenterParent
                frm2.ShowDialog(Me)

            End If
            ' Index 17 alone opens frmImpSeqEan128, with PTipoImpressao 6.
            If Me.cboSimbologias.SelectedIndex = 17 Then
                Variaveis.PTipoImpressao = 6
                Dim frm2 As New frmImpSeqEan128()
                frm2.StartPosition = FormStartPosition.CenterParent
                frm2.ShowDialog(Me)

            End If
            ' Every index from 18 upward falls back to the same form and type as the block at
            ' index 0 to 14. A new combo entry added past 17 therefore opens frmImpSeqOutrosNovo
            ' unless a branch is added for it.
            If Me.cboSimbologias.SelectedIndex > 17 Then
                Variaveis.PTipoImpressao = 4
                Dim frm2 As New frmImpSeqOutrosNovo()
                frm2.StartPosition = FormStartPosition.CenterParent
                frm2.ShowDialog(Me)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same ResetZoom call and save gate as the other print handlers. It ends in frmImpArquivoNovo
    ''' with PTipoImpressao 2.
    ''' </summary>
    Private Sub mnuImpressaoListagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpressaoListagem.Click
        ResetZoom()
        ' The third copy of the save-before-print block. The message, filter and error handling
        ' match the other two.
        If Variaveis.FlagEtiquetaNova = True Then
            Dim sfdNomeEtiqueta As New System.Windows.Forms.SaveFileDialog()
            Dim info, localEtiqueta As System.IO.FileInfo
            Dim Msg As String

            Msg = "The definitions of this tag are not saved. To print you must first save your label."
            MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MsgBoxStyle), "Attention")
            localEtiqueta = New System.IO.FileInfo(Application.StartupPath() & "\temp2.xml")
            If Variaveis.PNomeEtiqueta = "" Then
                With sfdNomeEtiqueta
                    .Title = "Save as"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                End With
            Else
                With sfdNomeEtiqueta
                    .Title = "Save"
                    .AddExtension = True
                    .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                    .FilterIndex = 1
                    .FileName = Variaveis.PNomeEtiqueta
                End With

            End If
            Cursor.Current = Cursors.WaitCursor
            If sfdNomeEtiqueta.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If sfdNomeEtiqueta.FileName = Variaveis.PNomeEtiqueta Then
                    sfdNomeEtiqueta.OverwritePrompt = True
                Else

                    sfdNomeEtiqueta.OverwritePrompt = False
                End If
                Try
                    info = localEtiqueta.CopyTo(sfdNomeEtiqueta.FileName, True)

                    Variaveis.FlagEtiquetaNova = False
                    Variaveis.PNomeEtiqueta = sfdNomeEtiqueta.FileName
                    Me.lblStripNomeArquivo.Text = "Label name: " + Variaveis.PNomeEtiqueta
                Catch ex As System.IO.IOException
                    Msg = "Could not write the label."
                    MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Error")
                    Variaveis.FlagEtiquetaNova = True

                End Try
                Cursor.Current = Cursors.Default
            End If

        End If
        ' Runs both when the label was already saved and when the block above just saved it. It is
        ' skipped after a cancel or an IOException.
        If Variaveis.FlagEtiquetaNova = False Then
            Cursor.Current = Cursors.WaitCursor
            Variaveis.PTipoImpressao = 2
            Dim frm2 As New frmImpArquivoNovo()
            frm2.StartPosition = FormStartPosition.CenterParent
            frm2.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' An explicit save with no warning message. Unlike the print handlers, a successful copy here
    ''' also flips the menu state from generating to printing.
    ''' </summary>
    Private Sub mnuSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSalvar.Click

        Dim sfdNomeEtiqueta As New System.Windows.Forms.SaveFileDialog()
        Dim info, localEtiqueta As System.IO.FileInfo
        Dim Msg As String
        ' The source is always temp2.xml in the application's startup folder. If that file does
        ' not exist, CopyTo fails. Only the IOException branch below handles it;
        ' FileNotFoundException is an IOException.
        localEtiqueta = New System.IO.FileInfo(Application.StartupPath() & "\temp2.xml")
        If Variaveis.PNomeEtiqueta = "" Then
            With sfdNomeEtiqueta
                .Title = "Save as"
                .AddExtension = True
                .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                .FilterIndex = 1
            End With
        Else
            With sfdNomeEtiqueta
                .Title = "Save"
                .AddExtension = True
                .Filter = "TelraRex Easy Barcode (.bf2)|*.bf2"
                .FilterIndex = 1
                .FileName = Variaveis.PNomeEtiqueta
            End With

        End If
        Cursor.Current = Cursors.WaitCursor
        ' When the user cancels, the handler skips straight to resetting the cursor. The flag, the
        ' name and the menus stay unchanged.
        If sfdNomeEtiqueta.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If sfdNomeEtiqueta.FileName = Variaveis.PNomeEtiqueta Then
                sfdNomeEtiqueta.OverwritePrompt = True
            Else

                sfdNomeEtiqueta.OverwritePrompt = False
            End If
            Try
                ' Overwrites the target without asking, because CopyTo gets True for overwrite.
                ' Everything after it in the Try depends on the copy having succeeded.
                info = localEtiqueta.CopyTo(sfdNomeEtiqueta.FileName, True)

                Variaveis.FlagEtiquetaNova = False
                Variaveis.PNomeEtiqueta = sfdNomeEtiqueta.FileName
                Me.lblStripNomeArquivo.Text = "Label name: " + Variaveis.PNomeEtiqueta
                ' Enables the printing entries and the print toolbar button. It disables the three
                ' generation items and the image button, which is the reverse of what
                ' mnuGerarManual_Click enables.
                Me.mnuImprimir.Enabled = True
                Me.mnuImpressaoSequencial.Enabled = True
                Me.mnuImpressaoListagem.Enabled = True
                Me.mnuImpressaoQuantidade.Enabled = True
                Me.mnuGerarManual.Enabled = False
                Me.mnuGerarSeq.Enabled = False
                Me.mnuGerarListagem.Enabled = False
                Me.toolbtnImprimir.Enabled = True
                Me.toolbtnImagem.Enabled = False
            Catch ex As System.IO.IOException
                Msg = "Could not write the label."
                MsgBox(Msg, CType(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, MsgBoxStyle), "Error")
                Variaveis.FlagEtiquetaNova = True

            End Try

        End If

        ' Reached after a save, a cancel or a caught IOException alike. The cursor is reset here
        ' regardless of how the dialog ended.
        Cursor.Current = Cursors.Default

    End Sub


End Class
