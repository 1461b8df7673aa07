' Lets a user set a new password for the employee whose code is in EmpID, showing that employee's
' name in the current language when the form loads. Saving, by button or F5, runs Validations,
' which requires the two password boxes to match, then UPDATERECORD writes the password and closes
' the form once a row changes. Option Compare Text makes the string comparisons ignore case, so
' "Abc" and "abc" count as matching passwords.
Option Compare Text

Imports System.Data.SqlClient
Imports Classes

Public Class FrmChangePasswordEmp
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Must be set before the form loads, since Load and UPDATERECORD both read it.
    ''' </summary>
    Public EmpID As String = ""


    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Returns False, so the control still receives the key after it is handled here.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If

    End Function
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            UPDATERECORD()
        End If
    End Sub
    Public Function Validations() As Boolean
        Validations = True
        If TxtConfirmPassword.Text <> TxtPassword.Text Then
            MessageBox.Show(Clsmain.GetMsg("ConfirnPasswordN"), Clsmain.GetMsg("HeaderRepN"))
            TxtConfirmPassword.Focus()
            Return False
        Else
        End If
    End Function

    Public Sub UPDATERECORD()
        Dim cnn As New SqlConnection
        cnn.ConnectionString = SqlConstring
        cnn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cnn
        cmd.CommandType = CommandType.Text

        Try

            cmd.CommandText = "Update EmployeesDetails set Passwords=@Passwords" +
                " where EmployeeCode=@EmployeeCode"

            ' Values are filled by index below, so index 0 must stay the employee code.
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Passwords", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input

            ' A non-numeric EmpID makes CInt throw; the empty Catch swallows it and leaves the
            ' form open.
            cmd.Parameters(0).Value = CInt(EmpID)
            cmd.Parameters(1).Value = TxtPassword.Text

            Dim rows As Integer = cmd.ExecuteNonQuery
            ' If no employee matches, no row changes and the form stays open with no message.
            If rows > 0 Then
                Me.Close()
            End If

        Catch ex As Exception

        End Try
        cmd.Dispose()
        cnn.Close()

    End Sub


    Private Sub FrmChangePasswordEmp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any other language setting leaves the name box empty.
        If currentLanguage = "ar-Sa" Then
            TxtUserArb.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameA", "EmployeeCode", EmpID)
        ElseIf currentLanguage = "en-Us" Then
            TxtUserArb.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameE", "EmployeeCode", EmpID)
        End If

    End Sub

    Private Sub FrmChangePasswordEmp_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtPassword.Focus()
    End Sub
End Class
