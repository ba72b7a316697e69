' Stand-in for Atalasoft.Imaging.WinControls.WorkspaceViewer (dotImage): a control that shows an
' AtalaImage, opens it from a file and saves it through an encoder.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Atalasoft.Imaging.Codec

Namespace Atalasoft.Imaging.WinControls

    Public Enum AutoZoomMode
        None
        BestFit
    End Enum

    Public Enum AntialiasDisplayMode
        ReductionOnly
        ScaleToGray
    End Enum

    ''' <summary>The magnifying glass's look, as the designer sets it.</summary>
    Public Class Magnifier
        Public Property BackColor As Color = Color.White
        Public Property BorderColor As Color = Color.Black
        Public Property Size As New Size(100, 100)
    End Class

    Public Class WorkspaceViewer
        Inherits Control

        Private _image As AtalaImage
        Private _autoZoom As AutoZoomMode
        Private _antialias As AntialiasDisplayMode

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>
        ''' Magnifier and the two profiles are only stored: nothing draws a magnifying glass or
        ''' applies a colour profile, unlike Atalasoft's viewer.
        ''' </summary>
        Public ReadOnly Property Magnifier As New Magnifier
        Public Property DisplayProfile As Object
        Public Property OutputProfile As Object
        Public Property Selection As Object

        Public Property Image As AtalaImage
            Get
                Return _image
            End Get
            Set(ByVal value As AtalaImage)
                _image = value
                Invalidate()
            End Set
        End Property

        Public Property AutoZoom As AutoZoomMode
            Get
                Return _autoZoom
            End Get
            Set(ByVal value As AutoZoomMode)
                _autoZoom = value
                Invalidate()
            End Set
        End Property

        Public Property AntialiasDisplay As AntialiasDisplayMode
            Get
                Return _antialias
            End Get
            Set(ByVal value As AntialiasDisplayMode)
                _antialias = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Reads the file into memory, so the file is left free (the caller may delete it).
        ''' A missing file raises FileNotFoundException.</summary>
        Public Sub Open(ByVal fileName As String)
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read), lida As Image = Drawing.Image.FromStream(fs)
                Dim copia As New Bitmap(lida)
                If lida.HorizontalResolution > 0 Then copia.SetResolution(lida.HorizontalResolution, lida.VerticalResolution)
                Image = New AtalaImage(copia)
            End Using
        End Sub

        Public Sub Save(ByVal fileName As String, ByVal encoder As ImageEncoder)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                encoder.Save(fs, _image)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _image Is Nothing Then Return
            Dim bmp = _image.Bitmap
            ' At AutoZoom None the image is drawn at scale 1 with no scroll bars, so any part past
            ' the control's edge stays hidden, whereas Atalasoft's viewer scrolls to it.
            Dim escala As Single = 1
            If _autoZoom = AutoZoomMode.BestFit Then
                escala = Math.Min(ClientSize.Width / CSng(bmp.Width), ClientSize.Height / CSng(bmp.Height))
            End If
            Dim w = bmp.Width * escala, h = bmp.Height * escala
            Dim suave = _antialias = AntialiasDisplayMode.ScaleToGray OrElse
                        (_antialias = AntialiasDisplayMode.ReductionOnly AndAlso escala < 1)
            e.Graphics.InterpolationMode = If(suave, InterpolationMode.HighQualityBicubic, InterpolationMode.NearestNeighbor)
            ' Centred when fitted, from the top left at full size.
            Dim x = If(_autoZoom = AutoZoomMode.BestFit, (ClientSize.Width - w) / 2, 0)
            Dim y = If(_autoZoom = AutoZoomMode.BestFit, (ClientSize.Height - h) / 2, 0)
            e.Graphics.DrawImage(bmp, CSng(x), CSng(y), w, h)
        End Sub
    End Class

End Namespace
