' The splash window that My.Application shows while the login window loads.
Public NotInheritable Class SCProject
    Private Sub SCProject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblVersion.Text = My.Application.Info.Version.ToString
    End Sub
End Class
