' Checks how the program starts and how it reads and keeps the printer margin in conf.xml. Each
' test runs the main window on the UI thread through Ui. Ui.Responder answers start dialogs such
' as frmSelecao, and Ui.Fechados lists the messages seen. The two margin tests rewrite conf.xml,
' so each copies its bytes first and writes them back in Finally.
Imports System.Globalization
Imports System.Threading

''' <summary>
''' The start of the program (licence file, start dialogs) and the printer margin kept in conf.xml.
''' </summary>
Public Class InicioTests

    ''' <summary>
    ''' The conf.xml beside the program, shared by the margin tests.
    ''' </summary>
    Private Shared ReadOnly Conf As String = Path.Combine(Application.StartupPath, "conf.xml")

    <Fact>
    Public Sub StartWithTheShippedConfIsTheDemo()
        ' These are set to non-empty values so that the asserts below show the start cleared them.
        BarSerial = "x"
        BarSerial2 = "y"
        Ui.Fechados.Clear()
        Ui.Run(Sub()
                   Dim p = Ui.NovoPrincipal()
                   p.Show()
                   Assert.Equal("", BarSerial)
                   Assert.Equal("", BarSerial2)
                   Assert.EndsWith("Demo Version", p.Text)
                   p.Close()
               End Sub)
        ' No message beginning with Error was recorded during the start.
        Assert.DoesNotContain(Ui.Fechados, Function(s) s.StartsWith("Error"))
    End Sub

    <Fact>
    Public Sub ChoosingLabelAtTheStartGivesLabelMode()
        Dim clicado As Boolean = False
        Ui.Responder = Function(f As Form)
                           Dim sel = TryCast(f, frmSelecao)
                           If sel Is Nothing Then Return False
                           ' Clicked once, from the dialog's own message loop, as a user would.
                           If Not clicado Then sel.BeginInvoke(Sub() sel.cmdEtiqueta.PerformClick())
                           ' Later calls for the same dialog still return True without clicking
                           ' again.
                           clicado = True
                           Return True
                       End Function
        Try
            Ui.Run(Sub()
                       Dim p = Ui.NovoPrincipal()
                       p.Show()
                       Assert.Equal(1, FlagTipoTrabalho)
                       ' Label mode shows in the flag, in a filled template list and in the status
                       ' strip.
                       Assert.NotEqual(0, p.cboModeloEtiqueta.Items.Count)
                       Assert.Equal("Mode: Label", p.lblStripTipo.Text)
                       p.Close()
                   End Sub)
        Finally
            Ui.Responder = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub MarginReadsWithPointOrComma()
        Dim original As Byte() = File.ReadAllBytes(Conf)
        Try
            Ui.Run(Sub()
                       Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
                       Dim p = Ui.NovoPrincipal()
                       Try
                           For Each nome As String In {"en-US", "pt-BR"}
                               ' Both separators are tried under a point culture and a comma
                               ' culture, four cases in all, and each must read 2.5.
                               Thread.CurrentThread.CurrentCulture = New CultureInfo(nome)
                               For Each texto As String In {"2,5", "2.5"}
                                   File.WriteAllText(Conf, "<Configuracao><Margem>" & texto & "</Margem></Configuracao>")
                                   ' Reset before each read, so a value left from the last case
                                   ' cannot pass.
                                   MargemImpressora = 0
                                   p.LerMargem()
                                   Assert.Equal(2.5, MargemImpressora)
                               Next
                           Next
                       Finally
                           ' The thread's culture is put back even if an assert fails.
                           Thread.CurrentThread.CurrentCulture = cultura
                           p.Dispose()
                       End Try
                   End Sub)
        Finally
            File.WriteAllBytes(Conf, original)
        End Try
    End Sub

    <Fact>
    Public Sub PrintPropertiesMarginIsWhatLerMargemReads()
        Dim original As Byte() = File.ReadAllBytes(Conf)
        Try
            Ui.Run(Sub()
                       MargemImpressora = 0
                       Dim prop As New frmPropriedades
                       prop.Show()
                       prop.numMargem.Value = 3.5D
                       prop.cmdOk.PerformClick()
                       ' Reset after Ok, so 3.5 can only come from what LerMargem reads.
                       MargemImpressora = 0
                       Dim p = Ui.NovoPrincipal()
                       p.LerMargem()
                       Assert.Equal(3.5, MargemImpressora)
                       p.Dispose()
                   End Sub)
        Finally
            File.WriteAllBytes(Conf, original)
        End Try
    End Sub
End Class
