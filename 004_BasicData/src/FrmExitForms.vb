' Records employee exit permissions: requests to leave during the working day, stored in the
' PermissionExit table. On load the employee pickers are filled and every other input is locked.
' Choosing an employee and typing the matching password shows the photo and the employee's
' permissions and enables New, Search and Print. New numbers an order and fills the times from the
' employee's schedule. Changing the times recomputes the minutes. Save runs Validations, including
' an overlap query, then inserts the row and returns the form to the locked state. Because of
' Option Compare Text, every = comparison of strings in this class ignores case, including the
' password check.
Option Compare Text

Imports Classes
Imports Reports
Imports PointOfSales
Imports System.Data.SqlClient
Imports System.IO

Public Class FrmExitForms
    Dim Clsmain As New ClsClasses
    Dim PermData As New ClsPermissions
    ''' <summary>
    ''' Shared grid source: LoadLeave clears and refills this same table, and DataGridView1 stays
    ''' bound to it. Ad and cmd are replaced on every load.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub CLEARDATA()
        TxtNoMin.Text = ""
        TxtNote.Text = ""
    End Sub
    ''' <summary>
    ''' Checks the inputs in order and stops at the first failure, focusing the control at fault.
    ''' Only the employee checks and the overlap check show a message. The minutes and type checks
    ''' fail silently.
    ''' </summary>
    Function Validations() As Boolean
        Dim RValue As Boolean = True
        If CmbEmpNo.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            RValue = False
            Exit Function
        End If
        If CmbEmpName.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpName.Focus()
            RValue = False
            Exit Function
        End If

        ' TxtNoMin comes from the time pickers, so an end time at or before the start (for example
        ' 09:00 to 08:30 gives -30) is rejected here, as is the 08:00 to 08:00 default.
        If Val(TxtNoMin.Text) <= 0 Then
            DTLeaveStart.Focus()
            RValue = False
            Exit Function
        End If
        ' Index 0 of the type list counts as no type chosen. The index itself is what SAVERECORD
        ' stores as PermissionType.
        If CmbTypeExit.SelectedIndex = 0 Then
            CmbTypeExit.Focus()
            RValue = False
            Exit Function
        End If
        ' Counts this employee's permissions on the same order date whose start or end falls
        ' inside the new range. For example, an existing 10:00 to 11:00 against a new 10:30 to
        ' 12:00 matches on ToTime 11:00, so the count is 1 and the save is refused.
        Dim Overlaps As Integer
        Using Conn As New SqlConnection(SqlConstring)
            Using Comm As New SqlCommand("Select Count(*) from PermissionExit where PermissionOrderDate=@PermissionOrderDate and EmployeeCode=@EmployeeCode and (FromTime  BETWEEN @FromTime AND @ToTime Or ToTime BETWEEN @FromTime AND @ToTime)", Conn)
                Comm.Parameters.Add("@PermissionOrderDate", SqlDbType.NVarChar, 50).Value = DtOrder.Text
                Comm.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Value = CmbEmpNo.Text
                Comm.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Value = DTLeaveStart.Text
                Comm.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Value = DTPLeaveEnd.Text
                Conn.Open()
                Overlaps = Convert.ToInt32(Comm.ExecuteScalar())
            End Using
        End Using
        If Overlaps > 0 Then
            MessageBox.Show(Clsmain.GetMsg("SameExitTime"), Clsmain.GetMsg("HeaderRepN"))
            DTLeaveStart.Focus()
            RValue = False
            Exit Function
        End If
        Return RValue
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts mirror the buttons: F2 New, F4 Print, F5 Save, F7 Search, Esc Exit. Each
    ''' acts only while its button is enabled, so keys follow the same state rules as clicks.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If BtnSearch.Enabled = True Then
                Call LoadLeave("1")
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
        If Validations() = 0 Then
            Exit Sub
        Else
            Call SAVERECORD()
        End If
    End Sub
    ''' <summary>
    ''' Inserts one permission row. Parameters are filled by position, so the order of the Add calls
    ''' must match the index assignments below. The connection is opened before the Try block, and a
    ''' failed insert leaves the form unchanged without a message.
    ''' </summary>
    Sub SAVERECORD()
        Dim Numrows As Integer
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim Comm As New SqlCommand
        Comm.Connection = Conn
        Comm.CommandType = CommandType.Text
        Try
            Comm.CommandText = "Insert into PermissionExit (PermissionOrderNo,EmployeeCode,PermissionOrderDate,FromTime,ToTime,Note,PermissionType,NoMinutes,PermissionDone) Values (@PermissionOrderNo,@EmployeeCode,@PermissionOrderDate,@FromTime,@ToTime,@Note,@PermissionType,@NoMinutes,@PermissionDone)"
            Comm.Parameters.Add("@PermissionOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@PermissionOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@PermissionType", SqlDbType.Int).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@NoMinutes", SqlDbType.Int).Direction = ParameterDirection.Input
            Comm.Parameters.Add("@PermissionDone", SqlDbType.Bit).Direction = ParameterDirection.Input

            ' The stored order number comes from a fresh MaxRecordC2 call at save time, not from
            ' the text shown in TxtOrderNo.
            Comm.Parameters(0).Value = Clsmain.MaxRecordC2("PermissionExit", "PermissionOrderNo")
            Comm.Parameters(1).Value = CmbEmpNo.Text
            Comm.Parameters(2).Value = DtOrder.Text
            Comm.Parameters(3).Value = DTLeaveStart.Text
            Comm.Parameters(4).Value = DTPLeaveEnd.Text
            Comm.Parameters(5).Value = TxtNote.Text
            Comm.Parameters(6).Value = CmbTypeExit.SelectedIndex
            Comm.Parameters(7).Value = Val(TxtNoMin.Text)
            ' New requests always start with PermissionDone false, so they list as not approved.
            Comm.Parameters(8).Value = "False"
            Numrows = Comm.ExecuteNonQuery()
            ' After a successful insert, the employee's list is reloaded and the form goes back to
            ' the locked browse state.
            If Numrows > 0 Then
                Beep()
                LoadLeave("1")
                Call BTNENABLEDTRUE()
            End If
        Catch ex As Exception
        End Try
        Comm.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Fills both employee pickers from the same view filter (Active = 0). One lists codes and the
    ''' other lists names in both languages. Setting SelectedValue to 0 leaves each picker on its
    ''' "none chosen" entry, which the other handlers test for.
    ''' </summary>
    Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim Sql As String
        ' Employess
        Sql = "SELECT EmployeeCode,EmployeeCode,EmployeeCode FROM ViewEmployessStatus where Active=" & 0 & ""
        Clsmain.filldataset(CmbEmpNo, ds, Sql, "4")
        CmbEmpNo.SelectedValue = 0
        Sql = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus where Active=" & 0 & ""
        Clsmain.filldataset(CmbEmpName, ds, Sql, "4")
        CmbEmpName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Prefills the leave times with period 1 of the employee's shift for the weekday of the order
    ''' date. The weekday number from datepart(dw) depends on the server's first-day-of-week
    ''' setting. If there is no matching row, both times become 08:00:00, which gives zero minutes
    ''' until the user edits them.
    ''' </summary>
    Function ShowDataTime()
        Try
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim Comm As New SqlCommand
            Comm.Connection = Conn
            Conn.Open()
            Comm.CommandText = "Select * from EmployessPeriod where PeriodNo =1 and EmployeeCode=@EmployeeCode and DayID=(Select datepart (dw, (@OrderDate)))"
            Comm.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Comm.Parameters.AddWithValue("@OrderDate", Convert.ToString(Clsmain.ConvertDateCalendar(CDate(DtOrder.Text), "Gregorian", "ar-Sa")))
            Dim dr As SqlDataReader = Comm.ExecuteReader
            If dr.Read() Then
                DTLeaveStart.Text = dr("FromTime").ToString
                DTPLeaveEnd.Text = dr("ToTime").ToString
            Else
                DTLeaveStart.Text = "08:00:00"
                DTPLeaveEnd.Text = "08:00:00"
            End If
            dr.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Keeps the name picker in step with the code picker by looking up the name column for the
    ''' current language. It also clears the password and shows an empty grid, so a new employee
    ''' must be unlocked again.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged

        Try
            If CmbEmpNo.SelectedValue = "0" Then
                CmbEmpName.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If

            TxtPasswordNo.Text = ""
            LoadLeave("0")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves on to the password. Ctrl opens the employee search. An NOR of "0" means nothing
    ''' was picked. Otherwise the chosen code is written into CmbEmpNo, which moves the selection
    ''' when it matches an item.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPasswordNo.Focus()
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "9" 'Employees
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then
                    CmbEmpNo.Text = FSearch.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' On Enter, focus goes to the name picker when no code is chosen and to the password
    ''' otherwise. Ctrl opens the same employee search as the name picker.
    ''' </summary>
    Private Sub CmbEmpNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbEmpNo.SelectedValue = "0" Then
                    CmbEmpName.Focus()
                Else
                    TxtPasswordNo.Focus()
                End If
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "9" 'Employees
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then
                    CmbEmpNo.Text = FSearch.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Uses SelectionChangeCommitted, which fires only on user choices, so writing CmbEmpNo.Text
    ''' here does not bounce back through the code picker's handler that rewrites this picker's
    ''' text.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If CmbEmpName.SelectedValue = "0" Then
                CmbEmpNo.SelectedValue = "0"
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
            TxtPasswordNo.Text = ""
            LoadLeave("0")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Colours the Task cell green when it equals the "Done" message and red otherwise. Errors such
    ''' as a row index of -1 are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try

            If DataGridView1.Rows(e.RowIndex).Cells("Task").Value = Clsmain.GetMsg("Done") Then
                Me.DataGridView1(DataGridView1.Columns("Task").Index, Me.DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Green
            Else
                Me.DataGridView1(DataGridView1.Columns("Task").Index, Me.DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Red
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' The setting TypeCalendarNo picks the time layout. "0" shows HH:mm:ss, and any other value
    ''' reverses the field order.
    ''' </summary>
    Private Sub FrmExitForms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbTypeExit.SelectedIndex = 0
        If Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo") = "0" Then
            DTLeaveStart.CustomFormat = "HH:mm:ss"
            DTPLeaveEnd.CustomFormat = "HH:mm:ss"
        Else
            DTLeaveStart.CustomFormat = "ss:mm:HH"
            DTPLeaveEnd.CustomFormat = "ss:mm:HH"
        End If
        CmbEmpNo.Focus()
        Call BTNENABLEDTRUE()
    End Sub


    ''' <summary>
    ''' T = "0" loads only rows whose order number is '0', which gives the grid its columns while no
    ''' employee is unlocked. Any other value loads all of the current employee's permissions in
    ''' numeric order-number order. The Task column is built in SQL from the approval flag using
    ''' localized messages.
    ''' </summary>
    Private Sub LoadLeave(ByVal T As String)

        If T = "0" Then
            Ad = New SqlDataAdapter("Select PermissionOrderNo,PermissionOrderDate,FromTime,ToTime,Note,Case when PermissionDone=1 then N'" & Clsmain.GetMsg("Aprove") & "' else N'" & Clsmain.GetMsg("NotAprove") & "' end as Task from PermissionExit where  PermissionOrderNo='0' ", SqlConstring)
        Else
            Ad = New SqlDataAdapter("Select PermissionOrderNo,PermissionOrderDate,FromTime,ToTime,Note,Case when PermissionDone=1 then N'" & Clsmain.GetMsg("Aprove") & "' else N'" & Clsmain.GetMsg("NotAprove") & "' end as Task from PermissionExit where EmployeeCode =@EmployeeCode order by convert(int,PermissionOrderNo) ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        End If
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first keeps rows from a previous load out of the reused table.
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        MoveRow()
    End Sub
    ''' <summary>
    ''' Selects the last row, which is the highest order number after a full load. BTNPRINTED prints
    ''' whichever row is current.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                Me.DataGridView1.CurrentCell = DataGridView1("PermissionOrderNo", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DTLeaveStart_KeyUp(sender As Object, e As KeyEventArgs) Handles DTLeaveStart.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DTPLeaveEnd.Focus()
        End Select
    End Sub
    Private Sub DTLeaveEnd_KeyUp(sender As Object, e As KeyEventArgs) Handles DTPLeaveEnd.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeExit.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Handles both pickers. The minutes are end minus start, so 08:00:00 to 09:30:00 gives 90. A
    ''' value that fails to parse leaves TxtNoMin as it was.
    ''' </summary>
    Private Sub DTLeaveStart_ValueChanged(sender As Object, e As EventArgs) Handles DTLeaveStart.ValueChanged, DTPLeaveEnd.ValueChanged
        Try
            Dim Exittype As String = "0"
            Dim dtStart As DateTime = DTLeaveStart.Text
            Dim dtEnd As DateTime = DTPLeaveEnd.Text
            Dim dtInterval As TimeSpan = dtEnd - dtStart
            TxtNoMin.Text = dtInterval.TotalMinutes
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmTypeLeave_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeExit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()
        End Select
    End Sub

    Private Sub TxtPasswordNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPasswordNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtPasswordNo.Text.Trim = "" Then
                    TxtPasswordNo.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every keystroke. As soon as the trimmed text equals the stored password for the
    ''' chosen code, the employee is unlocked: photo, permission list, and the New, Search and Print
    ''' buttons. Save stays off until New is pressed.
    ''' </summary>
    Private Sub TxtPasswordNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPasswordNo.TextChanged
        Try
            Dim PasswordNo As String
            PasswordNo = Clsmain.GetEnter4("EmployeesDetails", "Passwords", "EmployeeCode", CmbEmpNo.Text)
            If PasswordNo.Trim = TxtPasswordNo.Text.Trim Then
                Call SHOWPHOTO()
                Call LoadLeave("1")
                BtnSave.Enabled = False
                BtnNew.Enabled = True
                BtnSearch.Enabled = True
                BtnPrint.Enabled = True
                BtnNew.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the employee photo from EmpImage. Empty bytes clear the picture. When no row is found
    ''' the picture is left as it is, and any error, such as unreadable image data, clears it.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Try
            Dim Conn As New SqlConnection
            Dim sql As String
            Conn.ConnectionString = SqlConstring
            sql = "SELECT EmpImage FROM dbo.EmployeesDetails WHERE EmployeeCode = @EmployeeCode"
            If Conn.State = ConnectionState.Open Then Conn.Close()
            Conn.Open()
            Dim cmd As New SqlCommand(sql, Conn)
            cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Dim btImage() As Byte
            btImage = cmd.ExecuteScalar
            If Not btImage Is Nothing Then
                If btImage.Length > 0 Then
                    Dim ImageMS As New MemoryStream(btImage, True)
                    ImageMS.Write(btImage, 0, btImage.Length)
                    PCBLog.Image = New Bitmap(ImageMS)
                    ImageMS.Close()
                    PCBLog.BorderStyle = BorderStyle.FixedSingle
                Else
                    PCBLog.Image = Nothing
                    PCBLog.BorderStyle = BorderStyle.None
                End If
            End If
            Conn.Close()
        Catch ex As Exception
            PCBLog.Image = Nothing
            PCBLog.BorderStyle = BorderStyle.None
        End Try
    End Sub
    ''' <summary>
    ''' Switches to entry mode: a proposed order number, today's date, no type chosen and times from
    ''' the schedule. The password box is disabled while a request is being entered.
    ''' </summary>
    Sub BTNADDRECORD()
        BtnEnableFalse()
        TxtOrderNo.Text = Clsmain.MaxRecordC2("PermissionExit", "PermissionOrderNo")
        DtOrder.Text = Format(Now, "yyyy/MM/dd")
        DTLeaveStart.Focus()
        CmbTypeExit.SelectedIndex = 0
        ShowDataTime()
        TxtPasswordNo.Enabled = False
    End Sub

    ''' <summary>
    ''' Locked browse state: every text box, combo box and picker in the form is disabled, then only
    ''' the employee pickers and the password are re-enabled. BtnNew is not touched and keeps
    ''' whatever state it had.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSearch.Enabled = False
        BtnSave.Enabled = False
        BtnExit.Enabled = True
        BtnPrint.Enabled = False
        EnableFalseTextBox(Me)
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        TxtPasswordNo.Enabled = True
        DtOrder.Enabled = False
    End Sub
    ''' <summary>
    ''' Entry state: all inputs are enabled except the employee pickers and the order date, and only
    ''' Save and Exit act.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnNew.Enabled = False
        BtnSearch.Enabled = False
        BtnSave.Enabled = True
        BtnExit.Enabled = True
        BtnPrint.Enabled = False
        EnableTrueTextBox(Me)
        CmbEmpNo.Enabled = False
        CmbEmpName.Enabled = False
        TxtPasswordNo.Enabled = True
        DtOrder.Enabled = False
    End Sub
    ''' <summary>
    ''' Recurses into each child before testing its type, so controls inside panels and group boxes
    ''' are reached too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then CType(ctl, TextBox).Enabled = False
            If TypeOf ctl Is ComboBox Then CType(ctl, ComboBox).Enabled = False
            If TypeOf ctl Is DateTimePicker Then CType(ctl, DateTimePicker).Enabled = False
        Next
    End Sub

    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then CType(ctl, TextBox).Enabled = True
            If TypeOf ctl Is ComboBox Then CType(ctl, ComboBox).Enabled = True
            If TypeOf ctl Is DateTimePicker Then CType(ctl, DateTimePicker).Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Switches the keyboard to Arabic input whenever the note box gets focus.
    ''' </summary>
    Private Sub TxtNote_GotFocus(sender As Object, e As EventArgs) Handles TxtNote.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    ''' <summary>
    ''' Enter in the note moves focus to Save, ending the Enter-key chain that runs from the start
    ''' time through end time, type and note.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Call LoadLeave("1")
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints the grid's current row for the chosen employee, with quotes doubled in both values.
    ''' The report file follows the language. Any language other than the two listed leaves
    ''' ReportName empty. Failures, including having no current row, are swallowed.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim selection As String = ""
            Dim DSR As New DSReport
            selection = "Select * from View_PermissionExit where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and PermissionOrderNo='" & Convert.ToString(DataGridView1.CurrentRow.Cells("PermissionOrderNo").Value).Replace("'", "''") & "' Order By Convert(int,PermissionOrderNo)"
            Dim ReportName As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\RbtOverExit.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\RbtOverExitEng.rpt"
            End If
            Dim Rptv As New ClsReport
            Rptv.SetvaluesForReport(selection, DSR, ReportName, "View_PermissionExit")
            Dim frm As New FrmMainReport
            frm.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub

    ''' <summary>
    ''' Leaving either picker with no employee chosen disables New, so no request can be started
    ''' without an employee.
    ''' </summary>
    Private Sub CmbEmpNo_Leave(sender As Object, e As EventArgs) Handles CmbEmpNo.Leave
        If CmbEmpNo.SelectedValue = 0 Then
            BtnNew.Enabled = False
        End If
    End Sub

    Private Sub CmbEmpName_Leave(sender As Object, e As EventArgs) Handles CmbEmpName.Leave
        If CmbEmpName.SelectedValue = 0 Then
            BtnNew.Enabled = False
        End If
    End Sub

End Class
