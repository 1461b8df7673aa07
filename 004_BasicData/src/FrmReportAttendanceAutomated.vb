' Loads one employee's attendance for a date range into a grid through the AttendensEmpl stored
' procedure, lets a permitted user edit the in and out punches of two daily periods, and saves
' each punch to AttendanceEmployessPeriod with minutes worked out against the employee's schedule
' in EmployessPeriod. Load reads settings and permissions, fills the employee combos, locks the
' grid and calls LoadLeave; Edit unlocks the punch columns; Save fills the tolerance fields
' through GetPeriodSetting and then calls SAVERECORD for each punch. Save always processes a
' period's in punch before its out punch, because the form fields ST, OV, TimeIn and Obj carry
' values from the first call to the second. Print passes the loaded DataSet Tb to a report viewer.
' A row whose day column holds "===" ends the day rows for saving, numbering and closing a period,
' and Option Compare Text makes every string comparison here ignore case.
Option Compare Text
Imports Classes
Imports Classes.ClsClasses
Imports Classes.ClsPermissions
Imports Reports.ClsReport
''' <summary>
''' All fields below are shared by the save chain, so the methods that use them depend on the order
''' in which they are called.
''' </summary>
Public Class FrmReportAttendanceAutomated
    Dim Clsmain As New ClsClasses
    Dim PermData As New ClsPermissions

    ''' <summary>
    ''' Holds the "AttendensEmpl" table. LoadLeave clears and refills it, the grid is bound to it,
    ''' and BTNPRINTED hands it to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' A caller can set this before showing the form. Load copies it into CmbEmpNo, and that
    ''' selection decides which employee LoadLeave queries.
    ''' </summary>
    Public EmpID As String = ""

    ''' <summary>
    ''' PO and PC hold the tolerance hours used for the current punch, before the scheduled start
    ''' and after the scheduled end. SAVERECORD copies them from the period-one or period-two pair
    ''' below, and GetPeriodSetting fills those pairs.
    ''' </summary>
    Dim PO As String = "0"
    Dim PO1 As String = "0"
    Dim PO2 As String = "0"
    Dim PC As String = "0"
    Dim PC1 As String = "0"
    Dim PC2 As String = "0"
    ''' <summary>
    ''' Obj(0) to Obj(4) are the scheduled FromTime, ToTime, MuLeat, FromTime24 and ToTime24 loaded
    ''' by GetAttandancePriod, and Obj(5) is the punch time being saved. ObjO holds the two times
    ''' compared by SAVERECORDOVERTIME.
    ''' </summary>
    Dim Obj(6), ObjO(2) As Object
    ''' <summary>
    ''' ST and OV pass the in punch's result to the out punch of the same period. ST is 1 when the
    ''' in punch came before the scheduled start and 2 when it came after the scheduled end, and OV
    ''' is the minutes of that gap.
    ''' </summary>
    Dim ST, OV As Integer
    ''' <summary>
    ''' Holds the in time that an in punch remembers in SAVERECORDOVERTIME so that the next out
    ''' punch can measure the span from it.
    ''' </summary>
    Dim TimeIn As String = ""

    ''' <summary>
    ''' These hold the scheduled start and end times that ShowConData loads for periods 1 and 2,
    ''' which BtnClosePeriod then copies into the grid.
    ''' </summary>
    Dim PS1 As String = ""
    Dim PE1 As String = ""
    Dim PS2 As String = ""
    Dim PE2 As String = ""
    ''' <summary>
    ''' The order of the calls matters. CalnderID must be set before LoadLeave uses it, the combos
    ''' must be filled before EmpID is matched against their items, and PermissionString must be
    ''' read before SetThisFormPermissions runs.
    ''' </summary>
    Private Sub FrmReportAttendanceAutomated_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
        DtOrderFrom.Text = Clsmain.GetSetting("D")
        Call FillComboBoxes()
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' This enables Edit and Print first, so the permission check on the next line can switch
        ' them off again.
        Call BtnEnableFalse()
        Call SetThisFormPermissions()
        CmbEmpNo.Text = EmpID
        Call LoadLeave()
        ' Runs last so that, for an archived year, it disables buttons that the permission check
        ' may have enabled.
        Call ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Blanks TextBox and ComboBox controls on the form itself and one level down inside
    ''' containers. Controls nested more deeply are left as they are.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then ctrl.Text = ""
            For Each subctrl As Control In ctrl.Controls
                If TypeOf subctrl Is TextBox Or TypeOf subctrl Is ComboBox Then subctrl.Text = ""
            Next
        Next
    End Sub
    ' DISABLE COTROL  TEXTBOX
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses before testing each control, so text boxes and combos at any depth inside root
        ' are disabled.
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
        Next
    End Sub
    'ENABLE COTROL  TEXTBOX
    Public Sub EnableTrueTextBox(ByVal root As Control)
        ' Mirror of EnableFalseTextBox: walks the whole control tree under root and enables every
        ' TextBox and ComboBox.
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
        Next
    End Sub
    ''' <summary>
    ''' Switches to edit mode. Exit, Edit and Print are disabled until Save runs, and the hot keys
    ''' in ProcessCmdKey check the same Enabled flags, so Escape and F4 do nothing while editing.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = True
        BtnExit.Enabled = False
        BtnEdit.Enabled = False
        BtnPrint.Enabled = False
        BtnClosePeriod.Enabled = True

        ' Only the four punch columns and Notes become editable, and every other grid column stays
        ' as bound.
        Me.DataGridView1.Columns("Incom1").ReadOnly = False
        Me.DataGridView1.Columns("Outcom1").ReadOnly = False
        Me.DataGridView1.Columns("Incom2").ReadOnly = False
        Me.DataGridView1.Columns("Outcom2").ReadOnly = False
        Me.DataGridView1.Columns("Notes").ReadOnly = False
    End Sub
    ''' <summary>
    ''' View mode: the grid's punch and Notes columns are read-only again. BtnDelete is not changed
    ''' here and keeps its permission-based state.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = False
        BtnExit.Enabled = True
        BtnEdit.Enabled = True
        BtnPrint.Enabled = True
        BtnClosePeriod.Enabled = False

        Me.DataGridView1.Columns("Incom1").ReadOnly = True
        Me.DataGridView1.Columns("Outcom1").ReadOnly = True
        Me.DataGridView1.Columns("Incom2").ReadOnly = True
        Me.DataGridView1.Columns("Outcom2").ReadOnly = True
        Me.DataGridView1.Columns("Notes").ReadOnly = True

    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Maps keys to the form's buttons. Each action fires only while its button is enabled. The
    ''' function returns no explicit value, so it returns False and the key still goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus as Tab would, so the user can step through the fields with Enter.
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")

        ' The Else belongs to the inner If, so a disabled button makes the function return at
        ' once.
        If keyData = Keys.F8 Then If BtnDelete.Enabled = True Then DELETEDRECORD() Else Exit Function
        If keyData = Keys.F4 Then If BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        If keyData = Keys.Escape Then If BtnExit.Enabled = True Then Me.Close() Else Exit Function
    End Function
    ''' <summary>
    ''' Deletes the stored punches between the two picker dates, for the selected employee or, when
    ''' none is selected, for every employee. The dates are sent as the pickers' text, and SQL
    ''' Server converts them when it compares them with DateInsert.
    ''' </summary>
    Sub DELETEDRECORD()
        Dim DateTo1 As String = DtOrderFrom.Text
        Dim DateTo2 As String = DtOrderTo.Text
        ' Nothing is deleted unless the user answers Yes.
        Dim MSGG As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If MSGG = vbYes Then
            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            CN.Open()
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = CN
            cmd.CommandType = CommandType.Text
            Dim result As Integer
            Try
                Dim cmdstr As String = ""
                ' A SelectedValue of "0" means no particular employee, so the else branch drops
                ' the employee filter and deletes the whole range for all employees.
                If CmbEmpNo.SelectedValue <> "0" Then
                    cmd.CommandText = "Delete from AttendanceEmployessPeriod   where  EmployeeCode =@EmployeeCode and DateInsert >=@DateFrom and DateInsert <=@DateTo"
                    cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
                Else
                    cmd.CommandText = "Delete from AttendanceEmployessPeriod   where  DateInsert >=@DateFrom and DateInsert <=@DateTo"
                End If
                cmd.Parameters.AddWithValue("@DateFrom", DateTo1)
                cmd.Parameters.AddWithValue("@DateTo", DateTo2)
                result = cmd.ExecuteNonQuery
                ' The grid is reloaded only when at least one row was removed. Any database error
                ' is swallowed by the empty Catch and leaves the grid unchanged.
                If result > 0 Then
                    Call LoadLeave()
                End If
            Catch ex As Exception
            End Try
            ' Reached after both success and a swallowed error, so the connection is closed either
            ' way.
            cmd.Dispose()
            CN.Close()
        Else
        End If
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report from whatever is in Tb at the moment, which is the data last loaded by
    ''' LoadLeave. The selection formula is empty, so the report is given every row of the table.
    ''' The .rpt file is picked from the startup folder by UI language.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim selectionFormula As String = ""
            Dim RepTitle As String = ""
            Dim ReportPath As String = ""

            ' Other language codes leave ReportPath empty. Any exception from the report classes
            ' is swallowed, so nothing is shown then.
            If currentLanguage = "ar-Sa" Then

                ReportPath = Application.StartupPath + "\RptReportAttendanceAutomated.rpt"

                ' Arabic title, built from the same two picker dates as the English one.
                RepTitle = "كشف دوام الحضور والانصراف الموظف من تاريخ " & DtOrderFrom.Text & " الى تاريخ " & DtOrderTo.Text

            ElseIf currentLanguage = "en-Us" Then

                ReportPath = Application.StartupPath + "\RptReportAttendanceAutomatedEng.rpt"

                RepTitle = "Report Of Attendance Employee From Date " & DtOrderFrom.Text & " To Date " & DtOrderTo.Text

            End If

            Dim ObjRpt As New Reports.ClsReport()
            ' "AttendensEmpl" is the table name that LoadLeave used when it filled Tb.
            ObjRpt.SetvaluesForReport(selectionFormula, Tb, ReportPath, "AttendensEmpl")
            Dim ObjView As New Reports.FrmMainReport
            ObjView.GetValue(2, RepTitle, "", "", "")
            ' Shown modeless, so several report windows can be open at once.
            ObjView.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads the selected employee's attendance for the picked range. It runs the stored procedure,
    ''' fills Tb, rewrites the two date columns for the calendar in use, binds the grid and selects
    ''' the last row. A wait form stays up for the whole load and is closed even when the load
    ''' fails.
    ''' </summary>
    Private Sub LoadLeave()
        Dim frm As New FrmPleaseWait
        frm.Show()
        ' Lets the wait form paint before the blocking database call starts.
        Application.DoEvents()
        Try
            ' Counts both end dates. If the two dates are 30 days apart, DateDiff returns 30 and
            ' day becomes "31". If they are the same date, day is "1".
            Dim day As String = CStr(DateDiff("d", DtOrderFrom.Text, DtOrderTo.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1)
            ' With no employee selected, Tb is neither cleared nor refilled, so the grid keeps the
            ' rows it had.
            If CmbEmpNo.SelectedValue <> "0" Then
                Dim cn As New SqlClient.SqlConnection
                Dim Ad As SqlClient.SqlDataAdapter
                Dim cmd As New SqlClient.SqlCommand
                cn.ConnectionString = SqlConstring
                cn.Open()
                cmd = cn.CreateCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "AttendensEmpl"
                ' @Mont is a value that Clsmain.GetAnyDays derives from the start date and
                ' CalnderID.
                cmd.Parameters.AddWithValue("@Mont", Clsmain.GetAnyDays(DtOrderFrom.Text, CalnderID))
                cmd.Parameters.AddWithValue("@DayMon", day)
                cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
                cmd.Parameters.AddWithValue("@DateS", DtOrderFrom.Text)
                ' @DateS is the raw picker text, and @DateSH is the same date reformatted as
                ' dd/MM/yyyy.
                cmd.Parameters.AddWithValue("@DateSH", Format(CDate(DtOrderFrom.Text), "dd/MM/yyyy"))
                ' @L is 1 for the Arabic UI and 0 for any other language.
                If currentLanguage = "ar-Sa" Then cmd.Parameters.AddWithValue("@L", 1) Else cmd.Parameters.AddWithValue("@L", 0)
                cmd.Parameters.AddWithValue("@PerN", 0)
                ' The adapter is created from the command text, and its SelectCommand is then
                ' replaced by the prepared stored-procedure command so that the parameters above
                ' are sent.
                Ad = New SqlClient.SqlDataAdapter(cmd.CommandText, cn)
                Ad.SelectCommand = cmd
                ' DataSet.Clear empties every table, so a reload replaces the rows instead of
                ' appending a second copy.
                Tb.Clear()
                Ad.Fill(Tb, "AttendensEmpl")
                ' A conversion error stops the loop at that row and leaves later rows unconverted,
                ' but the grid is still bound below.
                Try
                    For I = 0 To Tb.Tables("AttendensEmpl").Rows.Count - 1
                        ' When the setting is "0", DayNa keeps the procedure's date and DayNaH
                        ' gets its Hijri form. Otherwise the procedure's date moves to DayNaH and
                        ' DayNa gets a Gregorian form. In both cases, the column that BtnSave
                        ' reads holds the date exactly as the procedure returned it.
                        If Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo") = "0" Then
                            Tb.Tables("AttendensEmpl").Rows(I).Item("DayNaH") = Clsmain.ConvertDateCalendar(CDate(Tb.Tables("AttendensEmpl").Rows(I).Item("DayNa")), "Hijri", "ar-Sa")
                        Else
                            Tb.Tables("AttendensEmpl").Rows(I).Item("DayNaH") = Tb.Tables("AttendensEmpl").Rows(I).Item("DayNa")
                            Tb.Tables("AttendensEmpl").Rows(I).Item("DayNa") = Clsmain.ConvertDateCalendar(CDate(Tb.Tables("AttendensEmpl").Rows(I).Item("DayNa")), "Gregorian", "en-us")
                        End If
                    Next
                Catch ex As Exception
                End Try

                ' Bound after the conversion, so the grid shows the rewritten dates.
                DataGridView1.DataSource = Tb.Tables("AttendensEmpl")
                cn.Close()

                ' Scrolls to the last row of the freshly bound data.
                Call MoveRow()
            End If

        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        ' The outer Catch swallows load errors, so the wait form is closed on both success and
        ' failure.
        frm.Close()
    End Sub
    ''' <summary>
    ''' Colors a period's out cell GreenYellow when it holds the same text as the in cell, which
    ''' marks a period whose in and out were recorded at one time. Placeholder texts are skipped.
    ''' For example, Incom1 "08:00:00" with Outcom1 "08:00:00" turns Outcom1 green.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try
            ' An empty value, "===" or "-------" is treated as a placeholder and is never
            ' compared.
            If DataGridView1.Rows(e.RowIndex).Cells("Outcom1").Value.ToString <> "" Then
                If DataGridView1.Rows(e.RowIndex).Cells("Outcom1").Value.ToString <> "===" Then
                    If DataGridView1.Rows(e.RowIndex).Cells("Outcom1").Value.ToString <> "-------" Then
                        If DataGridView1.Rows(e.RowIndex).Cells("Incom1").Value.ToString = DataGridView1.Rows(e.RowIndex).Cells("Outcom1").Value.ToString Then
                            DataGridView1(DataGridView1.Columns("Outcom1").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.GreenYellow
                        End If
                    End If
                End If
            End If
            If DataGridView1.Rows(e.RowIndex).Cells("Outcom2").Value.ToString <> "" Then
                If DataGridView1.Rows(e.RowIndex).Cells("Outcom2").Value.ToString <> "===" Then
                    If DataGridView1.Rows(e.RowIndex).Cells("Outcom2").Value.ToString <> "-------" Then
                        If DataGridView1.Rows(e.RowIndex).Cells("Incom2").Value.ToString = DataGridView1.Rows(e.RowIndex).Cells("Outcom2").Value.ToString Then
                            DataGridView1(DataGridView1.Columns("Outcom2").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.GreenYellow
                        End If
                    End If
                End If
            End If

            ' Rows whose DayNameA is empty get a pink background with black text in the four punch
            ' columns, TypePeriod and Notes. This check is reached only if the Outcom checks above
            ' did not throw.
            Try
                If DataGridView1.Rows(e.RowIndex).Cells("DayNameA").Value = "" Then
                    DataGridView1(DataGridView1.Columns("Outcom2").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Pink
                    DataGridView1(DataGridView1.Columns("Outcom1").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Pink

                    DataGridView1(DataGridView1.Columns("Incom2").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Pink
                    DataGridView1(DataGridView1.Columns("Incom1").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Pink


                    DataGridView1(DataGridView1.Columns("TypePeriod").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Pink
                    DataGridView1(DataGridView1.Columns("Notes").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Pink

                    DataGridView1(DataGridView1.Columns("Outcom2").Index, DataGridView1.Rows(e.RowIndex).Index).Style.ForeColor = Color.Black
                    DataGridView1(DataGridView1.Columns("Outcom1").Index, DataGridView1.Rows(e.RowIndex).Index).Style.ForeColor = Color.Black
                    DataGridView1(DataGridView1.Columns("Incom2").Index, DataGridView1.Rows(e.RowIndex).Index).Style.ForeColor = Color.Black
                    DataGridView1(DataGridView1.Columns("Incom1").Index, DataGridView1.Rows(e.RowIndex).Index).Style.ForeColor = Color.Black


                    DataGridView1(DataGridView1.Columns("TypePeriod").Index, DataGridView1.Rows(e.RowIndex).Index).Style.ForeColor = Color.Black
                    DataGridView1(DataGridView1.Columns("Notes").Index, DataGridView1.Rows(e.RowIndex).Index).Style.ForeColor = Color.Black
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each button is enabled only when PermissionString grants its numeric code through
    ''' HasPermission. BtnSave is not set here and is governed by edit mode instead.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim PermissionsForm As New ClsPermissions
        BtnEdit.Enabled = PermissionsForm.HasPermission(PermissionString, 211)
        BtnDelete.Enabled = PermissionsForm.HasPermission(PermissionString, 213)
        BtnPrint.Enabled = PermissionsForm.HasPermission(PermissionString, 218)
    End Sub
    ''' <summary>
    ''' When FYear is True, Save, Print, Edit and Delete are all disabled whatever the permissions,
    ''' so only viewing and Exit remain.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnSave.Enabled = False
            BtnPrint.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Both combos read active employees from the same view. The number combo uses EmployeeCode for
    ''' all three columns, and the name combo carries the code with the Arabic and English names.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Str As String
        Dim dataset1 As New DataSet
        Str = "SELECT EmployeeCode,EmployeeCode,EmployeeCode FROM ViewEmployessStatus where Active=0 "
        Clsmain.filldataset(CmbEmpNo, dataset1, Str, "2")

        Dim dataset2 As New DataSet
        Str = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus where Active=0 "
        Clsmain.filldataset(CmbEmpName, dataset2, Str, "2")
    End Sub
    ''' <summary>
    ''' Releasing Ctrl opens the search dialog in mode "9". A returned NOR of "0" means nothing was
    ''' picked, and any other value becomes the employee number. On Error Resume Next ignores any
    ''' failure in the dialog.
    ''' </summary>
    Private Sub CmbEmpNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRM As New FrmSearchData
                FRM.Frm = "9"
                FRM.ShowDialog()
                If FRM.NOR = "0" Then Exit Sub
                CmbEmpNo.Text = FRM.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Keeps the name combo in step with the number. A "0" selection resets the name combo to value
    ''' 0, and any other selection looks up the name in the column for the UI language. Changing the
    ''' employee does not reload the grid, which BtnDetails does.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If CmbEmpNo.SelectedValue = "0" Then
                CmbEmpName.SelectedValue = 0
                Exit Sub
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same search as on the number combo. The result is written to CmbEmpNo, whose handler then
    ''' fills the name.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRM As New FrmSearchData
                FRM.Frm = "9"
                FRM.ShowDialog()
                If FRM.NOR = "0" Then Exit Sub
                CmbEmpNo.Text = FRM.NOR
        End Select
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, so setting CmbEmpName.Text from the
    ''' number handler does not fire this one, and the two handlers do not trigger each other in a
    ''' loop.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If CmbEmpName.SelectedValue = "0" Then
                CmbEmpNo.SelectedValue = 0
                Exit Sub
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes the single stored punch identified by employee, period number, date and TypePeriod,
    ''' where 0 is the in punch and 1 is the out punch. BtnSave calls it when a cell holds the
    ''' "__:__:__" placeholder. Errors are swallowed.
    ''' </summary>
    Sub DeleteDayAttendance(DateDay As String, PT As Integer, Nop As String, TimeNow As String, Notes As String)
        Try

            Dim date1 As Date = Convert.ToDateTime(DateDay)
            ' The date is converted and sent as yyyy/MM/dd text, which DateInsert is compared
            ' against.
            Dim DateIn As String = date1.ToString("yyyy/MM/dd")
            Dim PeriodCurrNo As String = Nop

            Dim command As SqlClient.SqlCommand
            Dim result As Integer

            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            CN.Open()
            command = New SqlClient.SqlCommand
            command.Connection = CN
            command.CommandType = CommandType.Text
            command.CommandText = "Delete  from AttendanceEmployessPeriod where EmployeeCode=@EmployeeCode and PeriodNo=@PeriodNo and DateInsert=@DateInsert and TypePeriod=@TypePeriod"
            command.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            command.Parameters.AddWithValue("@PeriodNo", PeriodCurrNo)
            command.Parameters.AddWithValue("@DateInsert", DateIn)
            command.Parameters.AddWithValue("@TypePeriod", PT)
            result = command.ExecuteNonQuery
            command.Dispose()
            CN.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the open and close tolerances for periods one and two from the first row of
    ''' SettingSystemHR. If there is no row, the previous values stay, and they start as "0".
    ''' BtnSave calls it before any SAVERECORD, which reads these fields. There is no Try here, so a
    ''' database error goes up to BtnSave_Click.
    ''' </summary>
    Sub GetPeriodSetting()
        Dim CN As SqlClient.SqlConnection = New SqlClient.SqlConnection
        CN.ConnectionString = SqlConstring
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd.Connection = CN
        CN.Open()
        cmd.CommandText = "SELECT OpenPeriodOne,OpenPeriodTwo,ClosePeriodOne,ClosePeriodTwo FROM SettingSystemHR "
        Dim RD As SqlClient.SqlDataReader = cmd.ExecuteReader
        If RD.Read = True Then
            ' Val turns a blank or non-numeric setting into 0, and the number is then stored as
            ' text, for example "2".
            PO1 = Val(RD("OpenPeriodOne").ToString)
            PO2 = Val(RD("OpenPeriodTwo").ToString)
            PC1 = Val(RD("ClosePeriodOne").ToString)
            PC2 = Val(RD("ClosePeriodTwo").ToString)
        End If
        cmd.Dispose()
        RD.Close()
        CN.Close()
    End Sub
    ''' <summary>
    ''' Returns the scheduled FromTime of the employee's period on the date's weekday, or "" when no
    ''' schedule row exists or an error occurs. It also leaves the schedule in Obj(0) to Obj(4) for
    ''' SAVERECORD. When no row is read, Obj keeps the values from the previous call.
    ''' </summary>
    Function GetAttandancePriod(EmpID As String, PeriodNo As String, DateDayIn As String)
        Try
            ' Set before any database work, so a missing row or a swallowed exception both return
            ' "".
            GetAttandancePriod = ""
            Dim CN As SqlClient.SqlConnection = New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            cmd.Connection = CN
            CN.Open()
            ' DayID is matched against SQL Server's DATEPART(dw, ...), whose numbering follows the
            ' server's DATEFIRST setting.
            cmd.CommandText = "Select FromTime,ToTime,MuLeat,FromTime24,ToTime24 from EmployessPeriod where EmployeeCode=@EmployeeCode and PeriodNo=@PeriodNo and DayID=(Select datepart (dw, (@DateDayIn)))"
            cmd.Parameters.AddWithValue("@EmployeeCode", EmpID)
            cmd.Parameters.AddWithValue("@PeriodNo", PeriodNo)
            cmd.Parameters.AddWithValue("@DateDayIn", DateDayIn)
            Dim RD As SqlClient.SqlDataReader = cmd.ExecuteReader
            If RD.Read = True Then
                Obj(0) = RD("FromTime").ToString
                Obj(1) = RD("ToTime").ToString
                ' MuLeat is the allowance in minutes. SAVERECORD sets an in punch's late minutes
                ' to 0 when they do not exceed it.
                Obj(2) = Val(RD("MuLeat").ToString)
                ' FromTime24 and ToTime24 are numeric hours. SAVERECORD treats a FromTime24 below
                ' 0 as a start on the previous day and a ToTime24 of 24 or more as an end on the
                ' next day.
                Obj(3) = Val(RD("FromTime24").ToString)
                Obj(4) = Val(RD("ToTime24").ToString)
                GetAttandancePriod = Obj(0)
            End If
            cmd.Dispose()
            RD.Close()
            CN.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Saves a punch for a period that has no schedule on that weekday. An in punch is stored with
    ''' 0 minutes and its time is remembered in TimeIn. The following out punch stores the minutes
    ''' between TimeIn and itself in AveLeat. The previous record with the same key is replaced
    ''' inside a transaction.
    ''' </summary>
    Sub SAVERECORDOVERTIME(DateDayIn As String, PeriodType As Integer, PeriodCurrNo As String, TimeCurr As String, Notes As String)
        Try
            Dim OverTime As Integer = 0
            If PeriodType = 1 Then
                ' TimeIn comes from the in punch saved just before. If it is empty, CDate throws
                ' and the outer Catch skips this save.
                Dim Time1 As DateTime = CDate(TimeIn)
                Dim Time2 As DateTime = CDate(TimeCurr)
                Dim Gettime As TimeSpan
                If Time2 > Time1 Then
                    Gettime = Time2 - Time1
                    ' Only hours and minutes are counted. For example, in 08:00 and out 17:30 give
                    ' 9 h 30 min, so OverTime is 570.
                    OverTime = Gettime.Hours * 60 + Gettime.Minutes
                ElseIf Time1 > Time2 Then

                    ObjO(0) = TimeIn
                    ObjO(1) = TimeCurr

                    Time1 = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", 0, DateDayIn)) & " " & ObjO(0))), "yyyy/MM/dd HH:mm:ss")
                    Time2 = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", 1, DateDayIn)) & " " & ObjO(1))), "yyyy/MM/dd HH:mm:ss")
                    Gettime = Time2 - Time1
                    OverTime = Gettime.Hours * 60 + Gettime.Minutes
                Else
                    OverTime = 0
                End If
                ' Cleared so that the next period's out punch cannot reuse this in time.
                TimeIn = ""
            Else
                Dim Time1 As DateTime = CDate("00:00:00")
                Dim Time2 As DateTime = CDate(TimeCurr)
                ' An in punch only records its time here, and its OverTime stays 0.
                TimeIn = TimeCurr
            End If

            Dim command As SqlClient.SqlCommand
            Dim transaction As SqlClient.SqlTransaction
            Dim result As Integer
            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            CN.Open()
            command = New SqlClient.SqlCommand
            command.Connection = CN
            ' The delete and the insert share one transaction, so a failed insert is rolled back
            ' and the old record stays.
            transaction = CN.BeginTransaction()
            command.Transaction = transaction
            command.CommandType = CommandType.Text
            command.CommandText = "Delete  from AttendanceEmployessPeriod where EmployeeCode=@EmployeeCode and PeriodNo=@PeriodNo and DateInsert=@DateInsert and TypePeriod=@TypePeriod"
            command.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            command.Parameters.AddWithValue("@PeriodNo", PeriodCurrNo)
            command.Parameters.AddWithValue("@DateInsert", DateDayIn)
            command.Parameters.AddWithValue("@TypePeriod", PeriodType)
            result = command.ExecuteNonQuery
            Try
                command.Parameters.Clear()   ' TO DELET PARAMITER
                command.CommandText = "INSERT INTO [dbo].[AttendanceEmployessPeriod] ([FromTime],[ToTime] ,[Hourse] ,[EmployeeCode] ,[PeriodNo] ,[DepartmentID] ,[Notes] ,[DateInsert],[TimeInsert],[TypePeriod],[TypeAtten],[AveLeat],[MuLeat]) VALUES(@FromTime,@ToTime ,@Hourse ,@EmployeeCode ,@PeriodNo ,@DepartmentID ,@Notes ,@DateInsert,@TimeInsert,@TypePeriod,@TypeAtten,@AveLeat,@MuLeat)"
                command.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@Hourse", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@PeriodNo", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@DateInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypePeriod", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypeAtten", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@AveLeat", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@MuLeat", SqlDbType.Int).Direction = ParameterDirection.Input

                ' With no schedule, FromTime and ToTime are stored as "00:00:00" and Hourse as 0.
                ' The measured span goes into AveLeat, and TypeAtten and MuLeat are fixed at 1.
                command.Parameters(0).Value = "00:00:00"
                command.Parameters(1).Value = "00:00:00"
                command.Parameters(2).Value = 0
                command.Parameters(3).Value = CmbEmpNo.Text
                command.Parameters(4).Value = PeriodCurrNo
                ' The department is looked up for the employee each time a record is saved.
                command.Parameters(5).Value = Clsmain.GetEnter4("EmployeesDetails", "DepartmentID", "EmployeeCode", CmbEmpNo.Text)
                command.Parameters(6).Value = Notes
                command.Parameters(7).Value = DateDayIn
                command.Parameters(8).Value = TimeCurr
                command.Parameters(9).Value = PeriodType
                command.Parameters(10).Value = 1
                command.Parameters(11).Value = OverTime
                command.Parameters(12).Value = 1

                result = command.ExecuteNonQuery
                transaction.Commit()
            Catch ex As Exception
                transaction.Rollback()
            End Try
            command.Dispose()
            CN.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves one punch against the schedule. It picks the tolerances, loads the schedule or falls
    ''' back to SAVERECORDOVERTIME, and places the punch inside a tolerance-widened window, possibly
    ''' on the previous or next day. It then computes Hourse, the late or early minutes, and OV, the
    ''' minutes outside the schedule, and finally replaces the stored record. A punch outside the
    ''' widened window is not saved at all.
    ''' </summary>
    Sub SAVERECORD(DateDayIn As String, PeriodType As Integer, PeriodCurrNo As String, TimeCurr As String, Notes As String)
        Try
            ' Each in punch resets ST, so the out punch that follows sees only the ST set by its
            ' own period's in punch.
            If PeriodType = 0 Then ST = 0
            Obj(5) = TimeCurr
            Dim SS1 As Integer = 0
            Using CNCount As New SqlClient.SqlConnection(SqlConstring)
                ' Counts how many scheduled periods the employee has on the date's weekday.
                Using cmdCount As New SqlClient.SqlCommand("Select Count(*) from EmployessPeriod where EmployeeCode=@EmployeeCode and DayID=(Select datepart (dw, (@DateDayIn)))", CNCount)
                    cmdCount.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
                    cmdCount.Parameters.AddWithValue("@DateDayIn", DateDayIn)
                    CNCount.Open()
                    SS1 = CInt(cmdCount.ExecuteScalar())
                End Using
            End Using
            ' Exactly one scheduled period selects the period-one tolerances. Zero or two or more
            ' select period two's, so two rows on the weekday use PO2 and PC2.
            If SS1 = 1 Then

                PO = PO1
                PC = PC1
            Else
                PO = PO2
                PC = PC2
            End If
            If SS1 = 0 Then
            Else
                SS1 = 2
            End If
            ' This call both tests for a schedule and loads Obj(0) to Obj(4). An empty result
            ' sends the punch down the unscheduled path.
            If GetAttandancePriod(CmbEmpNo.Text, PeriodCurrNo, DateDayIn) = "" Then
                Call SAVERECORDOVERTIME(DateDayIn, PeriodType, PeriodCurrNo, TimeCurr, Notes)
                Exit Sub
            End If
            Dim DayINFrom As String = "0"
            Dim DayINTo As String = "0"
            Dim DayINCurr As String = "0"
            Dim Gettime As TimeSpan
            Dim Hourse As Integer = 0
            ' The start falls on the previous day only when FromTime24 itself is negative. For
            ' example, FromTime24 = 1 with PO = 2 gives -1 < 0, but DayINFrom stays "0", while
            ' FromTime24 = -2 gives "1".
            If Val(Obj(3)) - Val(PO) < 0 Then
                If Val(Obj(3)) < 0 Then
                    DayINFrom = "1"
                Else
                    DayINFrom = "0"
                End If
            Else
                DayINFrom = "0"
            End If
            ' Likewise, ToTime24 = 26 gives DayINTo "1", while ToTime24 = 23 with PC = 2 reaches
            ' 25 but keeps "0".
            If Val(Obj(4)) + Val(PC) >= 24 Then
                If Val(Obj(4)) >= 24 Then
                    DayINTo = "1"
                Else
                    DayINTo = "0"
                End If
            Else
                DayINTo = "0"
            End If

            Dim FromTime As DateTime = Format(DateAdd(DateInterval.Hour, CInt(-PO), CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(-DayINFrom), DateDayIn)) & " " & CStr(Obj(0)))), "yyyy/MM/dd HH:mm:ss")
            Dim ToTime As DateTime = Format(DateAdd(DateInterval.Hour, CInt(PC), CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(DayINTo), DateDayIn)) & " " & CStr(Obj(1)))), "yyyy/MM/dd HH:mm:ss")
            Dim CurrTime As DateTime = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(DayINCurr), DateDayIn)) & " " & CStr(Obj(5)))), "yyyy/MM/dd HH:mm:ss")


            'CHNGE DAY IN
            If Val(Obj(3)) - Val(PO) < 0 Then
                ' When the widened window reaches back past midnight, a punch that falls outside
                ' it on DateDayIn is tried again on the previous day. DayINCurr "2" marks a punch
                ' that fits on neither day.
                Dim FromTime24DayON As DateTime = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", -1, DateDayIn)) & " " & CStr(Obj(5)))), "yyyy/MM/dd HH:mm:ss")
                If (CurrTime >= FromTime And CurrTime <= ToTime) Then
                ElseIf FromTime24DayON >= FromTime And FromTime24DayON <= ToTime Then
                    CurrTime = FromTime24DayON
                Else
                    DayINCurr = "2"
                End If
            ElseIf Val(Obj(4)) + Val(PC) >= 24 Then
                ' Same test for a window that reaches past midnight into the next day, trying the
                ' punch on the following day.
                Dim ToTime24DayNext As DateTime = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", 1, DateDayIn)) & " " & CStr(Obj(5)))), "yyyy/MM/dd HH:mm:ss")
                If (CurrTime >= FromTime And CurrTime <= ToTime) Then
                ElseIf ToTime24DayNext >= FromTime And ToTime24DayNext <= ToTime Then
                    CurrTime = ToTime24DayNext
                Else
                    DayINCurr = "2"
                End If
            Else
                CurrTime = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(DayINCurr), DateDayIn)) & " " & CStr(Obj(5)))), "yyyy/MM/dd HH:mm:ss")
            End If
            ' An out-of-window punch leaves the existing record, ST and OV untouched.
            If DayINCurr = "2" Then
                Exit Sub
            End If
            ' Rebuilt without tolerance hours, so the minutes below are measured against the exact
            ' schedule.
            FromTime = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(-DayINFrom), DateDayIn)) & " " & CStr(Obj(0)))), "yyyy/MM/dd HH:mm:ss")
            ToTime = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(DayINTo), DateDayIn)) & " " & CStr(Obj(1)))), "yyyy/MM/dd HH:mm:ss")

            ' For an in punch, Hourse is the late minutes: 0 at or before the start, the whole
            ' scheduled length after the end, otherwise the minutes after the start. With a
            ' schedule of 08:00 to 16:00, a punch at 08:25 gives 25.
            If PeriodType = 0 Then
                If CurrTime <= FromTime Then
                    Hourse = 0
                ElseIf CurrTime >= ToTime Then
                    If ToTime >= FromTime Then
                        Gettime = ToTime - FromTime
                    Else
                        Gettime = FromTime - ToTime
                    End If
                    ' Days and seconds are dropped, so a span of 8 h 30 min 45 s counts as 510.
                    Hourse = Gettime.Hours * 60 + Gettime.Minutes

                ElseIf (CurrTime >= FromTime And CurrTime <= ToTime) Then
                    If CurrTime >= FromTime Then
                        Gettime = CurrTime - FromTime
                    Else
                        Gettime = FromTime - CurrTime
                    End If
                    Hourse = Gettime.Hours * 60 + Gettime.Minutes
                End If
                ' This is the MuLeat allowance. With MuLeat 10, 8 late minutes become 0 and 25
                ' stay 25. Only in punches get this allowance.
                If Val(Hourse) <= Obj(2) Then
                    Hourse = 0
                End If
            Else
                ' For an out punch, Hourse is the early-leave minutes: 0 at or after the end, the
                ' whole scheduled length before the start, otherwise the minutes before the end.
                ' With an end of 16:00, a punch at 15:40 gives 20.
                If CurrTime >= ToTime Then
                    Hourse = 0
                ElseIf CurrTime <= FromTime Then
                    If ToTime >= FromTime Then
                        Gettime = ToTime - FromTime
                    Else
                        Gettime = FromTime - ToTime
                    End If
                    Hourse = Gettime.Hours * 60 + Gettime.Minutes

                ElseIf (CurrTime >= FromTime And CurrTime <= ToTime) Then
                    If CurrTime >= ToTime Then
                        Gettime = CurrTime - ToTime
                    Else
                        Gettime = ToTime - CurrTime
                    End If
                    Hourse = Gettime.Hours * 60 + Gettime.Minutes
                End If
            End If
            ' For an in punch, OV is the minutes before the start (ST = 1) or after the end (ST =
            ' 2). Inside the window OV is 0 and ST keeps the 0 set at the top.
            If PeriodType = 0 Then
                If CurrTime <= FromTime Then
                    Gettime = FromTime - CurrTime
                    OV = Gettime.Hours * 60 + Gettime.Minutes
                    ST = 1
                ElseIf CurrTime >= ToTime Then
                    Gettime = CurrTime - ToTime
                    OV = Gettime.Hours * 60 + Gettime.Minutes
                    ST = 2
                ElseIf (CurrTime >= FromTime And CurrTime <= ToTime) Then
                    OV = 0
                End If
            Else
                ' For an out punch, OV is measured past the end or before the start and is
                ' combined with the in punch's OV through ST. With ST = 2, an in OV of 30 and an
                ' out punch 90 minutes after the end, OV = 90 - 30 - 30 = 30. With ST = 1, (OV -
                ' x) - OV reduces to -x, so an out punch 20 minutes before the start gives -20.
                If CurrTime >= ToTime Then
                    Gettime = CurrTime - ToTime
                    If ST = 2 Then
                        OV = Gettime.Hours * 60 + Gettime.Minutes - OV - OV
                    Else
                        OV = Gettime.Hours * 60 + Gettime.Minutes
                    End If
                ElseIf CurrTime <= FromTime Then
                    Gettime = FromTime - CurrTime
                    If ST = 1 Then
                        OV = (OV - (Gettime.Hours * 60 + Gettime.Minutes)) - OV
                    Else
                        OV = Gettime.Hours * 60 + Gettime.Minutes
                    End If
                ElseIf (CurrTime >= FromTime And CurrTime <= ToTime) Then
                    OV = 0
                End If
            End If

            Dim command As SqlClient.SqlCommand
            Dim transaction As SqlClient.SqlTransaction
            Dim result As Integer
            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            CN.Open()
            command = New SqlClient.SqlCommand
            command.Connection = CN
            ' The delete and the insert run in one transaction, so a failed insert is rolled back.
            transaction = CN.BeginTransaction()
            command.Transaction = transaction
            command.CommandType = CommandType.Text
            command.CommandText = "Delete  from AttendanceEmployessPeriod where EmployeeCode=@EmployeeCode and PeriodNo=@PeriodNo and DateInsert=@DateInsert and TypePeriod=@TypePeriod"
            command.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            command.Parameters.AddWithValue("@PeriodNo", PeriodCurrNo)
            command.Parameters.AddWithValue("@DateInsert", DateDayIn)
            command.Parameters.AddWithValue("@TypePeriod", PeriodType)
            result = command.ExecuteNonQuery
            Try
                command.Parameters.Clear()   ' TO DELET PARAMITER
                command.CommandText = "INSERT INTO [dbo].[AttendanceEmployessPeriod] ([FromTime],[ToTime] ,[Hourse] ,[EmployeeCode] ,[PeriodNo] ,[DepartmentID] ,[Notes] ,[DateInsert],[TimeInsert],[TypePeriod],[TypeAtten],[AveLeat],[MuLeat]) VALUES(@FromTime,@ToTime ,@Hourse ,@EmployeeCode ,@PeriodNo ,@DepartmentID ,@Notes ,@DateInsert,@TimeInsert,@TypePeriod,@TypeAtten,@AveLeat,@MuLeat)"
                command.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@Hourse", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@PeriodNo", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                command.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
                command.Parameters.Add("@DateInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                command.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypePeriod", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@TypeAtten", SqlDbType.Int).Direction = ParameterDirection.Input
                command.Parameters.Add("@AveLeat", SqlDbType.Float).Direction = ParameterDirection.Input
                command.Parameters.Add("@MuLeat", SqlDbType.Int).Direction = ParameterDirection.Input

                ' The exact scheduled times are stored as HH:mm:ss, and Hourse and OV go into the
                ' Hourse and AveLeat columns.
                command.Parameters(0).Value = Format(FromTime, "HH:mm:ss")
                command.Parameters(1).Value = Format(ToTime, "HH:mm:ss")
                command.Parameters(2).Value = Hourse
                command.Parameters(3).Value = CmbEmpNo.Text
                command.Parameters(4).Value = PeriodCurrNo
                command.Parameters(5).Value = Clsmain.GetEnter4("EmployeesDetails", "DepartmentID", "EmployeeCode", CmbEmpNo.Text)
                command.Parameters(6).Value = Notes
                command.Parameters(7).Value = DateDayIn
                ' TimeInsert keeps the punch exactly as typed in the grid.
                command.Parameters(8).Value = TimeCurr
                command.Parameters(9).Value = PeriodType
                command.Parameters(10).Value = 1
                command.Parameters(11).Value = OV
                command.Parameters(12).Value = 1

                result = command.ExecuteNonQuery
                transaction.Commit()
            Catch ex As Exception
                transaction.Rollback()
            End Try
            command.Dispose()
            CN.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Active only in edit mode. It cancels validation, which keeps focus on the cell, when the
    ''' punch column being validated holds text that IsDate rejects. Placeholder texts ("-------",
    ''' empty, "__:__:__") are accepted. A period whose Outcom cell is "===" is not checked.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        Try
            If BtnSave.Enabled = True Then
                If DataGridView1.CurrentRow.Cells("Outcom1").Value.ToString <> "===" Then
                    If DataGridView1.CurrentRow.Cells("Incom1").Value.ToString <> "-------" Then
                        If DataGridView1.CurrentRow.Cells("Incom1").Value.ToString <> "" Then
                            If DataGridView1.CurrentRow.Cells("Incom1").Value.ToString <> "__:__:__" Then
                                If e.ColumnIndex = DataGridView1.Columns("Incom1").Index.ToString Then
                                    If IsDate(DataGridView1.CurrentRow.Cells("Incom1").Value.ToString) Then
                                    Else
                                        e.Cancel = True

                                    End If
                                End If
                            End If
                        End If
                    End If
                    If DataGridView1.CurrentRow.Cells("Outcom1").Value.ToString <> "-------" Then
                        If DataGridView1.CurrentRow.Cells("Outcom1").Value.ToString <> "" Then
                            If DataGridView1.CurrentRow.Cells("Outcom1").Value.ToString <> "__:__:__" Then
                                If e.ColumnIndex = DataGridView1.Columns("Outcom1").Index.ToString Then
                                    If IsDate(DataGridView1.CurrentRow.Cells("Outcom1").Value.ToString) Then
                                    Else
                                        e.Cancel = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                If DataGridView1.CurrentRow.Cells("Outcom2").Value.ToString <> "===" Then
                    If DataGridView1.CurrentRow.Cells("Incom2").Value.ToString <> "-------" Then
                        If DataGridView1.CurrentRow.Cells("Incom2").Value.ToString <> "" Then
                            If DataGridView1.CurrentRow.Cells("Incom2").Value.ToString <> "__:__:__" Then
                                If e.ColumnIndex = DataGridView1.Columns("Incom2").Index.ToString Then
                                    If IsDate(DataGridView1.CurrentRow.Cells("Incom2").Value.ToString) Then
                                    Else
                                        e.Cancel = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If DataGridView1.CurrentRow.Cells("Outcom2").Value.ToString <> "-------" Then
                        If DataGridView1.CurrentRow.Cells("Outcom2").Value.ToString <> "" Then
                            If DataGridView1.CurrentRow.Cells("Outcom2").Value.ToString <> "__:__:__" Then
                                If e.ColumnIndex = DataGridView1.Columns("Outcom2").Index.ToString Then
                                    If IsDate(DataGridView1.CurrentRow.Cells("Outcom2").Value.ToString) Then
                                    Else
                                        e.Cancel = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default data-error dialog. Conversion errors in bound
    ''' cells are ignored.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Saves every day row. For each period and each punch: if both cells hold real values, the
    ''' punch is saved. If either holds "__:__:__", the stored punch is deleted. If either is
    ''' "-------" or empty, nothing happens. Afterwards the form returns to view mode and reloads
    ''' from the database.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Must run before the loop, because SAVERECORD picks its tolerances from the fields filled
        ' here.
        Call GetPeriodSetting()
        Dim DayID As String = ""
        ' Picks the date column that LoadLeave left holding the procedure's own date, for either
        ' calendar setting.
        If Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo") = "0" Then
            DayID = "DayNa"
        Else
            DayID = "DayNaH"
        End If

        For Each rowItem As DataGridViewRow In DataGridView1.Rows
            If rowItem.IsNewRow = False Then
                ' The "===" row ends the day rows, and nothing after it is saved.
                If rowItem.Cells("DayNameA").Value.ToString = "===" Then Exit For
                If rowItem.Cells("Incom1").Value.ToString <> "-------" And rowItem.Cells("Outcom1").Value.ToString <> "-------" Then
                    If rowItem.Cells("Incom1").Value.ToString <> "" And rowItem.Cells("Outcom1").Value.ToString <> "" Then
                        If rowItem.Cells("Incom1").Value.ToString <> "__:__:__" And rowItem.Cells("Outcom1").Value.ToString <> "__:__:__" Then
                            ' Arguments are the date, type 0 for an in punch, period 1, the punch
                            ' text and the notes. The in punch is saved before the out punch on
                            ' the next call so that ST, OV and TimeIn pass between them.
                            Call SAVERECORD(rowItem.Cells(DayID).Value.ToString, 0, 1, rowItem.Cells("Incom1").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        Else
                            ' Period 1's in record is deleted here and its out record below, so a
                            ' "__:__:__" in either cell clears both.
                            Call DeleteDayAttendance(rowItem.Cells(DayID).Value.ToString, 0, 1, rowItem.Cells("Incom1").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        End If
                    End If
                End If
                If rowItem.Cells("Incom1").Value.ToString <> "-------" And rowItem.Cells("Outcom1").Value.ToString <> "-------" Then
                    If rowItem.Cells("Incom1").Value.ToString <> "" And rowItem.Cells("Outcom1").Value.ToString <> "" Then
                        If rowItem.Cells("Incom1").Value.ToString <> "__:__:__" And rowItem.Cells("Outcom1").Value.ToString <> "__:__:__" Then
                            Call SAVERECORD(rowItem.Cells(DayID).Value.ToString, 1, 1, rowItem.Cells("Outcom1").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        Else
                            Call DeleteDayAttendance(rowItem.Cells(DayID).Value.ToString, 1, 1, rowItem.Cells("Outcom1").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        End If
                    End If
                End If

                If rowItem.Cells("Incom2").Value.ToString <> "-------" And rowItem.Cells("Outcom2").Value.ToString <> "-------" Then
                    If rowItem.Cells("Incom2").Value.ToString <> "" And rowItem.Cells("Outcom2").Value.ToString <> "" Then
                        If rowItem.Cells("Incom2").Value.ToString <> "__:__:__" And rowItem.Cells("Outcom2").Value.ToString <> "__:__:__" Then
                            ' Period 2 follows the same in-then-out order as period 1.
                            Call SAVERECORD(rowItem.Cells(DayID).Value.ToString, 0, 2, rowItem.Cells("Incom2").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        Else
                            Call DeleteDayAttendance(rowItem.Cells(DayID).Value.ToString, 0, 2, rowItem.Cells("Incom2").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        End If
                    End If
                End If
                If rowItem.Cells("Incom2").Value.ToString <> "-------" And rowItem.Cells("Outcom2").Value.ToString <> "-------" Then
                    If rowItem.Cells("Incom2").Value.ToString <> "" And rowItem.Cells("Outcom2").Value.ToString <> "" Then
                        If rowItem.Cells("Incom2").Value.ToString <> "__:__:__" And rowItem.Cells("Outcom2").Value.ToString <> "__:__:__" Then
                            Call SAVERECORD(rowItem.Cells(DayID).Value.ToString, 1, 2, rowItem.Cells("Outcom2").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        Else
                            Call DeleteDayAttendance(rowItem.Cells(DayID).Value.ToString, 1, 2, rowItem.Cells("Outcom2").Value.ToString, rowItem.Cells("Notes").Value.ToString)
                        End If
                    End If
                End If

            End If
        Next
        ' View mode is restored before the reload, so the reloaded grid opens read-only.
        Call BtnEnableFalse()
        MessageBox.Show(Clsmain.GetMsg("ZAtteUpdate"), Clsmain.GetMsg("HeaderRepN"))
        Call LoadLeave()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNENABLEDTRUE()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub

    Private Sub BtnDetails_Click_1(sender As Object, e As EventArgs) Handles BtnDetails.Click
        Call LoadLeave()
    End Sub
    ''' <summary>
    ''' Makes the last row's DayNameA cell current, which scrolls the grid to the end. Errors, such
    ''' as a missing column, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("DayNameA", Me.DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renumbers column S from 1 over all rows before the "===" row each time rows are added, so
    ''' the numbering is rebuilt in full for every batch.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim Cnt As Integer = 1
            For Each rowItem As DataGridViewRow In DataGridView1.Rows
                If rowItem.IsNewRow = False Then
                    If rowItem.Cells("DayNameA").Value = "===" Then Exit Try
                    rowItem.Cells("S").Value = Cnt
                    Cnt = Cnt + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills each day row with the employee's scheduled in and out times for both periods. This
    ''' changes only the grid, so Save has to be pressed to store the values. The button is enabled
    ''' only in edit mode, and the fill runs only after the user confirms.
    ''' </summary>
    Private Sub BtnClosePeriod_Click(sender As Object, e As EventArgs) Handles BtnClosePeriod.Click
        If CmbEmpNo.SelectedValue <> "0" Then
            Dim MSGG As String = MessageBox.Show(Clsmain.GetMsg("ClosePeriod"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If MSGG = vbYes Then
                For Each rowItem As DataGridViewRow In DataGridView1.Rows
                    If rowItem.IsNewRow = False Then
                        ' This method stops at "===" in DayNa, while Save and renumbering test
                        ' DayNameA.
                        If rowItem.Cells("DayNa").Value = "===" Then Exit Sub
                        Call ShowConData(1, rowItem.Cells("DayNa").Value.ToString)
                        Call ShowConData(2, rowItem.Cells("DayNa").Value.ToString)

                        ' A period with no schedule on that weekday writes empty strings, and Save
                        ' then skips that period.
                        rowItem.Cells("Incom1").Value = PS1
                        rowItem.Cells("Outcom1").Value = PE1

                        rowItem.Cells("Incom2").Value = PS2
                        rowItem.Cells("Outcom2").Value = PE2
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the scheduled FromTime and ToTime of period T on the date's weekday into PS1/PE1 or
    ''' PS2/PE2, or empties them when there is no row. A T other than 1 or 2 changes nothing. A
    ''' swallowed error leaves the previous values, which the caller then copies into the grid.
    ''' </summary>
    Function ShowConData(T As Integer, DateIn As String)
        Try
            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = CN
            Dim RD As SqlClient.SqlDataReader
            CN.Open()
            cmd.CommandText = "Select * from EmployessPeriod where PeriodNo =@PeriodNo and EmployeeCode=@EmployeeCode and DayID=(Select datepart (dw, (@DateIn)))"
            cmd.Parameters.AddWithValue("@PeriodNo", T)
            cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            cmd.Parameters.AddWithValue("@DateIn", DateIn)

            RD = cmd.ExecuteReader
            If RD.Read = True Then

                If T = 1 Then
                    PS1 = RD("FromTime").ToString
                    PE1 = RD("ToTime").ToString
                ElseIf T = 2 Then
                    PS2 = RD("FromTime").ToString
                    PE2 = RD("ToTime").ToString
                End If
            Else
                If T = 1 Then
                    PS1 = ""
                    PE1 = ""

                ElseIf T = 2 Then
                    PS2 = ""
                    PE2 = ""
                End If
            End If
            RD.Close()
            CN.Close()
        Catch ex As Exception

        End Try
    End Function

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub CmbEmpName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpName.SelectedIndexChanged

    End Sub
End Class
