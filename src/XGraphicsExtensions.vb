Imports System.IO
Imports System.Runtime.CompilerServices
Imports PdfSharp.Drawing

''' <summary>
''' The served PDFsharp draws no System.Drawing image: this hands the bitmap to XImage as a PNG
''' stream, so that gPDF.DrawImage(bmSource1, 10, 10) places it on the page at the bitmap's own
''' resolution (a point is 1/72 inch), which the PNG does not carry.
''' </summary>
Module XGraphicsExtensions
    <Extension()>
    Public Sub DrawImage(ByVal gfx As XGraphics, ByVal imagem As Bitmap, ByVal x As Double, ByVal y As Double)
        Dim fluxo As New MemoryStream
        imagem.Save(fluxo, Imaging.ImageFormat.Png)
        fluxo.Position = 0
        gfx.DrawImage(XImage.FromStream(fluxo), x, y, imagem.Width * 72 / imagem.HorizontalResolution, imagem.Height * 72 / imagem.VerticalResolution)
    End Sub
End Module
