' Reports an exception that escapes the application's code in a critical message box, showing its
' message and stack trace, then closes the program.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox("An unexpected error has occurred: " & vbLf & e.Exception.Message & vbLf & e.Exception.StackTrace & vbLf & vbLf & " TimeLeft will close now.", MsgBoxStyle.Critical)
            ' MsgBox is modal, so this runs after the user dismisses it, ending the application
            ' instead of letting it continue.
            e.ExitApplication = True
        End Sub

    End Class

End Namespace
