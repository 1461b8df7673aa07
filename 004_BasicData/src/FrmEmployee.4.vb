' Saves an employee's work periods and validates and prepares the employee form before it is
' saved. SAVERECORDPERIOD reads the period grid DataGridView2 and writes its rows to the
' EmployessPeriod table, either for the code in TxtEmployeeCode or, after LoadEmployees, for every
' row of Tb1. Validations calls TestLanguege first to fill defaulted fields. It then checks the
' fields in a fixed order, stops at the first failure, and creates or updates the ledger account
' only once every earlier check has passed. The two GotFocus handlers switch the keyboard language
' for the Arabic and English name boxes.
Imports Classes
Imports System.Data.SqlClient

Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TS selects the scope: "O" rewrites the periods of the employee in TxtEmployeeCode, "A"
    ''' rewrites them for every employee in Tb1, and any other value writes nothing. The function
    ''' has no Return, so callers receive Nothing.
    ''' </summary>
    Public Function SAVERECORDPERIOD(ByVal TS As String)
        Dim cmd As New SqlCommand
        Dim salesConnection As New SqlClient.SqlConnection
        salesConnection.ConnectionString = SqlConstring
        ' The connection opens outside the Try, so a failure to open reaches the caller instead of
        ' being absorbed below.
        salesConnection.Open()

        cmd.Connection = salesConnection

        cmd.CommandType = CommandType.Text
        Dim Rows As Integer
        ' The Catch is empty. Any error stops the save with no message and skips BTNENABLEDTRUE,
        ' LoadAttandance and Beep. No transaction wraps the statements, so deletes and inserts
        ' that already ran stay committed.
        Try
            If TS = "O" Then
                cmd.Parameters.Clear()
                ' Deleting the employee's existing periods first makes each save a full
                ' replacement, so saving twice does not duplicate rows.
                cmd.CommandText = "Delete from  EmployessPeriod where EmployeeCode =@EmployeeCode"
                cmd.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
                Rows = cmd.ExecuteNonQuery()
                ' Removes the delete's single @EmployeeCode so that the insert's parameters start
                ' again at index 0.
                cmd.Parameters.Clear()

                cmd.CommandText = "Insert into EmployessPeriod (PeriodID,FromTime,ToTime,Hourse,EmployeeCode,PeriodNo,HourseAll,AveBouns,AveAbsen,AveLeat,MuLeat,FromTime24,ToTime24,minutes,DayID) Values (@PeriodID,@FromTime,	@ToTime,@Hourse,@EmployeeCode,@PeriodNo,@HourseAll,@AveBouns,@AveAbsen,@AveLeat,@MuLeat,@FromTime24,@ToTime24,@minutes,@DayID)"
                ' These parameters are filled later by position, not by name. Index 0 is @PeriodID
                ' and index 14 is @DayID, so the Add order must match every Parameters(n)
                ' assignment below.
                cmd.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Hourse", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@PeriodNo", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@HourseAll", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AveBouns", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AveAbsen", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AveLeat", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MuLeat", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@FromTime24", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ToTime24", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@minutes", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@DayID", SqlDbType.Int).Direction = ParameterDirection.Input


                ' Holds the slot length in whole minutes as a string; the Integer result below is
                ' converted implicitly.
                Dim houNU As String = "0"
                Dim StrTimeFROM As String = ""
                Dim StrTimeToDate As String = ""

                ' Each grid row can hold two time slots, FromTime1/ToTime1 and FromTime2/ToTime2.
                ' Each filled slot becomes one insert.
                For Each row As DataGridViewRow In DataGridView2.Rows
                    ' VB's And evaluates both sides. A cell whose Value is Nothing raises an
                    ' exception here, which ends the whole save through the empty Catch.
                    If (row.Cells("FromTime1").Value.ToString <> "" And row.Cells("ToTime1").Value.ToString <> "") Then
                        ' "__:__:__" is the unfilled input mask, so a slot left blank in the mask
                        ' is skipped like an empty one.
                        If (row.Cells("FromTime1").Value.ToString <> "__:__:__" And row.Cells("ToTime1").Value.ToString <> "__:__:__") Then
                            Dim FromTime As Date = CDate(row.Cells("FromTime1").Value.ToString)

                            Dim ToTime As Date = CDate(row.Cells("ToTime1").Value.ToString)

                            ' Time-only strings given to CDate all fall on the same default date,
                            ' so subtracting them gives plain time-of-day differences.
                            Dim TimeEndtoday As Date = CDate("23:59:59")

                            Dim TimeStartNextday As Date = CDate("00:00:00")
                            Dim TimeStartNextday1 As Date = CDate("00:00:01")
                            Dim HoursTotaL As TimeSpan

                            ' An end earlier than the start means the slot crosses midnight. For
                            ' 22:00:00 to 06:00:00 the result is 1:59:59 + 0:00:01 + 6:00:00 =
                            ' 8:00:00. The extra second restores the one lost by using 23:59:59 as
                            ' the end of the day.
                            If FromTime > ToTime Then
                                HoursTotaL = TimeEndtoday - FromTime + (TimeStartNextday1 - TimeStartNextday) + (ToTime - TimeStartNextday)
                            Else
                                HoursTotaL = ToTime - FromTime
                            End If


                            ' Days are ignored because a slot is always under 24 hours. Seconds
                            ' are dropped: 8:30:45 gives 8*60+30 = 510.
                            houNU = HoursTotaL.Hours * 60 + HoursTotaL.Minutes
                            ' The first slot stores 1 as both PeriodID and PeriodNo. The second
                            ' slot below stores 2.
                            cmd.Parameters(0).Value = 1
                            cmd.Parameters(1).Value = row.Cells("FromTime1").Value.ToString
                            cmd.Parameters(2).Value = row.Cells("ToTime1").Value.ToString
                            ' Hourse stores the TimeSpan text, for example "08:00:00". HourseAll
                            ' stores the fractional hours, for example 8.5 for 8:30:00.
                            cmd.Parameters(3).Value = HoursTotaL.ToString
                            cmd.Parameters(4).Value = TxtEmployeeCode.Text
                            cmd.Parameters(5).Value = 1
                            cmd.Parameters(6).Value = HoursTotaL.TotalHours
                            ' Val reads the leading number of the text, so an empty box gives 0
                            ' and "12x" gives 12. All slots of all rows share these four
                            ' form-level values.
                            cmd.Parameters(7).Value = Val(TxtBounsNo.Text)
                            cmd.Parameters(8).Value = Val(TxtAbsenNo.Text)
                            cmd.Parameters(9).Value = Val(TxtLeatNo.Text)
                            cmd.Parameters(10).Value = Val(TxtLeatMNo.Text)

                            StrTimeFROM = row.Cells("FromTime1").Value.ToString

                            ' FromTime24 is the first two characters of the typed start, for
                            ' example "22" from "22:00:00". It relies on a two-digit hour at the
                            ' front of the string.
                            cmd.Parameters(11).Value = StrTimeFROM.Substring(0, 2)


                            StrTimeToDate = row.Cells("ToTime1").Value.ToString
                            ' For an overnight slot the end hour is moved past 24 so it stays
                            ' after the start. For 22:00 to 06:00, ToTime24 becomes 24+6 = 30. For
                            ' 08:00 to 17:00 it is "17".
                            If FromTime > ToTime Then
                                cmd.Parameters(12).Value = 24 + Val(StrTimeToDate.Substring(0, 2))
                            Else
                                cmd.Parameters(12).Value = StrTimeToDate.Substring(0, 2)
                            End If

                            cmd.Parameters(13).Value = houNU
                            ' DayID comes from the row's DayValue cell. A non-numeric value gives
                            ' 0 through Val.
                            cmd.Parameters(14).Value = Val(row.Cells("DayValue").Value.ToString)
                            Rows = cmd.ExecuteNonQuery()
                        End If
                    End If

                    '''''''''''''''''''''''''''''''''''FROM AND TO TIME 2'''''''''''''''''''''''''


                    If (row.Cells("FromTime2").Value.ToString <> "" And row.Cells("ToTime2").Value.ToString <> "") Then
                        ' Same handling as the first slot, but both PeriodID and PeriodNo are 2.
                        If (row.Cells("FromTime2").Value.ToString <> "__:__:__" And row.Cells("ToTime2").Value.ToString <> "__:__:__") Then
                            Dim FromTime As Date = CDate(row.Cells("FromTime2").Value.ToString)

                            Dim ToTime As Date = CDate(row.Cells("ToTime2").Value.ToString)

                            Dim TimeEndtoday As Date = CDate("23:59:59")

                            Dim TimeStartNextday As Date = CDate("00:00:00")
                            Dim TimeStartNextday1 As Date = CDate("00:00:01")
                            Dim HoursTotaL As TimeSpan

                            If FromTime > ToTime Then
                                HoursTotaL = TimeEndtoday - FromTime + (TimeStartNextday1 - TimeStartNextday) + (ToTime - TimeStartNextday)
                            Else
                                HoursTotaL = ToTime - FromTime
                            End If


                            houNU = HoursTotaL.Hours * 60 + HoursTotaL.Minutes
                            cmd.Parameters(0).Value = 2
                            cmd.Parameters(1).Value = row.Cells("FromTime2").Value.ToString
                            cmd.Parameters(2).Value = row.Cells("ToTime2").Value.ToString
                            cmd.Parameters(3).Value = HoursTotaL.ToString
                            cmd.Parameters(4).Value = TxtEmployeeCode.Text
                            cmd.Parameters(5).Value = 2
                            cmd.Parameters(6).Value = HoursTotaL.TotalHours
                            cmd.Parameters(7).Value = Val(TxtBounsNo.Text)
                            cmd.Parameters(8).Value = Val(TxtAbsenNo.Text)
                            cmd.Parameters(9).Value = Val(TxtLeatNo.Text)
                            cmd.Parameters(10).Value = Val(TxtLeatMNo.Text)

                            StrTimeFROM = row.Cells("FromTime2").Value.ToString

                            cmd.Parameters(11).Value = StrTimeFROM.Substring(0, 2)


                            StrTimeToDate = row.Cells("ToTime2").Value.ToString
                            If FromTime > ToTime Then
                                cmd.Parameters(12).Value = 24 + Val(StrTimeToDate.Substring(0, 2))
                            Else
                                cmd.Parameters(12).Value = StrTimeToDate.Substring(0, 2)
                            End If

                            cmd.Parameters(13).Value = houNU
                            cmd.Parameters(14).Value = Val(row.Cells("DayValue").Value.ToString)
                            Rows = cmd.ExecuteNonQuery()
                        End If
                    End If

                Next

            ElseIf TS = "A" Then
                ' LoadEmployees runs first because the loop reads employee codes from Tb1.
                LoadEmployees()
                For I As Integer = 0 To Tb1.Rows.Count - 1 Step 1
                    ' Parameters are cleared and rebuilt for each employee because the delete and
                    ' the insert need different parameter lists on the same command.
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete from  EmployessPeriod where EmployeeCode =@EmployeeCode"
                    cmd.Parameters.AddWithValue("@EmployeeCode", Tb1.Rows(I)("EmployeeCode").ToString)
                    Rows = cmd.ExecuteNonQuery()
                    cmd.Parameters.Clear()

                    cmd.CommandText = "Insert into EmployessPeriod (PeriodID,FromTime,ToTime,Hourse,EmployeeCode,PeriodNo,HourseAll,AveBouns,AveAbsen,AveLeat,MuLeat,FromTime24,ToTime24,minutes,DayID) Values (@PeriodID,@FromTime,	@ToTime,@Hourse,@EmployeeCode,@PeriodNo,@HourseAll,@AveBouns,@AveAbsen,@AveLeat,@MuLeat,@FromTime24,@ToTime24,@minutes,@DayID)"
                    cmd.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@Hourse", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@PeriodNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@HourseAll", SqlDbType.Float).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@AveBouns", SqlDbType.Float).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@AveAbsen", SqlDbType.Float).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@AveLeat", SqlDbType.Float).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@MuLeat", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@FromTime24", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@ToTime24", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@minutes", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DayID", SqlDbType.Int).Direction = ParameterDirection.Input


                    Dim houNU As String = "0"
                    Dim StrTimeFROM As String = ""
                    Dim StrTimeToDate As String = ""

                    ' Every employee receives the same schedule from the grid; only the employee
                    ' code differs between iterations.
                    For Each row As DataGridViewRow In DataGridView2.Rows
                        If (row.Cells("FromTime1").Value.ToString <> "" And row.Cells("ToTime1").Value.ToString <> "") Then
                            If (row.Cells("FromTime1").Value.ToString <> "__:__:__" And row.Cells("ToTime1").Value.ToString <> "__:__:__") Then
                                Dim FromTime As Date = CDate(row.Cells("FromTime1").Value.ToString)

                                Dim ToTime As Date = CDate(row.Cells("ToTime1").Value.ToString)

                                Dim TimeEndtoday As Date = CDate("23:59:59")

                                Dim TimeStartNextday As Date = CDate("00:00:00")
                                Dim TimeStartNextday1 As Date = CDate("00:00:01")
                                Dim HoursTotaL As TimeSpan

                                If FromTime > ToTime Then
                                    HoursTotaL = TimeEndtoday - FromTime + (TimeStartNextday1 - TimeStartNextday) + (ToTime - TimeStartNextday)
                                Else
                                    HoursTotaL = ToTime - FromTime
                                End If


                                houNU = HoursTotaL.Hours * 60 + HoursTotaL.Minutes
                                cmd.Parameters(0).Value = 1
                                cmd.Parameters(1).Value = row.Cells("FromTime1").Value.ToString
                                cmd.Parameters(2).Value = row.Cells("ToTime1").Value.ToString
                                cmd.Parameters(3).Value = HoursTotaL.ToString
                                ' The code comes from the current Tb1 row instead of
                                ' TxtEmployeeCode.
                                cmd.Parameters(4).Value = Tb1.Rows(I)("EmployeeCode").ToString
                                cmd.Parameters(5).Value = 1
                                cmd.Parameters(6).Value = HoursTotaL.TotalHours
                                cmd.Parameters(7).Value = Val(TxtBounsNo.Text)
                                cmd.Parameters(8).Value = Val(TxtAbsenNo.Text)
                                cmd.Parameters(9).Value = Val(TxtLeatNo.Text)
                                cmd.Parameters(10).Value = Val(TxtLeatMNo.Text)

                                StrTimeFROM = row.Cells("FromTime1").Value.ToString

                                cmd.Parameters(11).Value = StrTimeFROM.Substring(0, 2)


                                StrTimeToDate = row.Cells("ToTime1").Value.ToString
                                If FromTime > ToTime Then
                                    cmd.Parameters(12).Value = 24 + Val(StrTimeToDate.Substring(0, 2))
                                Else
                                    cmd.Parameters(12).Value = StrTimeToDate.Substring(0, 2)
                                End If

                                cmd.Parameters(13).Value = houNU
                                cmd.Parameters(14).Value = Val(row.Cells("DayValue").Value.ToString)
                                Rows = cmd.ExecuteNonQuery()
                            End If
                        End If

                        '''''''''''''''''''''''''''''''''''FROM AND TO TIME 2'''''''''''''''''''''''


                        If (row.Cells("FromTime2").Value.ToString <> "" And row.Cells("ToTime2").Value.ToString <> "") Then
                            If (row.Cells("FromTime2").Value.ToString <> "__:__:__" And row.Cells("ToTime2").Value.ToString <> "__:__:__") Then
                                Dim FromTime As Date = CDate(row.Cells("FromTime2").Value.ToString)

                                Dim ToTime As Date = CDate(row.Cells("ToTime2").Value.ToString)

                                Dim TimeEndtoday As Date = CDate("23:59:59")

                                Dim TimeStartNextday As Date = CDate("00:00:00")
                                Dim TimeStartNextday1 As Date = CDate("00:00:01")
                                Dim HoursTotaL As TimeSpan

                                If FromTime > ToTime Then
                                    HoursTotaL = TimeEndtoday - FromTime + (TimeStartNextday1 - TimeStartNextday) + (ToTime - TimeStartNextday)
                                Else
                                    HoursTotaL = ToTime - FromTime
                                End If


                                houNU = HoursTotaL.Hours * 60 + HoursTotaL.Minutes
                                cmd.Parameters(0).Value = 2
                                cmd.Parameters(1).Value = row.Cells("FromTime2").Value.ToString
                                cmd.Parameters(2).Value = row.Cells("ToTime2").Value.ToString
                                cmd.Parameters(3).Value = HoursTotaL.ToString
                                cmd.Parameters(4).Value = Tb1.Rows(I)("EmployeeCode").ToString
                                cmd.Parameters(5).Value = 2
                                cmd.Parameters(6).Value = HoursTotaL.TotalHours
                                cmd.Parameters(7).Value = Val(TxtBounsNo.Text)
                                cmd.Parameters(8).Value = Val(TxtAbsenNo.Text)
                                cmd.Parameters(9).Value = Val(TxtLeatNo.Text)
                                cmd.Parameters(10).Value = Val(TxtLeatMNo.Text)

                                StrTimeFROM = row.Cells("FromTime2").Value.ToString

                                cmd.Parameters(11).Value = StrTimeFROM.Substring(0, 2)


                                StrTimeToDate = row.Cells("ToTime2").Value.ToString
                                If FromTime > ToTime Then
                                    cmd.Parameters(12).Value = 24 + Val(StrTimeToDate.Substring(0, 2))
                                Else
                                    cmd.Parameters(12).Value = StrTimeToDate.Substring(0, 2)
                                End If

                                cmd.Parameters(13).Value = houNU
                                cmd.Parameters(14).Value = Val(row.Cells("DayValue").Value.ToString)
                                Rows = cmd.ExecuteNonQuery()
                            End If
                        End If

                    Next
                Next
            End If

            ' These three calls run only when no exception occurred in the branch above.
            BTNENABLEDTRUE()

            LoadAttandance()

            Beep()

        Catch ex As Exception

        End Try

        ' This point is reached after both success and a caught error, so the command and
        ' connection are released in both cases.
        cmd.Dispose()
        salesConnection.Close()
    End Function

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Saving from the button is delegated entirely to BTNSAVEANDUPDATERECORD.
        BTNSAVEANDUPDATERECORD()

    End Sub


    ''' <summary>
    ''' Fills fields the user may have left empty before validation runs. The name for the other
    ''' language is copied from the name in the current language.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtEmployeeNameE.Text.Trim = "" Then
            TxtEmployeeNameE.Text = TxtEmployeeNameA.Text
        ElseIf currentLanguage = "en-Us" And TxtEmployeeNameA.Text.Trim = "" Then
            TxtEmployeeNameA.Text = TxtEmployeeNameE.Text
        End If

        ' When no separate loans account is given, the main account number is used.
        If TxtAccountNoLoans.Text = "" Then
            TxtAccountNoLoans.Text = TxtAccountNo.Text
        End If
        If TxtAccountNoSD.Text = "" Then
            ' The Integer 0 is converted to the text "0", so these two account fields are never
            ' left empty.
            TxtAccountNoSD.Text = 0
        End If

        If TxtAccountNoOh.Text = "" Then
            TxtAccountNoOh.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns True unless a check fails. Each failure shows a message, where one is given, moves
    ''' to the tab holding the field, focuses it and returns False at once. Because TestLanguege
    ''' runs first, its defaults stay in the form even when validation fails.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        ' The employee code is checked first, because later lookups use it to identify the record.
        If TxtEmployeeCode.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), (Clsmain.GetMsg("HeaderRepN")))
            TabControl1.SelectedIndex = 0
            TxtEmployeeCode.Focus()
            Return False
        Else
            ' Only the name for the active language is required. Any language value other than
            ' "ar-Sa" or "en-Us" skips this check.
            If currentLanguage = "ar-Sa" Then
                If TxtEmployeeNameA.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), (Clsmain.GetMsg("HeaderRepN")))

                    TabControl1.SelectedIndex = 0
                    TxtEmployeeNameA.Focus()

                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtEmployeeNameE.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), (Clsmain.GetMsg("HeaderRepN")))
                    TabControl1.SelectedIndex = 0
                    TxtEmployeeNameE.Focus()
                    Return False
                End If
            End If

            ' An account number of "" or "0" is rejected here, so the account checks further down
            ' only ever see a real number.
            If TxtAccountNo.Text = "" Or TxtAccountNo.Text = "0" Then
                MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), (Clsmain.GetMsg("HeaderRepN")))
                TabControl1.SelectedIndex = 0
                TxtAccountNo.Focus()
                Return False
            Else
                ' When x is 0 the code must not yet appear in EmployeesDetails; GetCount3 must
                ' return "0".
                If x = 0 Then
                    If Clsmain.GetCount3("EmployeesDetails", "EmployeeCode", TxtEmployeeCode.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NoFoundN"), (Clsmain.GetMsg("HeaderRepN")))

                        TabControl1.SelectedIndex = 0
                        TxtEmployeeCode.Focus()
                        Return False
                    End If
                End If

                If currentLanguage = "ar-Sa" Then
                    ' GetCountNot5 receives the name column and value together with the
                    ' EmployeeCode column and value. Any result other than "0" rejects the name.
                    If Clsmain.GetCountNot5("EmployeesDetails", "EmployeeNameA", TxtEmployeeNameA.Text, "EmployeeCode", TxtEmployeeCode.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NameFoundN"), (Clsmain.GetMsg("HeaderRepN")))
                        TabControl1.SelectedIndex = 0
                        TxtEmployeeNameA.Focus()
                        Return False
                    End If
                ElseIf currentLanguage = "en-Us" Then
                    If Clsmain.GetCountNot5("EmployeesDetails", "EmployeeNameE", TxtEmployeeNameE.Text, "EmployeeCode", TxtEmployeeCode.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NameFoundN"), (Clsmain.GetMsg("HeaderRepN")))
                        TabControl1.SelectedIndex = 0
                        TxtEmployeeNameE.Focus()
                        Return False
                    End If
                End If

                ' A status value of 0 fails without a message; only the tab and the focus change.
                If CmbStatus.SelectedValue = 0 Then
                    TabControl1.SelectedIndex = 1
                    CmbStatus.Focus()
                    Return False
                End If

                If TxtAccountNo.Text <> "" Then
                    If TxtAccountNo.Text <> "0" Then
                        ' The account number is checked against AccIDDe in EmployeesDetails
                        ' together with the employee code. Any result other than "0" rejects it.
                        If Clsmain.GetCountNot5("EmployeesDetails", "AccIDDe", TxtAccountNo.Text, "EmployeeCode", TxtEmployeeCode.Text) = "0" Then
                        Else
                            MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), (Clsmain.GetMsg("HeaderRepN")))
                            TabControl1.SelectedIndex = 0
                            TxtEmployeeNameA.Focus()
                            Return False
                        End If
                    End If
                End If

                If TxtAccountNo.Text <> "0" Then
                    If TxtAccountNo.Text.ToString <> "" Then
                        ' The same lookup is repeated here, and on "0" it leads straight into
                        ' writing the account. The write therefore happens only after every
                        ' earlier check has passed.
                        If Clsmain.GetCountNot5("EmployeesDetails", "AccIDDe", TxtAccountNo.Text, "EmployeeCode", TxtEmployeeCode.Text) = "0" Then
                            If x = 0 Then
                                ' When x is 0 a new account is saved under the MainAccountNo that
                                ' TreeAccount holds for the first AccIDDe returned from
                                ' EmployeesDetails. Validation itself performs this write, before
                                ' the caller saves anything.
                                Call Clsmain.SaveAcc(TxtAccountNo.Text, TxtEmployeeNameA.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails)"), "True", "", TxtEmployeeNameE.Text, 0, 0)
                            Else
                                ' Otherwise the existing account's names are updated to match the
                                ' form.
                                Call Clsmain.UpdateAcc(TxtAccountNo.Text, TxtEmployeeNameA.Text, "", TxtEmployeeNameE.Text)
                            End If
                        Else
                            MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), (Clsmain.GetMsg("HeaderRepN")))
                            TabControl1.SelectedIndex = 0
                            TxtEmployeeNameA.Focus()
                            Return False
                        End If
                    End If
                End If

            End If

        End If

    End Function
    Private Sub TxtNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEmployeeNameA.GotFocus
        ' Entering the Arabic name box switches the keyboard to "AR"; the English box below
        ' switches it to "EN".
        Call Clsmain.SetKeyboardLanguage("AR")
    End Sub
    Private Sub TxtBankEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEmployeeNameE.GotFocus
        Call Clsmain.SetKeyboardLanguage("EN")
    End Sub


End Class
