Namespace My

    ' The following events are available for MyApplication:
    '
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' ErroGeral shows the report in frmErroGeral and exits.
            e.ExitApplication = False
            g_frmPrincipal.ErroGeral(e.Exception.ToString)
        End Sub

    End Class

End Namespace
