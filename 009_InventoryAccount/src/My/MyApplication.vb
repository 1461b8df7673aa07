Namespace My

    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active.
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Any exception here is caught, so the splash screen and login form still appear.
            Try
                Dim ClsCls As New Classes.ClsClasses
                Dim ClsEnDec As New Classes.ClsEncr_Descr
                Dim ClsReg As New Classes.ClsRegisteration

                ' Check langugage
                If CStr(ClsCls.GetRegValue(ClsCls.GetApplicationName, "Lang")) = "" Then
                    ' Storing the default makes later launches take the Else branch and read the
                    ' saved value back.
                    ClsCls.SetCommCurrentUserVar(ClsCls.GetApplicationName, "Lang", "ar-Sa")
                    ' ChangeUICulture switches only the resource language; number and date
                    ' formatting still follow the unchanged current culture.
                    My.Application.ChangeUICulture("ar-Sa")
                    currentLanguage = "ar-Sa"
                Else
                    My.Application.ChangeUICulture(CStr(ClsCls.GetRegValue(ClsCls.GetApplicationName, "Lang")))
                    currentLanguage = CStr(ClsCls.GetRegValue(ClsCls.GetApplicationName, "Lang"))
                End If

                ClsReg.SetInformationDemo()
            Catch ex As Exception
            End Try
        End Sub

    End Class

End Namespace
