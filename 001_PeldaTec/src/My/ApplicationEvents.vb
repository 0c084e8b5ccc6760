Namespace My

    'Events of the application framework: an error that no handler catches is shown, and the program goes on.
    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Telerik.WinControls.RadMessageBox.Show(e.Exception.Message, "Fehler")
            e.ExitApplication = False
        End Sub
    End Class
End Namespace
