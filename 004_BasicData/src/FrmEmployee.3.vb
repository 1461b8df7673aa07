' Runs the employee form's edit cycle: button and input states, permission checks, field clearing,
' the weekly attendance grid and contract saving. BTNADDRECORD prepares a new record. It clears
' the fields, switches to edit mode, proposes the next employee and account numbers, then loads
' the attendance grid for the proposed code. LoadAttandance builds its query from the subquery
' strings of GetPeriod and GetPeriodCount, which embed the current TxtEmployeeCode text, then
' calls GetPeriodEmp to fill four totals from the same table. SAVERECORDCON inserts a contract
' when TxtConNo is 0 and updates it otherwise. BTNENABLEDTRUE and BtnEnableFalse switch between
' browse and edit states.
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enables New, Edit, Delete and Print only when ClsPermissions finds the matching numeric ID
    ''' in PermissionString; because it runs at the end of BTNENABLEDTRUE, it can turn off buttons
    ''' that method had just enabled.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim PermissionObj As New ClsPermissions
        BtnNew.Enabled = PermissionObj.HasPermission(PermissionString, 332)
        BtnEdit.Enabled = PermissionObj.HasPermission(PermissionString, 329)
        BtnDelete.Enabled = PermissionObj.HasPermission(PermissionString, 330)
        BtnPrint.Enabled = PermissionObj.HasPermission(PermissionString, 331)
    End Sub
    ''' <summary>
    ''' Walks exactly two levels below the form for TabPage controls and blanks each TextBox placed
    ''' directly on a page; text boxes nested inside panels or group boxes on a page are not reached
    ''' by this loop.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Control In Me.Controls
            For Each con As Control In ctl.Controls
                If TypeOf con Is TabPage Then
                    For Each con1 As Control In con.Controls
                        If TypeOf con1 Is TextBox Then
                            With con1
                                .Text = ""
                            End With
                        End If
                    Next
                End If
            Next
        Next
        ' Numeric boxes are reset to 0 rather than left blank, so Val reads zero and the
        ' TxtConNo.Text = 0 test in SAVERECORDCON takes the insert branch for a new record.
        TxtAccountNo.Text = 0
        TxtAccountNoSD.Text = 0
        TxtAccountNoLoans.Text = 0
        TxtAccountNoOh.Text = 0
        TxtConNo.Text = 0
        TxtBasicSalary.Text = 0
        TxtHousAllow.Text = 0
        TxtTransAllow.Text = 0
        TxtHostP.Text = 0
        TxtOtherAllow.Text = 0
        TxtNet.Text = 0
        TxtSocialInsurance.Text = 0
        TxtHouersNo.Text = 0
        TxtHod5year.Text = 0
        ClearImage()
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a value: a correlated subquery selecting column Filed1 from
    ''' EmployessPeriod for the outer LeaveDays row's DayValue, the current employee code and period
    ''' PrNo. Quotes in the code are doubled so it embeds as a literal, while Filed1 and PrNo are
    ''' pasted in as given; the shown callers pass literal column names and period numbers. Example:
    ''' GetPeriod("1","ToTime") yields (select ToTime from EmployessPeriod where ... and
    ''' PeriodNo=1).
    ''' </summary>
    Public Function GetPeriod(ByVal PrNo As String, ByVal Filed1 As String)
        GetPeriod = " (select " & Filed1 & " from EmployessPeriod where EmployessPeriod.DayID=LeaveDays.DayValue and  EmployessPeriod.EmployeeCode='" & TxtEmployeeCode.Text.Replace("'", "''") & "' and PeriodNo=" & PrNo & ")   "
    End Function
    ''' <summary>
    ''' Builds a subquery that sums HourseAll over every period of the same day for the current
    ''' employee, rounded to one decimal; isnull makes a day with no period rows show 0 instead of
    ''' NULL. Example: periods of 4.25 and 3.5 hours give Round(7.75,1) = 7.8.
    ''' </summary>
    Public Function GetPeriodCount()
        GetPeriodCount = " isnull((select Round(Sum(HourseAll),1)  from EmployessPeriod where EmployessPeriod.DayID=LeaveDays.DayValue and  EmployessPeriod.EmployeeCode='" & TxtEmployeeCode.Text.Replace("'", "''") & "' ) ,0) "

    End Function
    ''' <summary>
    ''' Loads one grid row for each LeaveDays day whose Status is 'False'; any exception leaves the
    ''' grid as it was.
    ''' </summary>
    Private Sub LoadAttandance()
        Try
            If TxtEmployeeCode.Text.Trim <> "" Then
                ' With an employee code present, each day also gets period 1 and 2 from/to times
                ' and its total hours; with a blank code only an empty Hourse column is added, so
                ' the four time columns are absent.
                Ad = New SqlDataAdapter("Select DayID,NameDayArb,NameDayEng,DayValue," & GetPeriod("1", "FromTime") & " as FromTime1," & GetPeriod("1", "ToTime") & " as ToTime1," & GetPeriod("2", "FromTime") & " as FromTime2," & GetPeriod("2", "ToTime") & " as ToTime2, " & GetPeriodCount() & " as Hourse from LeaveDays WHERE Status ='False'", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select DayID,NameDayArb,NameDayEng,DayValue,'' as Hourse from LeaveDays WHERE Status ='False'", SqlConstring)
            End If

            ' The command builder generates insert, update and delete commands for Ad from its
            ' select, so edits made in the bound grid can be written back through the same
            ' adapter.
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing before Fill stops rows from a previously loaded employee being appended to
            ' the new result.
            Tb.Clear()
            Ad.Fill(Tb)
            DataGridView2.DataSource = Tb
            ' Runs after binding and reads the same EmployessPeriod table for the four average
            ' fields shown beside the grid.
            GetPeriodEmp()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies four columns of the first EmployessPeriod row matching TxtEmployeeCode into text
    ''' boxes; the code is passed as a parameter rather than embedded in the SQL text.
    ''' </summary>
    Sub GetPeriodEmp()
        Try
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            'Open connection.
            Dim com As New SqlClient.SqlCommand
            com.Connection = cn
            cn.Open()
            com.CommandText = "SELECT HourseAll,AveBouns,AveAbsen,AveLeat,MuLeat FROM  EmployessPeriod WHERE EmployeeCode = @EmployeeCode"
            com.Parameters.AddWithValue("@EmployeeCode", TxtEmployeeCode.Text)
            Dim DR As SqlClient.SqlDataReader = com.ExecuteReader
            ' Val turns a NULL or non-numeric column into 0; with no matching row all four boxes
            ' are set to 0 explicitly.
            If DR.Read Then
                TxtBounsNo.Text = Val(DR("AveBouns").ToString)
                TxtAbsenNo.Text = Val(DR("AveAbsen").ToString)
                TxtLeatNo.Text = Val(DR("AveLeat").ToString)
                TxtLeatMNo.Text = Val(DR("MuLeat").ToString)
            Else
                TxtBounsNo.Text = 0
                TxtAbsenNo.Text = 0
                TxtLeatNo.Text = 0
                TxtLeatMNo.Text = 0
            End If

            DR.Close()
            cn.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each browse handler opens FrmTreeAccount modally and, once it closes, copies the shared
    ''' AccNoR into its own account box.
    ''' </summary>
    Private Sub BtnBrowse5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse5.Click
        Dim ayh As New FrmTreeAccount
        ayh.ShowDialog()
        TxtAccountNoLoans.Text = AccNoR
        ' Resetting AccNoR to 0 keeps an account picked for one box from carrying into the next
        ' browse unless the dialog sets it again.
        AccNoR = 0
    End Sub

    Private Sub BtnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse2.Click
        Dim ayh As New FrmTreeAccount
        ayh.ShowDialog()
        TxtAccountNo.Text = AccNoR
        AccNoR = 0
    End Sub

    Private Sub BtnBrowse3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse3.Click
        Dim ayh As New FrmTreeAccount
        ayh.ShowDialog()
        TxtAccountNoSD.Text = AccNoR
        AccNoR = 0
    End Sub

    Private Sub BtnBrowse4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse4.Click
        Dim ayh As New FrmTreeAccount
        ayh.ShowDialog()
        TxtAccountNoOh.Text = AccNoR
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Setting x to 0 makes BTNSAVEANDUPDATERECORD insert rather than update; clearing runs before
    ''' BtnEnableFalse so the emptied boxes are what become editable.
    ''' </summary>
    Public Sub BTNADDRECORD()
        x = 0
        CLEARDATA()
        BtnEnableFalse()
        ' Proposes one more than the largest EmployeeCode cast to int, e.g. existing codes 7, 12
        ' and 9 give 13; a non-numeric code in the table makes the cast fail in SQL.
        TxtEmployeeCode.Text = Clsmain.MaxAccount("Select max(Convert(int,EmployeeCode)) from EmployeesDetails") + 1
        ' When the first EmployeesDetails AccIDDe points to a TreeAccount row whose MainAccountNo
        ' is 0, nothing is proposed and TxtAccountNo keeps the 0 from CLEARDATA.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails)") = 0 Then
        Else
            ' Otherwise the proposal is the largest AccID under that same parent plus one, e.g.
            ' siblings 4101 and 4105 give 4106.
            TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max " &
                                                                                    " from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccIDDe as Max from EmployeesDetails))") + 1
        End If
        TabControl1.SelectedIndex = 0
        CmbJobDepartment.SelectedValue = 0
        CmbJobManager.SelectedValue = 0
        CmbMaritalStatus.SelectedValue = 0
        CmbNationality.SelectedValue = 0
        CmbProfessions.SelectedValue = 0
        CmbQualification.SelectedValue = 0
        CmbBank.SelectedValue = 0
        CmbType.SelectedIndex = 1
        ChAddStock.Checked = False
        ' Loaded after the new code is written, so the subqueries look up the proposed code, which
        ' normally has no period rows and shows blank times and 0 hours.
        LoadAttandance()
        ' Left writable so the user can replace the proposed code before saving.
        TxtEmployeeCode.ReadOnly = False
        TxtEmployeeCode.Focus()
    End Sub
    ''' <summary>
    ''' Writes the contract fields on the form to Contracts; the connection opens before the Try, so
    ''' a failure to open escapes to the caller.
    ''' </summary>
    Public Sub SAVERECORDCON()
        Dim Mainno As String = Clsmain.MaxRecord2("Contracts", "ContractID")
        Dim cn As New SqlClient.SqlConnection
        Dim NewRow As Integer
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cm As New SqlClient.SqlCommand
        cm.Connection = cn
        cm.CommandType = CommandType.Text
        Try
            cm.Parameters.Clear()
            ' VB converts the text for a numeric comparison, so "0" takes the insert branch; text
            ' that cannot convert throws and is swallowed below without saving.
            If TxtConNo.Text = 0 Then

                cm.CommandText = "Insert into Contracts " &
                           "(ContractID,EmployeeCode,ContractType,ContractStatusID,ContractStart,ContractEnd,WorkingDays,WorkingHours," &
                           "NoOfVacationDay,NoOfTicket,PayType,BasicSalary,HousingAllow,TransAllow,HealthInsurance,OtherAllow,TicketAmount,Net," &
                           "SocialnsuranceAmount) Values (@ContractID,@EmployeeCode,@ContractType,@ContractStatusID,@ContractStart,	@ContractEnd,@WorkingDays,@WorkingHours,@NoOfVacationDay,@NoOfTicket,@PayType,@BasicSalary,	@HousingAllow,@TransAllow,@HealthInsurance,@OtherAllow,@TicketAmount,@Net,@SocialnsuranceAmount)"


                ' Parameters are added in the same order as the VALUES list, and values are
                ' assigned by index below; reordering either one misassigns columns.
                cm.Parameters.Add("@ContractID", SqlDbType.Int).Direction = ParameterDirection.Input
                cm.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@ContractType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@ContractStatusID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@ContractStart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@ContractEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@WorkingDays", SqlDbType.Int).Direction = ParameterDirection.Input
                cm.Parameters.Add("@WorkingHours", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@NoOfVacationDay", SqlDbType.Int).Direction = ParameterDirection.Input
                cm.Parameters.Add("@NoOfTicket", SqlDbType.Int).Direction = ParameterDirection.Input
                cm.Parameters.Add("@PayType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@TicketAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@Net", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@SocialnsuranceAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                ' The new ID is written to TxtConNo before the insert, so saving the same form
                ' again goes through the UPDATE branch.
                TxtConNo.Text = Mainno
                cm.Parameters(0).Value = TxtConNo.Text
                cm.Parameters(1).Value = TxtEmployeeCode.Text
                ' ContractType and ContractStatusID are fixed at 1, WorkingDays, NoOfTicket and
                ' TicketAmount at 0; the update branch leaves these columns untouched.
                cm.Parameters(2).Value = 1
                cm.Parameters(3).Value = 1
                ' Dates are sent as yyyy/MM/dd text into NVarChar parameters; TxtHod5year feeds
                ' NoOfVacationDay and CmbEmpPayment's item index feeds PayType in both branches.
                cm.Parameters(4).Value = Format(DTWorkJob.Value, "yyyy/MM/dd")
                cm.Parameters(5).Value = Format(DTEndContract.Value, "yyyy/MM/dd")
                cm.Parameters(6).Value = 0
                cm.Parameters(7).Value = Val(TxtHouersNo.Text)
                cm.Parameters(8).Value = Val(TxtHod5year.Text)
                cm.Parameters(9).Value = 0
                cm.Parameters(10).Value = CmbEmpPayment.SelectedIndex
                cm.Parameters(11).Value = Val(TxtBasicSalary.Text)
                cm.Parameters(12).Value = Val(TxtHousAllow.Text)
                cm.Parameters(13).Value = Val(TxtTransAllow.Text)
                cm.Parameters(14).Value = Val(TxtHostP.Text)
                cm.Parameters(15).Value = Val(TxtOtherAllow.Text)
                cm.Parameters(16).Value = 0
                cm.Parameters(17).Value = Val(TxtNet.Text)
                cm.Parameters(18).Value = Val(TxtSocialInsurance.Text)
                NewRow = cm.ExecuteNonQuery
                If NewRow > 0 Then
                    ' A log entry with code 104 is written only when a row was inserted; the third
                    ' argument is 0 here and 1 in the update branch.
                    Clsmain.SaveAllTransfer("إضافة عقد موظف", 104, 0, TxtConNo.Text, 0)
                End If
            Else

                ' Matches on ContractID from TxtConNo and rewrites hours, pay type, salary parts,
                ' vacation days and contract dates.
                cm.CommandText = "UPDATE dbo.Contracts SET  EmployeeCode=@EmployeeCode,WorkingHours=@WorkingHours," &
                                  "PayType=@PayType,BasicSalary=@BasicSalary," &
                                  "HousingAllow=@HousingAllow ," &
                                  "TransAllow=@TransAllow,HealthInsurance=@HealthInsurance," &
                                  "OtherAllow=@OtherAllow,Net=@Net," &
                                  "SocialnsuranceAmount=@SocialnsuranceAmount,NoOfVacationDay=@NoOfVacationDay,ContractStart=@ContractStart,ContractEnd=@ContractEnd where  ContractID=@ContractID"

                ' This list has its own order, matching the index assignments that follow, not the
                ' insert's order.
                cm.Parameters.Add("@ContractID", SqlDbType.Int).Direction = ParameterDirection.Input
                cm.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@WorkingHours", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@PayType", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@Net", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@SocialnsuranceAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                cm.Parameters.Add("@NoOfVacationDay", SqlDbType.Int).Direction = ParameterDirection.Input
                cm.Parameters.Add("@ContractStart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cm.Parameters.Add("@ContractEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                cm.Parameters(0).Value = TxtConNo.Text
                cm.Parameters(1).Value = TxtEmployeeCode.Text
                cm.Parameters(2).Value = Val(TxtHouersNo.Text)
                cm.Parameters(3).Value = CmbEmpPayment.SelectedIndex
                cm.Parameters(4).Value = Val(TxtBasicSalary.Text)
                cm.Parameters(5).Value = Val(TxtHousAllow.Text)
                cm.Parameters(6).Value = Val(TxtTransAllow.Text)
                cm.Parameters(7).Value = Val(TxtHostP.Text)
                cm.Parameters(8).Value = Val(TxtOtherAllow.Text)
                cm.Parameters(9).Value = Val(TxtNet.Text)
                cm.Parameters(10).Value = Val(TxtSocialInsurance.Text)
                cm.Parameters(11).Value = Val(TxtHod5year.Text)
                cm.Parameters(12).Value = Format(DTWorkJob.Value, "yyyy/MM/dd")
                cm.Parameters(13).Value = Format(DTEndContract.Value, "yyyy/MM/dd")
                NewRow = cm.ExecuteNonQuery
                If NewRow > 0 Then
                    Clsmain.SaveAllTransfer("تعديل عقد موظف", 104, 1, TxtConNo.Text, 0)
                End If
            End If

        Catch ex As Exception

        End Try
        ' Disposal and close follow the Try block, so they run whether or not the statement inside
        ' it failed.
        cm.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Recurses depth-first through every descendant of root and disables each TextBox, ComboBox
    ''' and DateTimePicker at any depth; buttons and the grid are left as they are.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then
                CType(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                CType(c, ComboBox).Enabled = False
            End If
            If TypeOf c Is DateTimePicker Then
                CType(c, DateTimePicker).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: enables the same three control types at any depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then
                CType(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                CType(c, ComboBox).Enabled = True
            End If
            If TypeOf c Is DateTimePicker Then
                CType(c, DateTimePicker).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Browse mode: record buttons on, Save, Undo and camera off, inputs disabled and the grid
    ''' read-only.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnNew.Enabled = True
        BtnFind.Enabled = True
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnCamra.Enabled = False
        EnableFalseTextBox(Me)
        DtpDOB.Enabled = False
        DataGridView2.ReadOnly = True
        ' Runs last so the permission checks have the final say over New, Edit, Delete and Print.
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit mode, the reverse of BTNENABLEDTRUE; no permission check is made here.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnNew.Enabled = False
        BtnFind.Enabled = False
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnCamra.Enabled = True
        EnableTrueTextBox(Me)
        DtpDOB.Enabled = True
        DataGridView2.ReadOnly = False
        ' Columns are found by name, so they must already exist in the grid; the day names and
        ' computed Hourse total stay read-only while the rest of the grid becomes editable.
        DataGridView2.Columns("NameDayArb").ReadOnly = True
        DataGridView2.Columns("NameDayEng").ReadOnly = True
        DataGridView2.Columns("Hourse").ReadOnly = True
    End Sub
    ''' <summary>
    ''' Returns without saving when Validations fails; x = 0 inserts, x = -1 updates, and any other
    ''' value of x does nothing.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If x = 0 Then
                SAVERECORD()
            ElseIf x = -1 Then
                UPDATERECORD()
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Raises the absence and two lateness counts to at least 1, e.g. blank or 0.5 becomes 1 while
    ''' 3 stays 3, before saving the "O" period set.
    ''' </summary>
    Public Sub SAVEREOCORDPERIODATTANDANCE()
        If Val(TxtAbsenNo.Text) < 1 Then
            TxtAbsenNo.Text = 1
        End If
        If Val(TxtLeatMNo.Text) < 1 Then
            TxtLeatMNo.Text = 1
        End If
        If Val(TxtLeatNo.Text) < 1 Then
            TxtLeatNo.Text = 1
        End If
        SAVERECORDPERIOD("O")
        If ChAddStock.Checked = True Then
            ' The "A" set is saved as well only when ChAddStock is checked and the user answers
            ' Yes.
            Dim Res As String = MessageBox.Show(Clsmain.GetMsg("TimeWeek"), Clsmain.GetMsg("Timeemployees"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Res = vbYes Then
                SAVERECORDPERIOD("A")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refills Tb1 through a new adapter and command builder; any exception leaves Tb1 as it was.
    ''' </summary>
    Private Sub LoadEmployees()
        Try
            Dim BrancRecord As String = ""
            Dim DeptRecord As String = ""
            Dim AllJobRecord As String = ""
            Dim ProNameItem As String = ""
            Dim JobTRecord As String = ""
            ' Keeps employees whose BranchID is not 0 and orders by EmployeeCode cast to int, so
            ' 10 sorts after 9 rather than after 1.
            Ad1 = New SqlDataAdapter("Select * from ViewEmployees where BranchID<>0 " & BrancRecord & " Order By Convert(int,EmployeeCode) ", SqlConstring)
            cmd1 = New SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
        Catch ex As Exception

        End Try
    End Sub
End Class
