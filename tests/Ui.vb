Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread with a message loop, as the program runs on its main thread,
''' and closes every modal window (MsgBox, dialogs) that the code under test opens, noting its
''' caption and text in Fechados, so that no test waits on a window nobody can click.
''' A test that must answer a dialog itself sets Responder: it gets each modal form first and
''' returns True when it has dealt with it.
''' </summary>
Friend Module Ui
    Private Marshal As Control
    Public ReadOnly Fechados As New List(Of String)
    Public Responder As Func(Of Form, Boolean)

    ''' <summary>
    ''' The main window as a run of the program builds it: a run starts with FlagChamaDimensao off
    ''' (Load turns it on once it has drawn), whatever a form before this one left.
    ''' </summary>
    Public Function NovoPrincipal() As frmPrincipal
        FlagChamaDimensao = False
        Return New frmPrincipal
    End Function

    Public Sub Run(ByVal acao As Action)
        If Marshal Is Nothing Then
            Dim pronto As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    Marshal = New Control
                                    Marshal.CreateControl()
                                    Dim handle = Marshal.Handle
                                    Dim tm As New Windows.Forms.Timer With {.Interval = 250}
                                    AddHandler tm.Tick, AddressOf FechaDialogos
                                    tm.Start()
                                    pronto.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            pronto.WaitOne()
        End If
        Marshal.Invoke(acao)
    End Sub

    Private ReadOnly Vistos As New Dictionary(Of Form, Date)

    Private Sub FechaDialogos(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal Then Continue For
            ' Mono's file dialogs make thumbnails of the folder's images in a thread that locks up
            ' or fails when the dialog is answered meanwhile: a file dialog is answered a second
            ' after it opened, or after the last answer given to it.
            If TemLista(f) Then
                If Not Vistos.ContainsKey(f) Then Vistos(f) = Date.Now
                If Date.Now - Vistos(f) < TimeSpan.FromSeconds(1) Then Continue For
            End If
            If Responder IsNot Nothing AndAlso Responder(f) Then
                Vistos(f) = Date.Now
                Continue For
            End If
            Fechados.Add(f.Text & ": " & TextoDe(f))
            f.Close()
        Next
    End Sub

    Private Function TemLista(ByVal c As Control) As Boolean
        Return TypeOf c Is ListView OrElse c.Controls.Cast(Of Control)().Any(AddressOf TemLista)
    End Function

    ''' <summary>The message of a MsgBox (Mono keeps it in a field), else the form's labels.</summary>
    Public Function TextoDe(ByVal f As Form) As String
        Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If campo IsNot Nothing Then Return CStr(campo.GetValue(f))
        Return String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text))
    End Function
End Module
