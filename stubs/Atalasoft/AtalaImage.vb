' Stand-in for Atalasoft.Imaging.AtalaImage (dotImage): the image a WorkspaceViewer shows, an
' encoder writes and a BarReader reads, held as a System.Drawing bitmap.
Namespace Atalasoft.Imaging

    Public Class AtalaImage
        Friend ReadOnly Bitmap As Bitmap

        Friend Sub New(ByVal bitmap As Bitmap)
            Me.Bitmap = bitmap
        End Sub

        Public ReadOnly Property Width As Integer
            Get
                Return Bitmap.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                Return Bitmap.Height
            End Get
        End Property
    End Class

End Namespace
