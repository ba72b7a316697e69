Imports System.Xml
Imports System.IO

''' <summary>
''' Label, Print Properties: the printer margin, in millimetres, that LerMargem reads from
''' conf.xml's Margem into MargemImpressora. Ok writes it back there, so later runs keep it.
''' </summary>
Public Class frmPropriedades

    Private Sub frmPropriedades_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Other code reaches the open form through this global.
        g_frmPropriedades = Me
        Me.Width = 306
        Me.Height = 176

        numMargem.Value = CDec(MargemImpressora)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim arqTemp As String = Application.StartupPath & "\conf.xml"
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        doc.PreserveWhitespace = True
        Try
            doc.Load(arqTemp)
            ' The text takes the culture's decimal separator; LerMargem reads "2.5" and "2,5" alike.
            doc.SelectSingleNode("//Margem").InnerText = CStr(numMargem.Value)
            doc.Save(arqTemp)
            MargemImpressora = CDbl(numMargem.Value)
        Catch ex As XmlException
            MsgBox("Unable to open the settings file.", MsgBoxStyle.Critical, "Error")
        Catch ex As IOException
            MsgBox("Unable to write the settings file.", MsgBoxStyle.Critical, "Error")
        End Try
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub
End Class
