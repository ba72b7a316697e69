Imports System.Security.Cryptography
Imports System.drawing
Imports Abcnet2dLib
Imports System.Drawing.Bitmap

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private Sub cmdFonte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFonte.Click, cmdFonteTextoLivre.Click

        Dim fDialog As New FontDialog
        Dim varFontStyle As FontStyle = FontStyle.Regular
        Dim local As System.Drawing.Font
        Dim vTamanhoFonte As Single
        ' cmdFonte sets the caption's font and cmdFonteTextoLivre the free text's.
        Dim fonte As Control = If(sender Is cmdFonteTextoLivre, FontEditTexto, FontEditFonte)
        Dim tamanho As NumericUpDown = If(sender Is cmdFonteTextoLivre, numTamanhoFonteTexto, numTamanhoFonte)

        With fDialog
            .ShowColor = False
            .AllowScriptChange = False
            ' Open the dialog on the current font.
            .Font = fonte.Font
        End With

        If fDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If fDialog.Font.Bold Then varFontStyle = varFontStyle Or FontStyle.Bold
            If fDialog.Font.Italic Then varFontStyle = varFontStyle Or FontStyle.Italic
            If fDialog.Font.Underline Then varFontStyle = varFontStyle Or FontStyle.Underline
            If fDialog.Font.Strikeout Then varFontStyle = varFontStyle Or FontStyle.Strikeout
            vTamanhoFonte = fDialog.Font.Size
            ' The editor previews the typeface at a fixed 10 points; the chosen size goes to
            ' its size box instead.
            local = New Font(fDialog.Font.Name, 10, varFontStyle)
            fonte.Text = fDialog.Font.Name
            ' The Single size converts to Decimal and must lie within the control's Minimum and
            ' Maximum, or the assignment throws.
            tamanho.Value = vTamanhoFonte
            fonte.Font = local
        End If
        ' This runs whether or not the dialog was confirmed.
        If Variaveis.FlagChamaDimensao = True Then
            IntDimensao()
        End If
    End Sub

End Class

''' <summary>
''' Call StartTimer, then StopTimer, before reading ElapsedTime; only StopTimer updates period.
''' </summary>
Public Class HiResTimer
    ' The high-resolution performance counter, read through Stopwatch: on Windows it reads this
    ' same counter, and it also runs where there is no kernel32.dll (Mono).
    Private Shared Function QueryPerformanceCounter(ByRef lpPerformanceCount As LARGE_INTEGER) As Integer
        Return Partes(Stopwatch.GetTimestamp(), lpPerformanceCount)
    End Function
    Private Shared Function QueryPerformanceFrequency(ByRef lpFrequency As LARGE_INTEGER) As Integer
        Return Partes(Stopwatch.Frequency, lpFrequency)
    End Function
    Private Shared Function Partes(ByVal valor As Long, ByRef li As LARGE_INTEGER) As Integer
        li.lowpart = BitConverter.ToInt32(BitConverter.GetBytes(valor), 0)
        li.highpart = CInt(valor >> 32)
        Return 1
    End Function
    Private Structure LARGE_INTEGER
        Public lowpart As Int32
        Public highpart As Int32
    End Structure

    Private period As Double = 0
    Private startTime As Double = 0
    Private timerFrequency As Double = 0

    Dim bhasHiResCounter As Boolean = False

    ' Constructor to get the timer's frequency.
    Public Sub New()
        Dim time_frequency As LARGE_INTEGER
        Dim result As Long

        ' Get the timer frequency.
        time_frequency = New LARGE_INTEGER()
        result = QueryPerformanceFrequency(time_frequency)
        If result = 0 Then
            ' A high-resolution counter does not exist.
        Else
            ' A high-resolution counter exists.
            ' Save the timer's frequency.
            bhasHiResCounter = True
            timerFrequency = time_frequency.lowpart
            ' Rebuild the 64-bit count as highpart * 2^32 + lowpart, e.g. highpart 1, lowpart 5
            ' gives 4294967301.
            timerFrequency += time_frequency.highpart * CLng(2 ^ 32)
        End If
    End Sub


    Public Sub StartTimer()
        Dim time As LARGE_INTEGER
        Dim result As Long
        ' Get the start time.
        time = New LARGE_INTEGER()
        result = QueryPerformanceCounter(time)

        startTime = time.lowpart
        startTime += time.highpart * CLng(2 ^ 32)
    End Sub


    Public Sub StopTimer()
        Dim time As LARGE_INTEGER
        Dim result As Long

        ' Get the stop time.
        time = New LARGE_INTEGER()
        result = QueryPerformanceCounter(time)

        Dim stopTime As Double = time.lowpart
        stopTime += time.highpart * CLng(2 ^ 32)

        ' Calculate the elapsed time.
        period = stopTime - startTime
    End Sub


    Public ReadOnly Property ElapsedTime() As Double
        Get
            ' Ticks divided by ticks per second gives seconds, e.g. 5,000,000 / 10,000,000 = 0.5.
            ' With no counter, timerFrequency stays 0 and Double division yields NaN or Infinity
            ' rather than throwing.
            Return period / timerFrequency
        End Get
    End Property


    Public ReadOnly Property HasHiResCounter() As Boolean
        Get
            Return bhasHiResCounter
        End Get
    End Property

    Public ReadOnly Property Frequency() As Double
        Get
            Return timerFrequency
        End Get
    End Property
End Class
