' The demo notice FrmLogin shows after a good login while the copy is not registered.
Public Class FrmDemoWarning
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsReg As New Classes.ClsRegisteration

    Private Sub FrmDemoWarning_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Clsmain.GetMsg("DemoN")
        LblDemo.Text = ClsReg.GetCountDemo()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
