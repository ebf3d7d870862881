Namespace My

    Partial Friend Class MyApplication

        ' Under Mono a screen that has just closed itself can still be handed a window message and fail on its
        ' disposed handle; that alone doesn't end the program. Any other failure still does.
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = Not TypeOf e.Exception Is ObjectDisposedException
        End Sub
    End Class
End Namespace
