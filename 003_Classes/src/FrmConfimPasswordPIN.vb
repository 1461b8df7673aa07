''' <summary>
''' Re-checks the logged-in user's password and reports the result in the public field P: 1 on a
''' match and 0 otherwise. The Save button, F5 and Enter in the password box all run the same check,
''' while Exit and Escape close the form with P set to 0.
''' </summary>
Public Class FrmConfimPasswordPIN
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Result flag for the code that opened the form; it stays 0 unless a matching password was
    ''' entered.
    ''' </summary>
    Public P As Integer = 0
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        P = 0
        Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                P = 0
                Me.Close()
            Else
            End If
        End If
    End Function
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Decrypts the stored value looked up for ModClasses.UserLoginID and compares it with the
        ' typed text exactly as entered, without trimming.
        Dim Pass As String = ClsEncr_Descr.Decrypt(Clsmain.GetEnter4("UsersData", "UserDocPassword", "UserID", ModClasses.UserLoginID))
        If Pass = TxtPassword.Text Then
            P = 1
            Close()
        Else
            ' On a mismatch the form stays open and focus returns to the password box so the user
            ' can try again.
            P = 0
            TxtPassword.Focus()
        End If
    End Sub
    Private Sub FrmConfimPasswordPIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub BtnSave_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyUp

    End Sub

    Private Sub TxtPassword_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPassword.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.Enter
                BTNSAVEANDUPDATERECORD()

            Case Else
        End Select
    End Sub

    Private Sub TxtPassword_TextChanged(sender As Object, e As EventArgs) Handles TxtPassword.TextChanged

    End Sub

End Class
