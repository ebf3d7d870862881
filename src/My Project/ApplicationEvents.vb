Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            System.Windows.Forms.Application.AddMessageFilter(New ClosedWindowFilter)
        End Sub

        ''' <summary>
        ''' Under Mono a screen that sets its MDI parent in Load leaves its first window behind; once the
        ''' screen is closed, that window's messages reach a disposed form (a mouse move ended the program,
        ''' a paint came back without end). Such a window is destroyed and its message dropped.
        ''' </summary>
        Private Class ClosedWindowFilter
            Implements IMessageFilter

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                Dim control As Control = Control.FromHandle(m.HWnd)
                If control Is Nothing OrElse Not control.IsDisposed Then Return False
                Dim window As New NativeWindow
                window.AssignHandle(m.HWnd)
                window.DestroyHandle()
                Return True
            End Function
        End Class
    End Class
End Namespace
