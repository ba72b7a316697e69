' Shows a piece of error text as Base64 in a text box so the user can copy it, after reading two
' values from the conf.xml settings file in the startup folder. On load the form registers itself
' in g_ErroGeral, fixes its size, scans the XML for CP and NP elements, and then encodes
' PTextoErro into txtErro. The buttons close the form or copy the text, and the link opens a web
' page in the default browser, with a message box as a fallback.
Imports System.Xml
Imports System.IO

Public Class frmErroGeral

    Dim CodPlanos As String
    Dim NomePlano As String

    Private Sub frmErroGeral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Publishes this instance through the shared g_ErroGeral so other code can reach the open
        ' form.
        g_ErroGeral = Me
        Me.Width = 528
        Me.Height = 461

        Dim strPath, msgstring As String
        strPath = Application.StartupPath & "\" & "conf.xml"
        Dim oTextReader As XmlTextReader = New XmlTextReader(strPath)
        ' With no resolver, the reader does not fetch external DTDs or entities that the file
        ' refers to.
        oTextReader.XmlResolver = Nothing
        Try
            oTextReader.MoveToContent()
            While oTextReader.Read
                If oTextReader.NodeType = XmlNodeType.Element And oTextReader.Name = "CP" Then
                    ' One extra Read moves from the start tag to its child, so Value is the
                    ' element's text. For an empty element written as open and close tags, this
                    ' lands on the end tag and Value is an empty string. A later repeat of the
                    ' same element overwrites the earlier value.
                    oTextReader.Read()
                    CodPlanos = oTextReader.Value
                End If
                If oTextReader.NodeType = XmlNodeType.Element And oTextReader.Name = "NP" Then
                    oTextReader.Read()
                    NomePlano = oTextReader.Value
                End If
            End While
            oTextReader.Close()

        Catch ex As XmlException
            msgstring = "Unable to open the settings file."
            MsgBox(msgstring, MsgBoxStyle.Critical, "Error")
            oTextReader.Close()
            Exit Sub
        Catch ex As FileNotFoundException
            msgstring = "Unable to open the temporary file. This program will be closed."
            MsgBox(msgstring, MsgBoxStyle.Critical, "Error")
            oTextReader.Close()
        End Try

        ' Encodes the UTF-8 bytes as Base64. For example, "Hi" becomes "SGk=".
        txtErro.Text = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(PTextoErro))

    End Sub

    Private Sub cmdSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSair.Click
        Me.Close()
    End Sub

    Private Sub cmdCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopiar.Click
        ' Copy takes only the current selection, so nothing is copied unless text is selected.
        txtErro.Copy()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim OpenBrowser As String
        OpenBrowser = "http://www.telrarex.com/inboardweb/en/generalerror.asp"
        Try
            ' Starting a URL hands it to the shell, which opens the default browser.
            System.Diagnostics.Process.Start(OpenBrowser)
        Catch ex As System.ComponentModel.Win32Exception When ex.ErrorCode = -2147467259
            Dim msg As String
            msg = "Unable to automatically invoke your browser. Open your browser and go to: " & vbCr & vbCr & "http://www.telrarex.com.br/inboardweb/br/generalerror.asp"
            MsgBox(msg, MsgBoxStyle.Information, "Atenção")
        Catch ex As System.ComponentModel.Win32Exception
            Dim msg As String
            msg = "Unable to automatically invoke your browser. Open your browser and go to: " & vbCr & vbCr & "http://www.telrarex.com.br/inboardweb/br/generalerror.asp"
            MsgBox(msg, MsgBoxStyle.Information, "Atenção")
        End Try
    End Sub

End Class
