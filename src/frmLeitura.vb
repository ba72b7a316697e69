' Shows a barcode image from the application's temp folder and checks whether the Atalasoft
' barcode reader can decode it. On load, the form opens temp.tif in the viewer. On Verify, it
' reads a TipoCod number from temp2.xml and maps it to one symbology. It then scans the viewer's
' image eastward, and westward only if nothing was found. The result appears in red or blue in
' txtResposta. Help opens frmNoticias modally.
Imports Atalasoft
Imports Atalasoft.Barcoding
Imports Atalasoft.Imaging
Imports System.Xml

Public Class frmLeitura

    ''' <summary>
    ''' Set only by lerTemporario and kept between clicks. If temp2.xml has no TipoCod element, the
    ''' earlier value stays, starting at 0, which selects Code128.
    ''' </summary>
    Private TipoCod As Integer

    ''' <summary>
    ''' Reads every node of temp2.xml, so the last TipoCod element wins. A missing file shows a
    ''' message, clears FlagEtiquetaNova and ends the whole application. Other exceptions, such as
    ''' CInt on non-numeric text, reach the caller.
    ''' </summary>
    Private Sub lerTemporario()
        Dim strSql As String
        Dim strCaminho As String
        strCaminho = Application.StartupPath & "\temp2.xml"
        Dim reader As New Xml.XmlTextReader(strCaminho)
        Try
            reader.MoveToContent()
            While reader.Read()
                If reader.NodeType = XmlNodeType.Element And reader.Name = "TipoCod" Then
                    ' Moves to the element's text child, so <TipoCod>4</TipoCod> gives Value "4"
                    ' and TipoCod 4.
                    reader.Read()
                    TipoCod = CInt(reader.Value)
                End If
            End While
            reader.Close()
        Catch Ex As System.IO.FileNotFoundException
            strSql = "Unable to open the temporary file." & _
                     " This program will be closed."
            MsgBox(strSql, MsgBoxStyle.Critical, "Error")
            FlagEtiquetaNova = False
            End
        End Try
    End Sub

    ''' <summary>
    ''' Registers this form in g_frmLeitura and fixes its size at 432 by 402. It then loads
    ''' temp.tif, scaled to fit the viewer.
    ''' </summary>
    Private Sub frmLeitura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        g_frmLeitura = Me
        Me.Width = 432
        Me.Height = 402
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        wkViewer.Open(Application.StartupPath & "\temp\temp.tif")
        wkViewer.AutoZoom = Atalasoft.Imaging.WinControls.AutoZoomMode.BestFit
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdVerificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerificar.Click

        Dim brResults As BarCode()
        Dim br As BarReader
        Dim x As Integer = 0
        Dim i As AtalaImage
        i = wkViewer.Image
        ' The reader takes whatever image the viewer holds, normally the temp.tif opened in Load.
        br = New BarReader(i)
        Dim ro As ReadOpts = New ReadOpts()
        Windows.Forms.Cursor.Current = Cursors.Default
        ' Called on every click, so changes to temp2.xml are picked up before the symbology is
        ' chosen.
        Call lerTemporario()
        ro.Direction = Directions.East
        ' Several numbers share a symbology; for example, 8, 9, 10, 11, 16 and 17 all read as
        ' Code39. A value outside 0 to 24 matches no case and leaves the ReadOpts default
        ' symbology.
        Select Case TipoCod
            Case 0
                ro.Symbology = Symbologies.Code128
            Case 1
                ro.Symbology = Symbologies.Code128
            Case 2
                ro.Symbology = Symbologies.Datamatrix
            Case 3
                ro.Symbology = Symbologies.Datamatrix
            Case 4
                ro.Symbology = Symbologies.DataBarOmnidirectional
            Case 5
                ro.Symbology = Symbologies.DataBarExpanded
            Case 6
                ro.Symbology = Symbologies.DataBarStacked
            Case 7
                ro.Symbology = Symbologies.Ean8
            Case 8
                ro.Symbology = Symbologies.Code39
            Case 9
                ro.Symbology = Symbologies.Code39
            Case 10
                ro.Symbology = Symbologies.Code39
            Case 11
                ro.Symbology = Symbologies.Code39
            Case 12
                ro.Symbology = Symbologies.UpcA
            Case 13
                ro.Symbology = Symbologies.CodeInterleaved2Of5
            Case 14
                ro.Symbology = Symbologies.CodeInterleaved2Of5
            Case 15
                ro.Symbology = Symbologies.Datamatrix
            Case 16
                ro.Symbology = Symbologies.Code39
            Case 17
                ro.Symbology = Symbologies.Code39
            Case 18
                ro.Symbology = Symbologies.Maxicode
            Case 19
                ro.Symbology = Symbologies.Maxicode
            Case 20
                ro.Symbology = Symbologies.Maxicode
            Case 21
                ro.Symbology = Symbologies.Code93
            Case 22
                ro.Symbology = Symbologies.PDF417
            Case 23
                ro.Symbology = Symbologies.PDF417
            Case 24
                ro.Symbology = Symbologies.Aztec
        End Select
        ' Only an empty result from the eastward pass triggers the westward retry. A hit in either
        ' direction shows the same blue message.
        brResults = br.ReadBars(ro)
        If brResults.Length = 0 Then
            ro.Direction = Directions.West
            brResults = br.ReadBars(ro)
            If brResults.Length = 0 Then
                txtResposta.ForeColor = Color.Red
                txtResposta.Text = "Unable to read the barcode. Increase its dimensions (width or height) or" & _
                                   " decrease the amount of characters in your code and try again."
            Else
                txtResposta.ForeColor = Color.Blue
                txtResposta.Text = "Your bar code was scanned and read. But It is also advisable" & _
                                   " to carry out tests on actual operating environment."
            End If
        Else
            txtResposta.ForeColor = Color.Blue
            txtResposta.Text = "Your bar code was scanned and read. But It is also advisable" & _
                               " to carry out tests on actual operating environment."
        End If
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub cmdAjuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAjuda.Click
        ' PInboardWeb is set to 1001 before frmNoticias is created, and this form owns the modal
        ' dialog.
        PInboardWeb = 1001
        Dim x As New frmNoticias
        x.StartPosition = FormStartPosition.CenterParent
        x.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Closing this form leaves temp.tif and temp2.xml in place.
    ''' </summary>
    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Windows.Forms.Cursor.Current = Cursors.Default
        Me.Close()
    End Sub

End Class
