' Shows any unhandled exception's message in a critical message box, then keeps the application
' running instead of closing it.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox(e.Exception.Message, MsgBoxStyle.Critical, "SYSTEM ERROR")
            ' False keeps the application open after the message box closes.
            e.ExitApplication = False
        End Sub

    End Class


End Namespace
