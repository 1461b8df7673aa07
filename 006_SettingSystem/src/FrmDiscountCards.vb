' Edits the loyalty and discount settings kept in the SettingSystem table. On load the form picks
' a default pay-point type and then fills its controls from the first row read. Saving writes
' every control back in one parameterised UPDATE and closes the form when at least one row
' changed. Key handling, per-field filters and Leave checks keep the inputs numeric and within
' range before they reach the save.
Imports System.Data.SqlClient

Public Class FrmDiscountCards
    Private Sub FrmDiscountCards_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Set before loading so the spinner has a value if no row is read or the load fails; this
        ' also raises SelectedItemChanged, which disables the password box because index 0 is not
        ' 2.
        DuTypePayPoint.SelectedIndex = 0

        ShowSetting()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click


        SAVERECORDSETTING()
    End Sub
    ''' <summary>
    ''' Enter becomes Tab so the user steps through fields. F5 saves only while the save button is
    ''' enabled, and Escape closes only while the exit button is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If (keyData = (Keys.Return)) Then
            SendKeys.Send("{TAB}")
        ElseIf (keyData = (Keys.F5)) Then
            If BtnSave.Enabled = True Then SAVERECORDSETTING() Else Exit Function
        ElseIf (keyData = (Keys.Escape)) Then
            If BtnExit.Enabled = True Then Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Any exception is caught and ignored, so controls not yet filled keep their current values.
    ''' </summary>
    Function ShowSetting()
        Try
            Dim MyConnection As New SqlConnection

            MyConnection.ConnectionString = SqlConstring

            Dim MyCommand As New SqlCommand
            MyCommand.Connection = MyConnection
            MyConnection.Open()
            MyCommand.CommandText = "select * from SettingSystem"

            Dim Myreader As SqlDataReader
            Myreader = MyCommand.ExecuteReader
            ' Only the first row the reader returns is shown; with no rows every control stays as
            ' it was.
            If Myreader.Read Then
                TxtPer.Text = Val(Myreader("DisPercent").ToString)
                ' Val drops anything after the number, and the result is rounded to two places,
                ' e.g. 150.256 shows as 150.26.
                TxtAmount.Text = Math.Round(Val(Myreader("MinAmount").ToString), 2)
                TxtPointNo.Text = Val(Myreader("DisPoint").ToString)
                ' The column text such as "True" is converted to Boolean; an empty value throws,
                ' so the later fields stay unfilled.
                ChSMSSend.Checked = Myreader("SendSMSCusto").ToString
                TxtLetter.Text = Myreader("LetterPoint").ToString
                TxtCloseOrder.Text = Myreader("CashierUnder").ToString
                ' The stored number is converted from text to the spinner index, so it must fall
                ' within the spinner's items.
                DuTypePayPoint.SelectedIndex = Myreader("TypePayPoint").ToString
                TxtPassword.Text = Myreader("PassWordUser").ToString
                TxtPerCashBack.Text = Val(Myreader("DisPercentCashBack").ToString)
            End If
            Myreader.Close()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function

    Sub SAVERECORDSETTING()

        Dim MyConnection As New SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        Dim mycommand As New SqlCommand
        mycommand.Connection = MyConnection
        mycommand.CommandType = CommandType.Text
        Try
            mycommand.Parameters.Clear()

            ' With no WHERE clause the update applies to every row of SettingSystem.
            mycommand.CommandText = "Update SettingSystem Set TypeCardNo=@TypeCardNo,StatsCardNo=@StatsCardNo,DisPercent=@DisPercent,MinAmount=@MinAmount," _
            & "DisPoint=@DisPoint,CashierUnder=@CashierUnder,SendSMSCusto=@SendSMSCusto,LetterPoint=@LetterPoint,TypePayPoint=@TypePayPoint,PassWordUser=@PassWordUser,DisPercentCashBack=@DisPercentCashBack"
            mycommand.Parameters.Add("@TypeCardNo", SqlDbType.Int).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@StatsCardNo", SqlDbType.Int).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@DisPercent", SqlDbType.Float).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@MinAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@DisPoint", SqlDbType.Float).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@CashierUnder", SqlDbType.NText).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@SendSMSCusto", SqlDbType.Bit).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@LetterPoint", SqlDbType.NText).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@TypePayPoint", SqlDbType.Int).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@PassWordUser", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            mycommand.Parameters.Add("@DisPercentCashBack", SqlDbType.Float).Direction = ParameterDirection.Input

            ' The parameters are filled by position, so this order must match the Add calls above;
            ' both card fields are always written as 0.
            mycommand.Parameters(0).Value = 0
            mycommand.Parameters(1).Value = 0
            ' Val reads only the leading number, so "12.5%" saves 12.5 and text with no leading
            ' digits saves 0.
            mycommand.Parameters(2).Value = Val(TxtPer.Text)
            mycommand.Parameters(3).Value = Val(TxtAmount.Text)
            mycommand.Parameters(4).Value = Val(TxtPointNo.Text)
            mycommand.Parameters(5).Value = TxtCloseOrder.Text
            mycommand.Parameters(6).Value = ChSMSSend.Checked
            mycommand.Parameters(7).Value = TxtLetter.Text
            mycommand.Parameters(8).Value = DuTypePayPoint.SelectedIndex
            mycommand.Parameters(9).Value = TxtPassword.Text
            mycommand.Parameters(10).Value = Val(TxtPerCashBack.Text)

            ' The form closes only when the update changed a row; if no row changed or an
            ' exception occurred, it stays open with the user's input.
            Dim RowAffect As Integer = mycommand.ExecuteNonQuery
            If RowAffect > 0 Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        mycommand.Dispose()
        MyConnection.Close()
    End Sub

    ''' <summary>
    ''' Lets digits, the decimal point, backspace and "%" through and suppresses every other key,
    ''' including in the password box.
    ''' </summary>
    Private Sub TxtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmount.KeyPress, TxtPer.KeyPress, TxtPointNo.KeyPress, TxtPassword.KeyPress, TxtPerCashBack.KeyPress
        If (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
        ElseIf (Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = Asc(vbBack)) Then
        ElseIf (Asc(e.KeyChar) = Asc("%")) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtPer_Leave(sender As Object, e As EventArgs) Handles TxtPer.Leave
        ' A percentage above 100 is reset to 0 when focus leaves, e.g. 150 becomes 0 while 100 is
        ' kept.
        If Val(TxtPer.Text) > 100 Then
            TxtPer.Text = 0
        End If
    End Sub

    Private Sub ChSMSSend_CheckedChanged(sender As Object, e As EventArgs) Handles ChSMSSend.CheckedChanged
        If ChSMSSend.Checked = True Then
            TxtLetter.Focus()
        End If
    End Sub

    Private Sub DUStatusCard_SelectedItemChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DuTypePayPoint_SelectedItemChanged(sender As Object, e As EventArgs) Handles DuTypePayPoint.SelectedItemChanged
        Try
            ' Only pay-point type index 2 needs a password, so the box is enabled and focused for
            ' it and disabled for every other index.
            If DuTypePayPoint.SelectedIndex = 2 Then
                TxtPassword.Enabled = True
                TxtPassword.Focus()
            Else
                TxtPassword.Enabled = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtPassword_Leave(sender As Object, e As EventArgs) Handles TxtPassword.Leave
        If DuTypePayPoint.SelectedIndex = 2 Then
            ' For type 2 an empty or blank password pulls focus back to the box.
            If TxtPassword.Text.Trim = "" Then
                TxtPassword.Focus()

            End If
        End If
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    Private Sub TxtPerCashBack_TextChanged(sender As Object, e As EventArgs) Handles TxtPerCashBack.TextChanged
    End Sub

    Private Sub TxtPerCashBack_Leave(sender As Object, e As EventArgs) Handles TxtPerCashBack.Leave
        ' Applies the same limit as the discount percentage: a value above 100 becomes 0 when
        ' focus leaves.
        If Val(TxtPerCashBack.Text) > 100 Then
            TxtPerCashBack.Text = 0
        End If
    End Sub
End Class
