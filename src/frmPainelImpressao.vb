' Prints a batch of labels onto a sheet template. On load, leTemporario reads the label design
' from temp2.xml, montaGrid lays out flexDados, detalhesEtiqueta fetches the sheet layout from
' tblEtiqueta, and the rows of one of six source forms' grids are copied into flexDados, one row
' per label. The print and preview handlers work out how many sheets are needed and which items go
' on the first sheet. printDocument_PrintPage then draws each item in its cell in millimetres: an
' optional base image, a linear or 2D barcode, optional free text, and a "Demo" overlay when
' Variaveis.BarSerial is empty. The paging fields (Carteira, CordHor, CordVert, ContGrupo,
' ItemIni, ItemFinal) are shared between the handlers and PrintPage, and they carry the position
' from one page to the next.
Imports ABCNetLib
Imports Abcnet2dLib
Imports System.Data
Imports System.Data.OleDb
Imports System.IO

Public Class frmPainelImpressao

    ''' <summary>
    ''' Receives the three tables of temp2.xml: table 0 holds the base image settings, table 1 the
    ''' barcode settings and table 2 the free text settings. Only row 0 of each table is read.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' Filled by leTemporario. PrintPage adds the positions and sizes below straight into
    ''' millimetre page coordinates, and passes each colour triple to Color.FromArgb, which throws
    ''' for any component outside 0 to 255.
    ''' </summary>
    Dim Nome As String
    Dim flg_ImagemBase As Boolean
    Dim flg_Espelhar As Boolean
    Dim CaminhoImagemBase As String
    Dim TipoCod As Integer
    Dim flg_Legenda As Boolean
    Dim FonteLegenda As String
    Dim TamanhoLegenda As Integer
    Dim EstiloLegenda As System.Drawing.FontStyle
    Dim Alinhamento As Integer
    Dim Margem As Integer
    Dim PosLatCod As Double
    Dim PosSupCod As Double
    Dim AlturaCod As Double
    Dim LarguraCod As Double
    Dim ValorExCod As String
    Dim Indicador As Boolean
    Dim Borda As Boolean
    Dim EspessuraBorda As Integer
    Dim flg_TextoLivre As Boolean
    Dim TextoLivreEx As String
    Dim FonteTextoLivre As String
    Dim TamanhoFonteTextoLivre As Integer
    Dim EstiloTextoLivre As System.Drawing.FontStyle
    Dim PosLatTextoLivre As Double
    Dim possuptextolivre As Double
    Dim CorR As Integer
    Dim CorG As Integer
    Dim CorB As Integer
    Dim CorFundoR As Integer
    Dim CorFundoG As Integer
    Dim CorFundoB As Integer
    Dim CorTextoLivreR As Integer
    Dim CorTextoLivreG As Integer
    Dim CorTextoLivreB As Integer
    Dim PosSupImagem As Double
    Dim PosLatImagem As Double
    Dim AlturaImagemPixel As Integer
    Dim LarguraImagemPixel As Integer

    ''' <summary>
    ''' Filled by detalhesEtiqueta from the template row. DistHor and DistVert are multiplied by the
    ''' cell index, so they are the pitch from one label's start to the next, not the gap between
    ''' labels. A DistHor of 0 switches PrintPage to a single-column roll.
    ''' </summary>
    Dim MargemSup As Double
    Dim MargemLat As Double
    Dim DistVert As Double
    Dim DistHor As Double
    Dim Altura As Double
    Dim Largura As Double
    Dim Colunas As Integer
    Dim Fileiras As Integer
    Dim Orientacao As String
    Dim Folha As String
    Dim Etiqueta As Integer
    ''' <summary>
    ''' Number of items on the last sheet; it equals QuantFolha when the items fill the sheets
    ''' exactly.
    ''' </summary>
    Dim UltFolha As Integer
    ''' <summary>
    ''' Scratch page position in millimetres, recomputed for every element drawn.
    ''' </summary>
    Dim ValX As Single
    Dim ValY As Single
    Dim QuantFolha As Integer 'Numero de etiquetas por folha
    Dim Quantidade As Integer 'Quantitativo final de impressao
    Dim Folhas As Single 'Numero de folhas
    Dim Resto As Integer
    Dim ItemIni As Integer 'Item inicial no loop da impressao
    Dim ItemFinal As Integer 'ITem final no loop de impressao
    ''' <summary>
    ''' Highest column index, Colunas - 1; CordHor wraps back to 0 after it.
    ''' </summary>
    Dim UltCordHor As Integer
    ''' <summary>
    ''' 1-based slot of the next item on the current sheet; reaching QuantFolha + 1 ends the sheet.
    ''' The click handlers read it after each page to decide whether to stop.
    ''' </summary>
    Dim Carteira As Integer
    ''' <summary>
    ''' Column (CordHor) and row (CordVert) of the current cell, both 0-based and reset at each new
    ''' sheet.
    ''' </summary>
    Dim CordHor As Integer
    Dim CordVert As Integer
    ''' <summary>
    ''' 1-based number of the sheet being printed, compared against Folhas to tell when the last
    ''' sheet has been reached.
    ''' </summary>
    Dim ContGrupo As Integer
    Dim ColunaIdx As Integer
    ''' <summary>
    ''' Next free row of flexDados while Load copies the source grid.
    ''' </summary>
    Dim LinhaAqui As Integer

    ''' <summary>
    ''' Shared by the print and preview buttons. Its PrintPage event drives all drawing, and the
    ''' paging fields above carry state from one Print call to the next.
    ''' </summary>
    Private WithEvents printDocument As New Printing.PrintDocument



    ''' <summary>
    ''' Loads the label design into the fields. Numeric columns are read as text and normalised: the
    ''' first '.' or ',' found is taken as the stored decimal mark, and each occurrence of it is
    ''' swapped for the current culture's separator before the implicit conversion to Double. So
    ''' "12.5" becomes "12,5" under a comma culture and still yields 12.5.
    ''' </summary>
    Private Sub leTemporario()
        Dim temp As String = (Application.StartupPath & "\" & "temp2.xml")
        ' Starts as Nothing and is not reset between fields, so a value with neither character
        ' keeps the mark found for the previous field; a plain "7" passes through unchanged.
        Dim decimalchar As String = Nothing
        Dim tamanho As Integer
        Dim Variavel As String
        Dim variavel2 As String
        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        ' Separator of the culture that the implicit String-to-Double conversions below use.
        Dim tFormato As String = ci.NumberFormat.NumberDecimalSeparator

        Try
            ' Only a missing file is handled below. The code expects tables 0 to 2 each to have a
            ' row 0 containing every column read here.
            ds.ReadXml(temp)

            Nome = ds.Tables(0).Rows(0)("Nome")
            flg_ImagemBase = ds.Tables(0).Rows(0)("flg_ImagemBase")
            CaminhoImagemBase = ds.Tables(0).Rows(0)("CaminhoImagemBase")
            ' Walks the text one character at a time with 1-based Mid and stops at the first '.'
            ' or ','.
            tamanho = Len(ds.Tables(0).Rows(0)("PosLatImagem"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(0).Rows(0)("PosLatImagem"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(0).Rows(0)("PosLatImagem"), decimalchar, tFormato, 1)
            PosLatImagem = variavel2

            tamanho = Len(ds.Tables(0).Rows(0)("PosSupImagem"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(0).Rows(0)("PosSupImagem"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(0).Rows(0)("PosSupImagem"), decimalchar, tFormato, 1, , )
            PosSupImagem = variavel2
            AlturaImagemPixel = ds.Tables(0).Rows(0)("AlturaImagemPixel")
            LarguraImagemPixel = ds.Tables(0).Rows(0)("LarguraImagemPixel")
            ' The bitmap is loaded here only to prove the file can be opened; PrintPage loads it
            ' again for every label.
            If flg_ImagemBase Then
                Try
                    Dim bmpBitmap1 As Bitmap = Image.FromFile(CaminhoImagemBase)
                Catch ex As FileNotFoundException
                    Dim Msg As String
                    Msg = "Could not find the image file. You can not print this label."
                    MsgBox(Msg, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "Error")
                    Me.Close()
                End Try
            End If

            ' Table 1: barcode type, colours, caption, margin, indicator and bearer settings.
            TipoCod = ds.Tables(1).Rows(0)("TipoCod")
            CorR = ds.Tables(1).Rows(0)("CorR")
            CorG = ds.Tables(1).Rows(0)("CorG")
            CorB = ds.Tables(1).Rows(0)("CorB")
            CorFundoR = ds.Tables(1).Rows(0)("CorFundoR")
            CorFundoG = ds.Tables(1).Rows(0)("CorFundoG")
            CorFundoB = ds.Tables(1).Rows(0)("CorFundoB")
            flg_Legenda = ds.Tables(1).Rows(0)("flg_Legenda")
            FonteLegenda = ds.Tables(1).Rows(0)("FonteLegenda")
            TamanhoLegenda = ds.Tables(1).Rows(0)("TamanhoLegenda")
            ' Stored as the integer value of the FontStyle flags, so combined styles arrive as one
            ' number, such as Bold + Italic = 1 + 2 = 3.
            EstiloLegenda = ds.Tables(1).Rows(0)("EstiloLegenda")
            flg_Espelhar = ds.Tables(1).Rows(0)("flg_Espelhar")
            ' PrintPage maps 0, 1 and 2 to near, centre and far caption alignment; any other value
            ' leaves the control's alignment as it was.
            Alinhamento = ds.Tables(1).Rows(0)("Alinhamento")
            Margem = ds.Tables(1).Rows(0)("Margem")
            tamanho = Len(ds.Tables(1).Rows(0)("PosLatCod"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(1).Rows(0)("PosLatCod"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(1).Rows(0)("PosLatCod"), decimalchar, tFormato, 1, , )
            PosLatCod = variavel2
            tamanho = Len(ds.Tables(1).Rows(0)("PosSupCod"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(1).Rows(0)("PosSupCod"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(1).Rows(0)("PosSupCod"), decimalchar, tFormato, 1, , )
            PosSupCod = variavel2
            tamanho = Len(ds.Tables(1).Rows(0)("AlturaCod"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(1).Rows(0)("AlturaCod"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(1).Rows(0)("AlturaCod"), decimalchar, tFormato, 1, , )
            AlturaCod = variavel2
            tamanho = Len(ds.Tables(1).Rows(0)("LarguraCod"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(1).Rows(0)("LarguraCod"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(1).Rows(0)("LarguraCod"), decimalchar, tFormato, 1, , )
            LarguraCod = variavel2
            ValorExCod = ds.Tables(1).Rows(0)("ValorExCod")
            Indicador = ds.Tables(1).Rows(0)("Indicador")
            Borda = ds.Tables(1).Rows(0)("Borda")
            EspessuraBorda = ds.Tables(1).Rows(0)("EspessuraBorda")

            ' Table 2: free text settings. When flg_TextoLivre is set, montaGrid adds a third
            ' column, and PrintPage draws column 2 of each row with these settings.
            flg_TextoLivre = ds.Tables(2).Rows(0)("flg_TextoLivre")
            TextoLivreEx = ds.Tables(2).Rows(0)("TextoLivreEx")
            CorTextoLivreR = ds.Tables(2).Rows(0)("CorTextoLivreR")
            CorTextoLivreG = ds.Tables(2).Rows(0)("CorTextoLivreG")
            CorTextoLivreB = ds.Tables(2).Rows(0)("CorTextoLivreB")
            FonteTextoLivre = ds.Tables(2).Rows(0)("FonteTextoLivre")
            TamanhoFonteTextoLivre = ds.Tables(2).Rows(0)("TamanhoFonteTextoLivre")
            EstiloTextoLivre = ds.Tables(2).Rows(0)("EstiloTextoLivre")
            tamanho = Len(ds.Tables(2).Rows(0)("PosLatTextoLivre"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(2).Rows(0)("PosLatTextoLivre"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(2).Rows(0)("PosLatTextoLivre"), decimalchar, tFormato, 1, , )
            PosLatTextoLivre = variavel2
            tamanho = Len(ds.Tables(2).Rows(0)("possuptextolivre"))
            For index As Integer = 1 To tamanho
                Variavel = Mid(ds.Tables(2).Rows(0)("possuptextolivre"), index, 1)
                If Variavel = "." Or Variavel = "," Then
                    decimalchar = Variavel
                    Exit For
                End If
            Next
            variavel2 = Replace(ds.Tables(2).Rows(0)("possuptextolivre"), decimalchar, tFormato, 1, , )
            possuptextolivre = variavel2
        Catch ex As FileNotFoundException
            Dim MsgErro As String
            MsgErro = "Unable to open the temporary file. This program will be closed."
            MsgBox(MsgErro, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "Error")
            Variaveis.FlagEtiquetaNova = False
            ' End terminates the whole application immediately, not just this form.
            ds = Nothing
            End
        End Try

    End Sub
    ''' <summary>
    ''' Sets up flexDados with a number column, a barcode column and, only when free text is on, a
    ''' text column. Row 0 becomes the header holding each column's name. Must run after
    ''' leTemporario, which sets flg_TextoLivre.
    ''' </summary>
    Private Sub montaGrid()
        Dim intLoop As Integer
        With flexDados
            If flg_TextoLivre = True Then
                .Cols.Count = 3
            Else
                .Cols.Count = 2
            End If
            With .Cols(0)
                .Name = "Label"
                .DataType = GetType(String)
                .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Width = 50

            End With
            With .Cols(1)
                .Name = "Barcode"
                .DataType = GetType(String)
                .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Width = 100
            End With
            If flg_TextoLivre = True Then
                With .Cols(2)
                    .Name = "Text"
                    .DataType = GetType(String)
                    .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    .Width = 100
                End With
            End If
            For intLoop = 0 To .Cols.Count - 1
                .Item(0, intLoop) = .Cols(intLoop).Name
            Next intLoop
        End With
    End Sub

    ''' <summary>
    ''' Looks up the sheet template named by Nome in tblEtiqueta and copies its layout into the
    ''' fields. OleDb binds ? placeholders by position, so the parameter name given is ignored; any
    ''' change to the query must add one value per ?, in order.
    ''' </summary>
    Private Sub detalhesEtiqueta()
        Cursor.Current = Cursors.WaitCursor
        Dim comando As OleDbCommand
        Dim conn As OleDbConnection = New OleDbConnection(Variaveis.CaminhoDef)

        conn.Open()
        Dim readdados As OleDbDataReader
        Dim sql As String = "Select MargemSup, MargemLat, DistVert, DistHor, Altura, Largura, Colunas, Fileiras, Orientacao, Folha From tblEtiqueta Where Codigo=?"
        Try
            comando = New OleDbCommand(sql, conn)
            ' A Nothing Nome is sent as an empty string, so the parameter always has a value.
            comando.Parameters.AddWithValue("@Codigo", If(Nome, ""))
            readdados = comando.ExecuteReader()

            ' Only the first matching row is read; further rows with the same code are ignored.
            If readdados.Read = False Then
                Dim Msg As String
                Msg = "There is no template registered to this label. You can not print this label."
                MsgBox(Msg, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "Error")
                readdados.Close()
                conn.Close()
                readdados = Nothing
                conn = Nothing
                ds = Nothing
                Me.Close()

            Else
                ' None of these columns may be null, since each is converted implicitly to its
                ' field's type.
                MargemSup = readdados.Item("MargemSup")
                MargemLat = readdados.Item("MargemLat")
                DistVert = readdados.Item("DistVert")
                DistHor = readdados.Item("DistHor")
                Altura = readdados.Item("Altura")
                Largura = readdados.Item("Largura")
                Colunas = readdados.Item("Colunas")
                Fileiras = readdados.Item("Fileiras")
                Orientacao = readdados.Item("Orientacao")
                Folha = readdados.Item("Folha")
                Dim Etiquetas As Integer = Colunas * Fileiras
            End If
        Catch ex As OleDbException
            Dim Msg As String
            Msg = "Could not read the label file."
            MsgBox(Msg, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal + MsgBoxStyle.OKOnly, "Error")
            ' readdados is still Nothing when the failure came before ExecuteReader returned,
            ' hence the guard.
            If readdados IsNot Nothing Then readdados.Close()
            conn.Close()
            readdados = Nothing
            conn = Nothing
            ds = Nothing
            Me.Close()
        End Try
        ' Both error paths have already closed and cleared these objects, so the guards only act
        ' on the success path.
        If readdados IsNot Nothing Then readdados.Close()
        If conn IsNot Nothing Then conn.Close()
        readdados = Nothing
        conn = Nothing
    End Sub


    ''' <summary>
    ''' DrawString at a place in millimetres. Mono's graphics library places text in device units
    ''' whatever the page unit: pixels on the preview's bitmap, but points (1/72 inch) on the
    ''' printer's page, whose DpiX gives the printer's resolution instead. So the text is drawn in
    ''' that unit at the place the millimetres give, where Windows draws it too.
    ''' </summary>
    Private Sub DrawStringMm(ByVal g As Graphics, ByVal texto As String, ByVal fonte As Font, ByVal pincel As Brush, ByVal local As RectangleF)
        ' Preview draws onto a bitmap, whose device unit is the pixel at the graphics' DPI.
        ' Printing uses points, 72 per inch, whatever the printer's DPI.
        Dim previa As Boolean = printDocument.PrintController.IsPreview
        g.PageUnit = If(previa, GraphicsUnit.Pixel, GraphicsUnit.Point)
        ' Device units per millimetre. In a 96 DPI preview, kx = 96 / 25.4 ≈ 3.78, so X = 10 mm
        ' lands at pixel 37.8. On paper, kx = 72 / 25.4 ≈ 2.83, so the same X lands at 28.3
        ' points.
        Dim kx As Single = If(previa, g.DpiX, 72.0F) / 25.4F
        Dim ky As Single = If(previa, g.DpiY, 72.0F) / 25.4F
        g.DrawString(texto, fonte, pincel, New RectangleF(local.X * kx, local.Y * ky, local.Width * kx, local.Height * ky))
        ' Leaves the page in millimetres after every call, which is the unit the rest of PrintPage
        ' draws in.
        g.PageUnit = GraphicsUnit.Millimeter
    End Sub

    ''' <summary>
    ''' Draws one sheet: items ItemIni to ItemFinal, each at the cell given by CordHor and CordVert,
    ''' then advances the paging fields. It never sets ev.HasMorePages, so each printDocument.Print
    ''' call produces a single page, and the callers loop to get further sheets.
    ''' </summary>
    Private Sub printDocument_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles printDocument.PrintPage

        ' All coordinates below, from the template and from temp2.xml, are millimetres.
        ev.Graphics.PageUnit = GraphicsUnit.Millimeter

        ' Rows whose barcode column is empty still take a cell and advance the position below,
        ' leaving that label blank.
        For i As Integer = ItemIni To ItemFinal
            'RELATORIO
            If flexDados.GetData(i, 1) <> "" Then

                ' With no serial set for the linear control, the label is covered by repeated
                ' "Demo" text here and by a hatched rectangle after all elements are drawn.
                If Variaveis.BarSerial = "" Then
                    'Cria fundo

                    ValX = CordHor * DistHor + 0 + (MargemLat - Variaveis.MargemImpressora)
                    ' Every element uses the same cell origin: column index times the horizontal
                    ' pitch, plus the template's side margin, less the printer's own margin. For
                    ' example, CordHor 2, DistHor 50, MargemLat 10 and MargemImpressora 4 give 2 *
                    ' 50 + 0 + 6 = 106 mm. The vertical value here is also shifted down by half
                    ' the barcode height.
                    ValY = CordVert * DistVert + (AlturaCod / 2) + (MargemSup - Variaveis.MargemImpressora)
                    Dim gp As New System.Drawing.Drawing2D.GraphicsPath()
                    ' Rectangle takes whole numbers, so these millimetre values are rounded before
                    ' clipping.
                    Dim rc As New Rectangle(ValX, ValY, Largura, Altura)
                    gp.AddRectangle(rc)

                    ' Clipping to the label keeps the wrapped demo text inside the label's
                    ' rectangle.
                    ev.Graphics.SetClip(gp)
                    Dim demoText As String = "Demo"

                    ' Six doublings give 4 × 2^6 = 256 characters, which is "Demo" 64 times and
                    ' enough to wrap across the label.
                    For j As Integer = 1 To 6
                        demoText = demoText + demoText
                    Next

                    ev.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                    Dim rectTexto As New Rectangle(ValX, ValY, Largura, Altura)
                    DrawStringMm(ev.Graphics, demoText, Me.Font, System.Drawing.Brushes.Black, rectTexto)

                End If
                'Inclui imagem de fundo na etiqueta    
                If flg_ImagemBase = True Then
                    ' Pixel sizes are turned into millimetres at 72 pixels per inch, whatever the
                    ' file's own resolution. A 144-pixel-wide image is drawn 144 × 25.4 / 72 =
                    ' 50.8 mm wide.
                    Dim SRes As Integer
                    SRes = 72
                    ValX = CordHor * DistHor + PosLatImagem + (MargemLat - Variaveis.MargemImpressora)
                    ValY = CordVert * DistVert + PosSupImagem + (MargemSup - Variaveis.MargemImpressora)
                    ' Loaded from disk again for each label; leTemporario only checked that the
                    ' file opens.
                    Dim bmpBitmap1 As Bitmap = Image.FromFile(CaminhoImagemBase)
                    Dim tamanhoImagem As New System.Drawing.SizeF((25.4 * LarguraImagemPixel) / SRes, (25.4 * AlturaImagemPixel / SRes))
                    Dim pointF1 As New System.Drawing.PointF(ValX, ValY)
                    Dim rectangleF1 As New System.Drawing.RectangleF(pointF1, tamanhoImagem)
                    ev.Graphics.DrawImage(bmpBitmap1, rectangleF1)
                End If

                Dim StrAut As String
                Dim Cor As System.Drawing.Color
                'Autentica barcode antes de desenha-lo
                StrAut = g_frmPrincipal.buc(TipoCod)

                ' Screen graphics of picBarCode, used to render the on-form copy of the barcode.
                ' Each branch below disposes it after that render.
                Dim gr As Graphics = picBarCode.CreateGraphics()

                ' Type numbers up to PUltimoCod1D use the linear control BarCode, and higher
                ' numbers use BarCode2D. Both get the same foreground and background colours.
                If TipoCod <= PUltimoCod1D Then
                    BarCode.SerialNo = Variaveis.BarSerial
                    BarCode.Unit = Drawing.GraphicsUnit.Millimeter
                    BarCode.BarcodeWidth = LarguraCod
                    BarCode.BarcodeHeight = AlturaCod
                    BarCode.ForeColor = Drawing.Color.FromArgb(CorR, CorG, CorB)
                    BarCode.BackColor = Drawing.Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)
                Else
                    BarCode2D.SerialNo = Variaveis.BarSerial2
                    BarCode2D.Unit = Drawing.GraphicsUnit.Millimeter
                    ' The 2D control takes whole module sizes, so the millimetre width and height
                    ' are rounded with VB's half-to-even rule: 2.5 becomes 2 and 3.5 becomes 4.
                    Dim igual1 As Integer = LarguraCod
                    Dim igual2 As Integer = AlturaCod
                    BarCode2D.Xunit() = igual1
                    BarCode2D.Ymultiplier() = igual2
                    BarCode2D.ForeColor = Drawing.Color.FromArgb(CorR, CorG, CorB)
                    BarCode2D.BackColor = Drawing.Color.FromArgb(CorFundoR, CorFundoG, CorFundoB)
                End If


                ' Every case below passes its own type number and StrAut to ValCod, and uses the
                ' result as the caption to encode.
                Dim autobars As AutenticarCodigo = New AutenticarCodigo

                ' Cases 0 to 17 configure BarCode, and cases 18 to 24 configure BarCode2D. The
                ' CodeType assigned decides the symbology, not the trailing label. For a type
                ' number outside 0 to 24, the controls keep whatever settings they had from the
                ' previous label.
                Select Case TipoCod

                    Case Is = 0 'EAN8
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.EAN8
                        BarCode.AutoCheckdigit = False
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(0, StrAut)

                    Case Is = 1 'EAN13
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.cUpcae
                        BarCode.AutoCheckdigit = False
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(1, StrAut)

                    Case Is = 2 'Code 128
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Code128auto
                        BarCode.AutoCheckdigit = False
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(2, StrAut)

                    Case Is = 3 'Code 128SSCC
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Code128auto
                        BarCode.AutoCheckdigit = False
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(3, StrAut)

                    Case Is = 4 'Code39
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Code39
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = True
                        BarCode.Caption = autobars.ValCod(4, StrAut)

                    Case Is = 5 'ITF
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Interleaved
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = True
                        BarCode.Caption = autobars.ValCod(5, StrAut)

                    Case Is = 6 'Modificado 17/11/2012
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Code93
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = True
                        BarCode.Caption = autobars.ValCod(6, StrAut)

                    Case Is = 7 'Upcv16
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.SUPP5
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(7, StrAut)

                    Case Is = 8 'UPCA
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.UPCA
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(8, StrAut)

                    Case Is = 9 'UPCA
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.UPCA
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(9, StrAut)

                    Case Is = 10 'UPCA Versao 02
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.UPCA
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(10, StrAut)

                    Case Is = 11 'UPCA
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.UPCA
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(11, StrAut)

                    Case Is = 12 'Code 39 Padrao
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.EAN2
                        BarCode.AutoCheckdigit = False
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(12, StrAut)

                    Case Is = 13 'UPC-E0
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.cPharma
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(13, StrAut)

                    Case Is = 14 'UPC-E1
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.UPCE1
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(14, StrAut)

                    Case Is = 15 'ITF14
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Postnet
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = True
                        BarCode.Caption = autobars.ValCod(15, StrAut)

                    Case Is = 16 'Code 39 Padrao
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Code39Ext
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(16, StrAut)

                    Case Is = 17 'Code 39 Ext
                        BarCode.CodeType = ABCNetLib.Abcnet.bCode.Code39Ext
                        BarCode.AutoCheckdigit = True
                        BarCode.ShowCheckdigit = False
                        BarCode.Caption = autobars.ValCod(17, StrAut)

                    Case Is = 18 'PDF417
                        BarCode2D.StartMode = 0
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.PDF417
                        BarCode2D.Caption = autobars.ValCod(18, StrAut)

                    Case Is = 19 'MicroPDF417
                        BarCode2D.StartMode = 0
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.MicroPDF417
                        BarCode2D.Caption = autobars.ValCod(19, StrAut)

                    Case Is = 20 'QRCode
                        BarCode2D.StartMode = 0
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.QRCode
                        BarCode2D.Caption = autobars.ValCod(20, StrAut)

                    Case Is = 21 'DataMatrix
                        BarCode2D.StartMode = 0
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.DataMatrix
                        BarCode2D.Caption = autobars.ValCod(21, StrAut)

                    Case Is = 22 'DotCode
                        BarCode2D.StartMode = 2
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.DotCode
                        BarCode2D.Caption = autobars.ValCod(22, StrAut)

                    Case Is = 23 'Maxicode
                        BarCode2D.StartMode = 2
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.Maxicode
                        BarCode2D.Caption = autobars.ValCod(23, StrAut)

                    Case Is = 24 'Aztec
                        BarCode2D.StartMode = 0
                        BarCode2D.CodeType = Abcnet2dLib.Abcnet2d.bCode.Aztec
                        BarCode2D.Caption = autobars.ValCod(24, StrAut)

                End Select

                ' Caption text, mirroring, margin, indicators and bearers are set only on the
                ' linear control; the 2D branch sets only mirroring.
                If TipoCod <= PUltimoCod1D Then
                    If flg_Legenda = True Then
                        BarCode.ShowText = True
                        BarCode.Font = New Drawing.Font(FonteLegenda, TamanhoLegenda, EstiloLegenda)
                        Select Case Alinhamento
                            Case Is = 0
                                BarCode.TextAlign = Drawing.StringAlignment.Near
                            Case Is = 1
                                BarCode.TextAlign = Drawing.StringAlignment.Center
                            Case Is = 2
                                BarCode.TextAlign = Drawing.StringAlignment.Far
                        End Select
                    End If

                    If flg_Legenda = False Then
                        BarCode.ShowText = False
                    End If

                    If flg_Espelhar = True Then
                        BarCode.Mirror = True
                    Else
                        BarCode.Mirror = False
                    End If

                    BarCode.MarginSize = Margem
                    If Indicador = True Then
                        BarCode.Indicators = True
                    Else : BarCode.Indicators = False
                    End If

                    ' With bearers off, the size is forced to 0 so a value from an earlier label
                    ' does not carry over.
                    If Borda = True Then
                        BarCode.BothBearers = True
                        BarCode.ExtendBearers = True
                        BarCode.BearerSize = EspessuraBorda
                    Else
                        BarCode.BothBearers = False
                        BarCode.ExtendBearers = False
                        BarCode.BearerSize = 0
                    End If

                    ' Same cell origin as the other elements, offset by the barcode's position
                    ' within the label.
                    ValX = CordHor * DistHor + PosLatCod + (MargemLat - Variaveis.MargemImpressora)
                    ValY = CordVert * DistVert + PosSupCod + (MargemSup - Variaveis.MargemImpressora)
                    Dim pointFA As New System.Drawing.PointF(ValX, ValY)

                    ' This first render only updates the picture box on the form; the page copy is
                    ' rendered again against the printer's graphics below.
                    picBarCode.Image = BarCode.Barcode(gr)
                    gr.Dispose()
                    picBarCode.BackColor = System.Drawing.Color.White
                    ' Drawn at the image's size in millimetres, as Windows does: Mono would take each
                    ' pixel for a millimetre.
                    Dim imgCod As Image = BarCode.Barcode(ev.Graphics)
                    ev.Graphics.DrawImage(imgCod, New RectangleF(pointFA, New SizeF(imgCod.Width * 25.4 / imgCod.HorizontalResolution, imgCod.Height * 25.4 / imgCod.VerticalResolution)))
                Else
                    If flg_Espelhar = True Then
                        BarCode2D.Mirror = True
                    Else
                        BarCode2D.Mirror = False
                    End If

                    ValX = CordHor * DistHor + PosLatCod + (MargemLat - Variaveis.MargemImpressora)
                    ValY = CordVert * DistVert + PosSupCod + (MargemSup - Variaveis.MargemImpressora)
                    Dim pointF2D As New System.Drawing.PointF(ValX, ValY)

                    picBarCode.Image = BarCode2D.Barcode(gr)
                    gr.Dispose()
                    picBarCode.BackColor = System.Drawing.Color.White
                    Dim imgCod2D As Image = BarCode2D.Barcode(ev.Graphics)
                    ' A 2D image of 300 × 300 pixels at 300 DPI is placed 25.4 mm square; at 600
                    ' DPI it would be 12.7 mm.
                    ev.Graphics.DrawImage(imgCod2D, New RectangleF(pointF2D, New SizeF(imgCod2D.Width * 25.4 / imgCod2D.HorizontalResolution, imgCod2D.Height * 25.4 / imgCod2D.VerticalResolution)))

                End If

                'Inclui Texto Livre

                If flg_TextoLivre = True Then
                    ' StrAut is reused here to hold the free text from column 2 of the current
                    ' row.
                    StrAut = flexDados.GetData(i, 2)
                    ValX = CordHor * DistHor + PosLatTextoLivre + (MargemLat - Variaveis.MargemImpressora)
                    ValY = CordVert * DistVert + possuptextolivre + (MargemSup - Variaveis.MargemImpressora)
                    Dim pointFAA As New System.Drawing.PointF(ValX, ValY)

                    Dim fonteTexto As System.Drawing.Font
                    Dim cor1 As System.Drawing.SolidBrush

                    ' Sized in points, so TamanhoFonteTextoLivre keeps its meaning whether the
                    ' page unit is millimetres or the device unit DrawStringMm switches to.
                    fonteTexto = New Drawing.Font(FonteTextoLivre, TamanhoFonteTextoLivre, EstiloTextoLivre, GraphicsUnit.Point)
                    cor1 = New System.Drawing.SolidBrush(Drawing.Color.FromArgb(CorTextoLivreR, CorTextoLivreG, CorTextoLivreB))

                    ' A zero-size layout rectangle gives DrawString only a starting point, with no
                    ' box to wrap the text in.
                    DrawStringMm(ev.Graphics, StrAut, fonteTexto, cor1, New RectangleF(pointFAA, SizeF.Empty))

                End If

                If Variaveis.BarSerial = "" Then
                    'Cria fundo

                    ValX = CordHor * DistHor + 0 + (MargemLat - Variaveis.MargemImpressora)
                    ValY = CordVert * DistVert + (AlturaCod / 2) + (MargemSup - Variaveis.MargemImpressora)

                    ' Cor is never assigned, so it is Color.Empty, whose alpha is 0. Only the
                    ' crossing lines in the barcode colour cover the label, and the content stays
                    ' visible between them.
                    Dim br As New System.Drawing.Drawing2D.HatchBrush(Drawing2D.HatchStyle.DiagonalCross, Drawing.Color.FromArgb(CorR, CorG, CorB), Cor)
                    Dim rc As New Rectangle(ValX, ValY, Largura, Altura)
                    ev.Graphics.FillRectangle(br, rc)
                End If


            End If

            ' This also runs for empty rows, so every grid row uses up one slot on the sheet.
            Carteira = Carteira + 1
            ' Sheet full. Example with 2 columns × 3 rows (QuantFolha 6) and 14 items: Folhas is 3
            ' and UltFolha is 2. After item 6, ContGrupo becomes 2 and the range 7–12. After item
            ' 12, ContGrupo becomes 3, the last sheet, so the range is 13–14.
            If Carteira = QuantFolha + 1 Then
                'Encontrado final da folha
                Carteira = 1
                ContGrupo = ContGrupo + 1
                CordHor = 0
                CordVert = 0
                ItemIni = ItemFinal + 1
                If ContGrupo = Folhas Then
                    'Esta na ultima folha
                    If UltFolha > 1 Then

                        ' The last sheet holds only the remaining UltFolha items.
                        ItemFinal = ItemIni + UltFolha - 1
                    Else : ItemFinal = ItemIni
                    End If
                Else : ItemFinal = ItemIni + QuantFolha - 1
                End If
                ' Returning here ends the page even if the loop has items left; the next Print
                ' call starts from the new ItemIni with the position reset.
                Exit Sub
            End If


            ' Cells fill left to right and wrap to the next row after column UltCordHor. With 3
            ' columns the order is (0,0), (1,0), (2,0), (0,1).
            If DistHor <> 0 Then
                'Contador horizontal
                CordHor = CordHor + 1
                CordVert = CordVert

                If CordHor > UltCordHor Then
                    CordHor = 0
                    CordVert = CordVert + 1
                End If
            Else 'Bobina continua
                ' A horizontal pitch of 0 means a continuous roll: one label per row, always in
                ' column 0.
                CordHor = 0
                CordVert = CordVert + 1
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Returns the printer's paper size of the requested kind, or the printer's first listed size
    ''' when it offers none of that kind.
    ''' </summary>
    Private Function GetPaperSize(ByVal ps As Printing.PrinterSettings, _
     ByVal Kind As Printing.PaperKind) As Printing.PaperSize
        Dim p As Printing.PaperSize
        For Each p In ps.PaperSizes
            If p.Kind = Kind Then
                Return p
            End If
        Next
        Return ps.PaperSizes.Item(0)
    End Function

    ''' <summary>
    ''' Order matters: leTemporario supplies Nome and flg_TextoLivre, which montaGrid and
    ''' detalhesEtiqueta need, before the source grid is copied.
    ''' </summary>
    Private Sub frmPainelImpressao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_frmPainelImpressao = Me
        Me.Width = 436
        Me.Height = 363

        Dim String1 As String
        Dim String2 As String
        Cursor.Current = Cursors.WaitCursor

        leTemporario()
        montaGrid()
        detalhesEtiqueta()

        ' The copied grid is shown read-only, so what will be printed cannot be edited here.
        flexDados.Enabled = False

        Dim ItFim As Integer

        ' PTipoImpressao picks which source form's flexGrid supplies the rows, and Rows.Count - 1
        ' skips its header row. For any other value, ItFim stays 0 and nothing is copied.
        Select Case PTipoImpressao
            Case Is = 1
                ItFim = g_frmImpSeqEanNovo.flexGrid.Rows.Count - 1
            Case Is = 2
                ItFim = g_frmImpArquivoNovo.flexGrid.Rows.Count - 1
            Case Is = 3
                ItFim = g_frmImpQuant.flexGrid.Rows.Count - 1
            Case Is = 4
                ItFim = g_frmImpSeqOutrosNovo.flexGrid.Rows.Count - 1
            Case Is = 5
                ItFim = g_frmImpSeqAnatelNovo.flexGrid.Rows.Count - 1
            Case Is = 6
                ItFim = g_frmImpSeqEan128.flexGrid.Rows.Count - 1
        End Select

        Dim AddLinha As Integer 'Numero de linhas que devem ser acrescentadas por ID pois cada elemento tem uma variavel

        Dim ItemCod As Integer
        Dim ItemCont As Integer
        Dim aqui As Integer
        Dim Cont As Integer 'Controla o numero de barcodes
        ItemCont = 1
        LinhaAqui = 1
        Cont = 1
        AddLinha = 0

        Dim linha As Integer

        ' Each source row has a copy count in column 0 and the barcode text in column 1. A row
        ' with text is written to flexDados that many times; an empty row becomes one numbered
        ' blank row.
        For linha = 1 To ItFim
            Select Case PTipoImpressao
                Case Is = 1
                    ' AddLinha adds back the increments that blank rows made to ItemCont, so the
                    ' While below still runs exactly the row's count. For example, after one blank
                    ' row and then a row with count 3, ItemCont is 2 and ItemCod is 3 + 1 = 4, so
                    ' rows are written for ItemCont 2, 3 and 4.
                    ItemCod = g_frmImpSeqEanNovo.flexGrid.GetData(linha, 0) + AddLinha
                    String1 = g_frmImpSeqEanNovo.flexGrid.GetData(linha, 1)
                Case Is = 2
                    ItemCod = g_frmImpArquivoNovo.flexGrid.GetData(linha, 0) + AddLinha
                    String1 = g_frmImpArquivoNovo.flexGrid.GetData(linha, 1)
                Case Is = 3
                    ItemCod = g_frmImpQuant.flexGrid.GetData(linha, 0) + AddLinha
                    String1 = g_frmImpQuant.flexGrid.GetData(linha, 1)
                Case Is = 4
                    ItemCod = g_frmImpSeqOutrosNovo.flexGrid.GetData(linha, 0) + AddLinha
                    String1 = g_frmImpSeqOutrosNovo.flexGrid.GetData(linha, 1)
                Case Is = 5
                    ItemCod = g_frmImpSeqAnatelNovo.flexGrid.GetData(linha, 0) + AddLinha
                    String1 = g_frmImpSeqAnatelNovo.flexGrid.GetData(linha, 1)
                Case Is = 6
                    ItemCod = g_frmImpSeqEan128.flexGrid.GetData(linha, 0) + AddLinha
                    String1 = g_frmImpSeqEan128.flexGrid.GetData(linha, 1)

            End Select

            ' String2 is read only when free text is on, matching the third column montaGrid
            ' created.
            If String1 <> "" Then
                If flg_TextoLivre = True Then
                    Select Case PTipoImpressao
                        Case Is = 1
                            String2 = g_frmImpSeqEanNovo.flexGrid.GetData(linha, 2)
                        Case Is = 2
                            String2 = g_frmImpArquivoNovo.flexGrid.GetData(linha, 2)
                        Case Is = 3
                            String2 = g_frmImpQuant.flexGrid.GetData(linha, 2)
                        Case Is = 4
                            String2 = g_frmImpSeqOutrosNovo.flexGrid.GetData(linha, 2)
                        Case Is = 5
                            String2 = g_frmImpSeqAnatelNovo.flexGrid.GetData(linha, 2)
                        Case Is = 6
                            String2 = g_frmImpSeqEan128.flexGrid.GetData(linha, 2)

                    End Select


                End If

                ' Each pass writes the current row and then adds a new one, so the grid always
                ' ends with one spare empty row.
                While ItemCont <= ItemCod
                    flexDados.SetData(LinhaAqui, 0, LinhaAqui)
                    flexDados.SetData(LinhaAqui, 1, String1)
                    If flg_TextoLivre = True Then
                        flexDados.SetData(LinhaAqui, 2, String2)
                    End If

                    ItemCont = ItemCont + 1
                    flexDados.Rows.Add()
                    LinhaAqui = LinhaAqui + 1
                End While
                ' Resets both counters for the next source row.
                ItemCont = 1
                AddLinha = 0
            Else
                flexDados.SetData(LinhaAqui, 0, LinhaAqui)
                ItemCont = ItemCont + 1
                flexDados.Rows.Add()
                LinhaAqui = LinhaAqui + 1
                AddLinha = AddLinha + 1
            End If
        Next linha
        ' Drops the spare row left by the last Rows.Add, so Rows.Count - 1 equals the number of
        ' labels to print.
        aqui = flexDados.Rows.Count
        flexDados.Rows.Remove(aqui - 1)
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Chooses paper and orientation from the template and shows the print dialog. It then computes
    ''' paging and calls Print once per sheet, while PrintPage advances the paging fields between
    ''' calls.
    ''' </summary>
    Private Sub cmdImprimir_Click(sender As System.Object, e As System.EventArgs) Handles cmdImprimir.Click

        Dim pkCustom As System.Drawing.Printing.PaperKind

        Dim p As System.Drawing.Printing.PrinterSettings
        Dim PrintDialog1 As New PrintDialog()


        ' A paper name other than A4, A5 or Letter leaves pkCustom at its default 0, which is
        ' PaperKind.Custom.
        Select Case Folha
            Case Is = "A4"
                pkCustom = Printing.PaperKind.A4
            Case Is = "A5"
                pkCustom = Printing.PaperKind.A5
            Case Is = "Letter"
                pkCustom = Printing.PaperKind.Letter
        End Select
        printDocument.DefaultPageSettings.PaperSize = GetPaperSize(printDocument.PrinterSettings, pkCustom)

        If Orientacao = "L" Then
            printDocument.DefaultPageSettings.Landscape = True
        Else
            printDocument.DefaultPageSettings.Landscape = False
        End If

        With PrintDialog1
            .AllowSomePages = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .ShowNetwork = True
            .ShowHelp = False
            .Document = printDocument
        End With
        Cursor.Current = Cursors.WaitCursor
        Dim dlgresult As DialogResult = PrintDialog1.ShowDialog()

        If dlgresult = Windows.Forms.DialogResult.OK Then
            p = printDocument.DefaultPageSettings.PrinterSettings

            ' Quantidade excludes the header row. With 14 items and 6 per sheet, 14 / 6 = 2.33 and
            ' the remainder 2 rounds Folhas up to 3, and the last sheet gets 14 − 2 × 6 = 2 items.
            QuantFolha = Fileiras * Colunas
            Quantidade = flexDados.Rows.Count - 1
            Folhas = Quantidade / QuantFolha
            Resto = Quantidade Mod QuantFolha

            If Resto <> 0 Then
                Folhas = Int(Folhas) + 1
                UltFolha = (Quantidade - (Folhas - 1) * QuantFolha)
            Else
                UltFolha = QuantFolha
            End If

            ' The first sheet covers items 1 up to the smaller of QuantFolha and Quantidade.
            ItemIni = 1

            If Quantidade = 1 Then
                ItemFinal = 1
            Else
                If Quantidade < QuantFolha Then
                    ItemFinal = Quantidade
                Else : ItemFinal = ItemIni + QuantFolha - 1
                End If
            End If

            UltCordHor = Colunas - 1

            ' Every paging field is reset here, so an earlier preview run does not shift where
            ' printing starts.
            Carteira = 1
            CordHor = 0
            CordVert = 0
            ContGrupo = 1
            ' The loop stops in one of two ways. PrintPage may move ContGrupo past the last sheet,
            ' which happens when the last sheet is exactly full, or the last sheet may use all its
            ' UltFolha slots. With no rows, Folhas is 0, so the loop body never runs.
            While ContGrupo <> Folhas + 1
                If ContGrupo = Folhas And Carteira = UltFolha + 1 Then
                    Exit While
                End If
                printDocument.Print()
            End While

        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdSair_Click(sender As System.Object, e As System.EventArgs) Handles cmdSair.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the same paging state as cmdImprimir, without showing the print dialog, and opens a
    ''' preview of the document.
    ''' </summary>
    Private Sub cmdPreview_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreview.Click
        Dim pkCustom As System.Drawing.Printing.PaperKind

        Dim p As System.Drawing.Printing.PrinterSettings
        Dim PrintDialog1 As New PrintDialog()
        Dim PrintPreview As PrintPreviewDialog = New PrintPreviewDialog
        ' Any run-time error in this handler is skipped, and execution continues with the next
        ' statement.
        On Error Resume Next


        Select Case Folha
            Case Is = "A4"
                pkCustom = Printing.PaperKind.A4
            Case Is = "A5"
                pkCustom = Printing.PaperKind.A5
            Case Is = "Letter"
                pkCustom = Printing.PaperKind.Letter
        End Select
        printDocument.DefaultPageSettings.PaperSize = GetPaperSize(printDocument.PrinterSettings, pkCustom)


        If Orientacao = "L" Then
            printDocument.DefaultPageSettings.Landscape = True
        Else
            printDocument.DefaultPageSettings.Landscape = False
        End If

        With PrintDialog1
            .AllowSomePages = False
            .AllowPrintToFile = False
            .AllowSelection = False
            .ShowNetwork = True
            .ShowHelp = False
            .Document = printDocument
        End With

        Cursor.Current = Cursors.WaitCursor

        p = printDocument.DefaultPageSettings.PrinterSettings

        QuantFolha = Fileiras * Colunas
        Quantidade = flexDados.Rows.Count - 1
        Folhas = Quantidade / QuantFolha
        Resto = Quantidade Mod QuantFolha

        If Resto <> 0 Then
            Folhas = Int(Folhas) + 1
            UltFolha = (Quantidade - (Folhas - 1) * QuantFolha)
        Else
            UltFolha = QuantFolha
        End If

        ItemIni = 1

        If Quantidade = 1 Then
            ItemFinal = 1
        Else
            If Quantidade < QuantFolha Then
                ItemFinal = Quantidade
            Else : ItemFinal = ItemIni + QuantFolha - 1
            End If
        End If

        UltCordHor = Colunas - 1

        Carteira = 1
        CordHor = 0
        CordVert = 0
        ContGrupo = 1
        While ContGrupo <> Folhas + 1

            If ContGrupo = Folhas And Carteira = UltFolha + 1 Then
                Exit While
            End If

            ' Items are removed from the highest index down so each removal leaves the lower
            ' indexes unchanged; index 1 is kept. The cast relies on Controls(1) being the
            ' preview's ToolStrip.
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(11)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(10)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(9)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(8)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(7)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(6)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(5)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(4)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(3)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(2)
            CType(PrintPreview.Controls(1), ToolStrip).Items.RemoveAt(0)

            PrintPreview.ShowIcon = False
            ' Mono's preview leaves its own print controller on the document, and Print would
            ' then print nothing: the document gets its controller back after the preview.
            Dim controle As Printing.PrintController = printDocument.PrintController
            PrintPreview.Document = printDocument
            PrintPreview.ShowDialog()
            printDocument.PrintController = controle
            ' Leaves after one preview. The dialog runs the document once, and since PrintPage
            ' ends each run after one page, the preview holds a single sheet.
            Exit While
        End While

        Cursor.Current = Cursors.Default
    End Sub
End Class
