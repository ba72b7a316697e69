' Stand-in for the encoders of Atalasoft.Imaging.Codec (dotImage): ImageEncoder, JpegEncoder,
' PngEncoder and PcxEncoder. JPEG and PNG go through System.Drawing's codecs; PCX is written here
' (version 5, 24-bit as three 8-bit planes, run-length encoded).
Imports System.Drawing.Imaging
Imports System.IO

Namespace Atalasoft.Imaging.Codec

    Public MustInherit Class ImageEncoder
        Friend MustOverride Sub Save(ByVal destino As Stream, ByVal imagem As AtalaImage)
    End Class

    Public Class JpegEncoder
        Inherits ImageEncoder
        Private ReadOnly Qualidade As Integer

        Public Sub New(ByVal quality As Integer)
            Qualidade = quality
        End Sub

        Friend Overrides Sub Save(ByVal destino As Stream, ByVal imagem As AtalaImage)
            Dim codec = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
            Using params As New EncoderParameters(1)
                params.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(Qualidade))
                imagem.Bitmap.Save(destino, codec, params)
            End Using
        End Sub
    End Class

    Public Class PngEncoder
        Inherits ImageEncoder

        Friend Overrides Sub Save(ByVal destino As Stream, ByVal imagem As AtalaImage)
            imagem.Bitmap.Save(destino, ImageFormat.Png)
        End Sub
    End Class

    Public Class PcxEncoder
        Inherits ImageEncoder

        Friend Overrides Sub Save(ByVal destino As Stream, ByVal imagem As AtalaImage)
            Dim bmp = imagem.Bitmap
            Dim w = bmp.Width, h = bmp.Height
            Dim bytesPorLinha = w + (w And 1)       ' each plane line holds an even number of bytes
            Dim cab(127) As Byte
            cab(0) = &HA : cab(1) = 5 : cab(2) = 1 : cab(3) = 8
            PoeWord(cab, 8, w - 1) : PoeWord(cab, 10, h - 1)
            PoeWord(cab, 12, CInt(bmp.HorizontalResolution)) : PoeWord(cab, 14, CInt(bmp.VerticalResolution))
            cab(65) = 3
            PoeWord(cab, 66, bytesPorLinha) : PoeWord(cab, 68, 1)
            destino.Write(cab, 0, cab.Length)

            Dim dados = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Dim linha(dados.Stride - 1) As Byte
            Dim plano(bytesPorLinha - 1) As Byte
            Try
                For y = 0 To h - 1
                    Runtime.InteropServices.Marshal.Copy(dados.Scan0 + y * dados.Stride, linha, 0, dados.Stride)
                    For p = 0 To 2                   ' red, green, blue; the bitmap holds B, G, R
                        For x = 0 To w - 1
                            plano(x) = linha(x * 3 + 2 - p)
                        Next
                        Rle(destino, plano)
                    Next
                Next
            Finally
                bmp.UnlockBits(dados)
            End Try
        End Sub

        Private Shared Sub PoeWord(ByVal b() As Byte, ByVal pos As Integer, ByVal v As Integer)
            b(pos) = CByte(v And &HFF)
            b(pos + 1) = CByte((v >> 8) And &HFF)
        End Sub

        ''' <summary>A run of 2 to 63 equal bytes, or one byte of &HC0 or more, is a count byte
        ''' (&HC0 + count) then the byte; any other single byte is written as it is.</summary>
        Private Shared Sub Rle(ByVal destino As Stream, ByVal b() As Byte)
            Dim i = 0
            While i < b.Length
                Dim n = 1
                While i + n < b.Length AndAlso n < 63 AndAlso b(i + n) = b(i)
                    n += 1
                End While
                If n > 1 OrElse b(i) >= &HC0 Then destino.WriteByte(CByte(&HC0 Or n))
                destino.WriteByte(b(i))
                i += n
            End While
        End Sub
    End Class

End Namespace
