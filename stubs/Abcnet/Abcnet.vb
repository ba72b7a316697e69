' Stand-in for the linear barcode component AbcnetLib.Abcnet. The bars come from ZXing.Net's
' one-dimensional writers; Code 11, which has none there, is encoded here with its C and K
' check digits. The image is BarcodeWidth × BarcodeHeight in Unit, at the resolution of the
' Graphics given to Barcode (the device it is for), which the image carries: MarginSize blank at
' either side, bearer bars BearerSize bar modules thick, and the caption in Font under the bars
' when ShowText.
Imports System.ComponentModel
Imports ZXing
Imports ZXing.Common
Imports Abcnet2dLib.Classes

Namespace AbcnetLib

    Public Class Abcnet
        Inherits Component

        ''' <summary>
        ''' The program's linear entries. Every name it uses has the number its DimensaoEtiqueta
        ''' writes for that entry, and each number is drawn as that entry's symbology.
        ''' </summary>
        Public Enum bCode
            ' Code 39
            cUpca = 0
            pharmacode = 0
            bcUPCA = 0
            EAN8 = 0
            ' Code 39 full ASCII
            cUpcae = 1
            pharmacode_TS = 1
            bcEAN13 = 1
            ' Interleaved 2 of 5
            cEan13 = 4
            bcEAN13plus2 = 4
            Code128auto = 4
            ' EAN 8
            cPzn = 15
            ean13_I25 = 15
            bcITF = 15
            Code39 = 15
            ' EAN 13
            c2of5 = 12
            EAN13 = 12
            bcSUPP2plus5 = 12
            Interleaved = 12
            ' UPC A
            cItf = 18
            UPCE = 18
            bcOnecode = 18
            Code93 = 18
            ' Code 11
            c3of9 = 37
            MSI = 37
            bcPDF417 = 37
            SUPP5 = 37
            ' Code 128 (set chosen by a leading Í, Î or Ï)
            c128 = 8
            Code_128 = 8
            bcCode128 = 8
            UPCA = 8
            Code128 = 8
            ' Codabar
            cPostnet = 2
            EAN_8 = 2
            bcCode39Ext = 2
            EAN2 = 2
            ' Code 93
            cPharma = 6
            codabar = 6
            bcCode39 = 6
            ' Code 93 full ASCII
            cMsi = 7
            Code_39 = 7
            bcCode93Ext = 7
            UPCE1 = 7
            ' ITF-14 (EAN 14 / DUN 14)
            cCodabar = 40
            PostNet = 40
            bcI2of5 = 40
            ' GS1-128 (EAN 128)
            cCode11 = 9
            Interleaved_25 = 9
            bcCodabarB = 9
            Code39Ext = 9
        End Enum

        Private Const Basico39 As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%"

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Caption As String = ""
        Public Property CodeType As bCode = bCode.Code128
        Public Property Unit As GraphicsUnit = GraphicsUnit.Millimeter
        Public Property BarcodeWidth As Single = 36
        Public Property BarcodeHeight As Single = 16
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.White
        Public Property ShowText As Boolean = True
        Public Property Font As Font = New Font("Arial", 10.0F)
        Public Property TextAlign As StringAlignment = StringAlignment.Center
        Public Property Mirror As Boolean
        ''' <summary>Blank at the left and at the right, in Unit.</summary>
        Public Property MarginSize As Single
        ''' <summary>Thickness of the bearer bars, in bar modules; 0 draws none.</summary>
        Public Property BearerSize As Single
        ''' <summary>Bearers above and below the bars (else above only; ITF-14 then gets its box).</summary>
        Public Property BothBearers As Boolean
        ''' <summary>Bearers run over the margins to the image edges.</summary>
        Public Property ExtendBearers As Boolean
        ''' <summary>Light margin marks ("&lt;", "&gt;") beside an EAN or UPC caption.</summary>
        Public Property Indicators As Boolean
        ''' <summary>Adds a missing check digit (EAN, UPC, ITF-14, Interleaved 2 of 5, Code 11 C/K).</summary>
        Public Property AutoCheckdigit As Boolean
        ''' <summary>The caption shows the check digits.</summary>
        Public Property ShowCheckdigit As Boolean
        ''' <summary>Wide to narrow ratio of the Code 11 elements.</summary>
        Public Property BarRatio As Single = 2.5F
        ''' <summary>Size in pixels of the last image drawn.</summary>
        Public Property ImageWidth As Single
        Public Property ImageHeight As Single
        ''' <summary>0 when the last drawing succeeded, else 1 with the reason in Status.</summary>
        Public Property ErrorCode As Integer
        Public Property Status As String = ""
        ' Kept as set and checked by nothing.
        Public Property SerialNo As String = ""
        ' Kept as the designers set them; the drawing does not use them.
        Public Property CodeTypeValue As Integer
        Public Property BorderWidth As Single
        Public Property Extra1 As Boolean
        Public Property Extra2 As Boolean
        Public Property Orientation As Integer
        Public Property Reduction As Integer
        Public Property String2 As String = ""
        Public Property Xunit As Single

        ''' <summary>
        ''' Draws Caption as CodeType into a new BarcodeWidth × BarcodeHeight image for the device
        ''' of g. Data the symbology cannot take gives a blank image and sets ErrorCode and Status.
        ''' </summary>
        Public Function Barcode(ByVal g As Graphics) As Image
            Dim dpi As Single = Matriz2D.Resolucao(g)
            Dim px As Single = Matriz2D.PixelsPorUnidade(Unit, dpi)
            Dim w As Integer = Math.Max(1, CInt(Math.Round(BarcodeWidth * px)))
            Dim h As Integer = Math.Max(1, CInt(Math.Round(BarcodeHeight * px)))
            Dim bmp As Bitmap = Matriz2D.NovaImagem(w, h, dpi, BackColor)
            ImageWidth = w
            ImageHeight = h
            ErrorCode = 0
            Status = ""
            Dim texto As String = ""
            Dim barras As BitMatrix
            Try
                barras = Codificar(texto)
            Catch ex As Exception
                ErrorCode = 1
                Status = ex.Message
                Return bmp
            End Try

            Dim margem As Single = MarginSize * px
            Dim x0 As Single = margem
            Dim x1 As Single = w - margem
            Dim orla As Single = BearerSize * (x1 - x0) / barras.Width
            ' ITF-14 with a single bearer setting gets the bearer box its standard asks for.
            Dim caixa As Boolean = orla > 0 AndAlso Not BothBearers AndAlso CInt(CodeType) = 40
            If caixa Then
                x0 += orla
                x1 -= orla
            End If
            Dim alturaTexto As Single = 0
            If ShowText AndAlso texto <> "" Then alturaTexto = Font.GetHeight(dpi)
            Dim topo As Single = orla
            Dim base As Single = h - alturaTexto - If(BothBearers OrElse caixa, orla, 0)

            Using gr As Graphics = Graphics.FromImage(bmp), pincel As New SolidBrush(ForeColor)
                If Mirror Then gr.Transform = Matriz2D.Espelho(w)
                If base > topo Then
                    Matriz2D.Pintar(gr, barras, x0, topo, (x1 - x0) / barras.Width, base - topo, pincel)
                End If
                If orla > 0 Then
                    Dim esq As Single = If(ExtendBearers OrElse caixa, 0, margem)
                    Dim larg As Single = If(ExtendBearers OrElse caixa, w, w - 2 * margem)
                    gr.FillRectangle(pincel, esq, 0, larg, orla)
                    If BothBearers OrElse caixa Then gr.FillRectangle(pincel, esq, base, larg, orla)
                    If caixa Then
                        gr.FillRectangle(pincel, 0, 0, orla, base + orla)
                        gr.FillRectangle(pincel, w - orla, 0, orla, base + orla)
                    End If
                End If
                If alturaTexto > 0 Then
                    ' The font's points at the image's resolution, in pixels.
                    Using formato As New StringFormat(), letra As New Font(Font.FontFamily, Font.SizeInPoints * dpi / 72.0F, Font.Style, GraphicsUnit.Pixel)
                        formato.Alignment = TextAlign
                        formato.FormatFlags = StringFormatFlags.NoWrap
                        gr.DrawString(texto, letra, pincel, New RectangleF(x0, h - alturaTexto, Math.Max(1, x1 - x0), alturaTexto), formato)
                    End Using
                End If
            End Using
            Return bmp
        End Function

        ''' <summary>
        ''' The bars of Caption as CodeType, one row of modules without quiet zone; texto gets
        ''' the caption to show. Throws when the symbology cannot take the data.
        ''' </summary>
        Private Function Codificar(ByRef texto As String) As BitMatrix
            Dim dados As String = If(Caption, "")
            Dim dicas As New Dictionary(Of EncodeHintType, Object)
            dicas(EncodeHintType.MARGIN) = 0
            Dim formato As BarcodeFormat
            texto = dados
            If dados = "" Then Throw New ArgumentException("No data to encode.")
            Select Case CInt(CodeType)
                Case 0
                    Exige(dados, Basico39)
                    formato = BarcodeFormat.CODE_39
                Case 1
                    ' The writer writes the characters outside the basic set as full ASCII pairs.
                    Exige(dados, Nothing)
                    formato = BarcodeFormat.CODE_39
                Case 4
                    Exige(dados, "0123456789")
                    If AutoCheckdigit Then
                        dados &= Mod10(dados)
                        If dados.Length Mod 2 = 1 Then dados = "0" & dados
                    End If
                    If ShowCheckdigit Then texto = dados
                    formato = BarcodeFormat.ITF
                Case 15
                    texto = ComVerificador(dados, 8)
                    formato = BarcodeFormat.EAN_8
                Case 12
                    texto = ComVerificador(dados, 13)
                    formato = BarcodeFormat.EAN_13
                Case 18
                    texto = ComVerificador(dados, 12)
                    formato = BarcodeFormat.UPC_A
                Case 40
                    texto = ComVerificador(dados, 14)
                    formato = BarcodeFormat.ITF
                Case 37
                    Return Code11(dados, texto)
                Case 8
                    ' A leading Í, Î or Ï forces set A, B or C; without one the writer chooses.
                    Dim conjunto As Integer = "ÍÎÏ".IndexOf(dados(0))
                    If conjunto >= 0 Then
                        dicas(EncodeHintType.FORCE_CODE_SET) = "ABC".Substring(conjunto, 1)
                        dados = dados.Substring(1)
                        texto = dados
                        If dados = "" Then Throw New ArgumentException("No data to encode.")
                    End If
                    formato = BarcodeFormat.CODE_128
                Case 2
                    formato = BarcodeFormat.CODABAR
                Case 6
                    Exige(dados, Basico39)
                    formato = BarcodeFormat.CODE_93
                Case 7
                    Exige(dados, Nothing)
                    formato = BarcodeFormat.CODE_93
                Case 9
                    ' GS1-128: FNC1 first; the (AI) brackets are shown, not encoded; Ì is FNC1.
                    texto = dados.Replace("Ì", "")
                    dados = dados.Replace("(", "").Replace(")", "").Replace("Ì", ChrW(&HF1))
                    dicas(EncodeHintType.GS1_FORMAT) = True
                    formato = BarcodeFormat.CODE_128
                Case Else
                    Throw New ArgumentException("Unknown code type " & CInt(CodeType) & ".")
            End Select
            Return New MultiFormatWriter().encode(dados, formato, 0, 0, dicas)
        End Function

        ''' <summary>Throws unless every character is in permitidos (Nothing: ASCII).</summary>
        Private Shared Sub Exige(ByVal dados As String, ByVal permitidos As String)
            For Each c As Char In dados
                If If(permitidos Is Nothing, AscW(c) > 127, permitidos.IndexOf(c) < 0) Then
                    Throw New ArgumentException("The character '" & c & "' cannot be encoded in this symbology.")
                End If
            Next
        End Sub

        ''' <summary>The GS1 modulo 10 check digit of a string of digits.</summary>
        Private Shared Function Mod10(ByVal digitos As String) As String
            Dim soma As Integer = 0
            Dim peso As Integer = 3
            For i As Integer = digitos.Length - 1 To 0 Step -1
                soma += (AscW(digitos(i)) - 48) * peso
                peso = 4 - peso
            Next
            Return CStr((10 - soma Mod 10) Mod 10)
        End Function

        ''' <summary>
        ''' The n digits of an EAN, UPC or ITF-14 code: n - 1 digits get their check digit when
        ''' AutoCheckdigit; n digits must carry the right one. texto gets the caption.
        ''' </summary>
        Private Function ComVerificador(ByRef dados As String, ByVal n As Integer) As String
            Exige(dados, "0123456789")
            If dados.Length = n - 1 AndAlso AutoCheckdigit Then
                dados &= Mod10(dados)
            ElseIf dados.Length <> n Then
                Throw New ArgumentException("This symbology takes " & (n - 1) & " digits and its check digit.")
            ElseIf Mod10(dados.Substring(0, n - 1)) <> dados.Substring(n - 1) Then
                Throw New ArgumentException("Wrong check digit.")
            End If
            Dim texto As String = If(ShowCheckdigit, dados, dados.Substring(0, n - 1))
            If Indicators AndAlso n = 8 Then texto = "< " & texto & " >"
            If Indicators AndAlso n = 13 Then texto &= " >"
            Return texto
        End Function

        ''' <summary>
        ''' Code 11: start, the characters, C (and K for ten characters or more) when
        ''' AutoCheckdigit, stop; each character is five elements, narrow or wide (BarRatio), with
        ''' a narrow gap after it. The modules are half a narrow element wide.
        ''' </summary>
        Private Function Code11(ByVal dados As String, ByRef texto As String) As BitMatrix
            Const Simbolos As String = "0123456789-"
            ' Per character, bar-space-bar-space-bar, 1 = wide; the last entry is start/stop.
            Dim larguras() As String = {"00001", "10001", "01001", "11000", "00101", "10100", "01100", "00011", "10010", "10000", "00100", "00110"}
            Exige(dados, Simbolos)
            If AutoCheckdigit Then
                dados &= Code11Verificador(dados, 10)
                If dados.Length >= 11 Then dados &= Code11Verificador(dados, 9)
            End If
            If ShowCheckdigit Then texto = dados
            Dim largo As Integer = Math.Max(3, CInt(Math.Round(2 * BarRatio)))
            Dim elementos As New List(Of Integer)
            Dim sequencia As New List(Of Integer)
            sequencia.Add(11)
            For Each c As Char In dados
                sequencia.Add(Simbolos.IndexOf(c))
            Next
            sequencia.Add(11)
            For Each s As Integer In sequencia
                For Each e As Char In larguras(s)
                    elementos.Add(If(e = "1"c, largo, 2))
                Next
                elementos.Add(2)
            Next
            elementos.RemoveAt(elementos.Count - 1)
            Dim m As New BitMatrix(elementos.Sum(), 1)
            Dim x As Integer = 0
            For i As Integer = 0 To elementos.Count - 1
                For k As Integer = 1 To elementos(i)
                    If i Mod 2 = 0 Then m(x, 0) = True
                    x += 1
                Next
            Next
            Return m
        End Function

        ''' <summary>Code 11 check character: weights 1 to maxPeso from the right, modulo 11.</summary>
        Private Shared Function Code11Verificador(ByVal dados As String, ByVal maxPeso As Integer) As String
            Dim soma As Integer = 0
            Dim peso As Integer = 1
            For i As Integer = dados.Length - 1 To 0 Step -1
                soma += "0123456789-".IndexOf(dados(i)) * peso
                peso = If(peso = maxPeso, 1, peso + 1)
            Next
            Return "0123456789-".Substring(soma Mod 11, 1)
        End Function

    End Class

End Namespace
