''' <summary>
''' Shows web pages in an embedded browser, choosing the page from the shared PInboardWeb code when
''' the form loads. Codes 0 to 6 map to general pages and codes 1001 to 1019 map to numbered help
''' pages; any other value leaves the browser blank without an error. A progress bar follows page
''' loading, a retry menu navigates again for codes 0 to 2 only, and an exit menu closes the form.
''' The form registers itself in g_Noticias on load.
''' </summary>
Public Class frmNoticias

    Private Sub frmNoticias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets other code reach this form through the shared g_Noticias.
        g_Noticias = Me
        ' PInboardWeb is read only here at load, so it must be set before the form is shown.
        ' Changing it later has no effect until the form loads again.
        Select Case PInboardWeb
            Case 0
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/default.asp")

            Case 1
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/contact.asp")

            Case 2
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/howtoregister3.asp")

            Case 3
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/barcode/default.asp")

            Case 4
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/videos/default.asp")

            Case 5
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/help.asp")

            Case 6
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/manual/index.html")

            ' Codes 1001 to 1019 follow one pattern: the page name is the code plus ".htm", so
            ' code 1005 loads 1005.htm. A new code needs its own Case.
            Case 1001
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1001.htm")

            Case 1002
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1002.htm")

            Case 1003
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1003.htm")

            Case 1004
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1004.htm")

            Case 1005
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1005.htm")

            Case 1006
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1006.htm")

            Case 1007
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1007.htm")

            Case 1008
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1008.htm")

            Case 1009
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1009.htm")

            Case 1010
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1010.htm")

            Case 1011
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1011.htm")

            Case 1012
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1012.htm")

            Case 1013
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1013.htm")

            Case 1014
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1014.htm")

            Case 1015
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1015.htm")

            Case 1016
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1016.htm")

            Case 1017
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1017.htm")

            Case 1018
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1018.htm")

            Case 1019
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/products/easybarcode/v9.0/help/1019.htm")

        End Select
    End Sub

    Private Sub mnuSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSair.Click
        Me.Close()
    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser.DocumentCompleted

    End Sub

    Private Sub WebBrowser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser.ProgressChanged

        ' A CurrentProgress of -1 means the download has finished, so the bar is set to full.
        If e.CurrentProgress = -1 Then
            ' Any error from setting the bar's value, such as a value outside the bar's Minimum to
            ' Maximum range, is skipped.
            On Error Resume Next
            ProgressBar1.Value = 100
        End If

        ' Requiring both values to be above zero avoids dividing by zero and ignores the
        ' start-of-load event.
        If e.CurrentProgress > 0 And e.MaximumProgress > 0 Then
            On Error Resume Next
            ' Converts progress to a percentage. For example, 250 of 1000 gives 25, and 1 of 3
            ' gives 33.33, stored as 33. A result above the bar's range fails silently, and the
            ' bar keeps its previous value.
            ProgressBar1.Value = (e.CurrentProgress * 100) / e.MaximumProgress
        End If
    End Sub

    ''' <summary>
    ''' Retry keeps its own list of pages, separate from the list in Load, so editing one list does
    ''' not change the other. Codes other than 0, 1 and 2 do nothing here.
    ''' </summary>
    Private Sub TentarNovamenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TentarNovamenteToolStripMenuItem.Click
        Select Case PInboardWeb
            Case 0
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/default.asp")
            Case 1
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/contato.asp")

            Case 2
                WebBrowser.Navigate("http://www.telrarex.com/inboardweb/en/comoautenticar.asp")

        End Select
    End Sub
End Class
