' Stand-in for the synchronisation run with the branches' publishing server (a server that
' commands other machines, which can't be had here): it says so and closes.
Public Class Synchroniz
    Private Sub Synchroniz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblStatus.Text = "Synchronisation with the publishing server is not available on this machine."
    End Sub
End Class
