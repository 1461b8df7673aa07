' Manages employee exit-permission records in the PermissionExit table, showing one employee's
' records at a time. Choosing an employee by code, by name or through the search dialog reloads
' the grid through LoadLeave, and clicking a grid row copies the full record into the entry fields
' through ShowConData. New and Edit switch the form into editing state through BtnEnableFalse and
' set the shared flag X, which Save reads after Validations passes to choose between SAVERECORD
' and UPDATERECORD. A successful write returns the form to browse state through BTNENABLEDTRUE and
' refreshes the grid. The function keys in ProcessCmdKey repeat the buttons and check each
' button's Enabled state first, so the permission and archive checks limit the keyboard as well.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmExitData
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds the grid rows. The same object is cleared and refilled on every load, so the grid
    ''' stays bound to one table for the life of the form.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' This is the class-level command builder created in LoadLeave. The methods that write records
    ''' declare their own local cmd, which hides this field inside them.
    ''' </summary>
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Selects the Save mode: False inserts and True updates. It starts as True, so Save updates
    ''' unless New was pressed first.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' When a caller sets this before the form loads, the form opens on that record and then resets
    ''' the field to an empty string.
    ''' </summary>
    Public OrderID As String = ""
    ''' <summary>
    ''' Called at the end of BTNENABLEDTRUE, so these checks override the unconditional True values
    ''' set there for New, Edit, Delete and Print.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 351)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 352)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 353)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 354)
    End Sub
    ''' <summary>
    ''' Blanks text boxes and combo boxes placed on the form and one container level below it.
    ''' Controls nested deeper, date pickers and the check box keep their values.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each Ctrl In Me.Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Then
                Ctrl.Text = ""
            End If
            For Each cc As Control In Ctrl.Controls
                If TypeOf cc Is TextBox Or TypeOf cc Is ComboBox Then
                    cc.Text = ""
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, unlike CLEARDATA, and disables every TextBox,
    ''' ComboBox and DateTimePicker it finds.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                CType(ctrl, DateTimePicker).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox. It enables the same three control types throughout the tree.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf ctrl Is DateTimePicker Then
                CType(ctrl, DateTimePicker).Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Browse state. All inputs are disabled first, then permissions decide the buttons, and
    ''' finally the employee selectors and Browse are enabled again so the user can switch employees
    ''' but not edit fields.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnNew.Enabled = True
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        ChkLeave.Enabled = False
        CmbEmpNo.Enabled = True

        CmbEmpName.Enabled = True
        BtnBrowse.Enabled = True
    End Sub
    ''' <summary>
    ''' Editing state. All inputs are enabled, then the employee selectors are locked so the record
    ''' stays tied to the employee already chosen. The check box opens only when the permission
    ''' string grants code 365.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnNew.Enabled = False
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        EnableTrueTextBox(Me)
        ChkLeave.Enabled = False
        CmbEmpNo.Enabled = False
        CmbEmpName.Enabled = False
        BtnBrowse.Enabled = False

        If (ClsPer.HasPermission(PermissionString, 365) = True) Then
            ChkLeave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when validation fails, so the form stays in editing state with the focus on the
    ''' field that failed.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If (Validations()) Then

            If (X = False) Then
                SAVERECORD()
            Else
                If (X = True) Then
                    UPDATERECORD()
                End If
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the
    ''' field. Index 0 of the type combo counts as no choice and fails without a message. Val turns
    ''' non-numeric minutes such as "abc" into 0, which also fails.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If CmbEmpNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNo"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            Validations = False
        ElseIf CmbEmpName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNa"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpName.Focus()
            Validations = False
        ElseIf TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtOrderNo.Focus()
            Validations = False
        ElseIf CmbTypeExit.SelectedIndex = 0 Then
            CmbTypeExit.Focus()
            Validations = False
        ElseIf Val(TxtNoMin.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectMunites"), Clsmain.GetMsg("HeaderRepN"))
            TxtNoMin.Focus()
            Validations = False
        ElseIf CountSameExitTime() > 0 Then
            MessageBox.Show(Clsmain.GetMsg("SameExitTime"), Clsmain.GetMsg("HeaderRepN"))
            DtOrder.Focus()
            Validations = False

        Else
        End If
    End Function
    ''' <summary>
    ''' Counts this employee's records on the same date whose stored start or end time falls inside
    ''' the new range. For example, a stored 09:00–10:00 and a new 09:30–11:00 gives a count of 1,
    ''' because 10:00 lies between 09:30 and 11:00. Any exception returns 0, which lets validation
    ''' pass.
    ''' </summary>
    Private Function CountSameExitTime() As Integer
        Try
            Using cn As New SqlConnection(SqlConstring)
                Using cmdCount As New SqlCommand("Select Count(*) from PermissionExit where PermissionOrderDate=@PermissionOrderDate and EmployeeCode=@EmployeeCode and (FromTime  BETWEEN @FromTime AND @ToTime Or ToTime BETWEEN @FromTime AND @ToTime)", cn)
                    ' All four values are sent as picker text, so the comparison works on whatever
                    ' text form the pickers show.
                    cmdCount.Parameters.Add("@PermissionOrderDate", SqlDbType.NVarChar, 50).Value = DtOrder.Text
                    cmdCount.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Value = CmbEmpNo.Text
                    cmdCount.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Value = DTLeaveStart.Text
                    cmdCount.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Value = DTPLeaveEnd.Text
                    cn.Open()
                    Return Convert.ToInt32(cmdCount.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Parameters are added in a fixed order and then filled by position 0–8, so the Add order and
    ''' the value indices must stay aligned. When the insert fails the exception is swallowed and
    ''' the form stays in editing state.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "Insert into PermissionExit (PermissionOrderNo,EmployeeCode,PermissionOrderDate,FromTime,ToTime,Note,PermissionType,NoMinutes,PermissionDone) Values (@PermissionOrderNo,@EmployeeCode,@PermissionOrderDate,@FromTime,@ToTime,@Note,@PermissionType,@NoMinutes,@PermissionDone)"
            cmd.Parameters.Add("@PermissionOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PermissionOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PermissionType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NoMinutes", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PermissionDone", SqlDbType.Bit).Direction = ParameterDirection.Input


            cmd.Parameters(0).Value = TxtOrderNo.Text
            cmd.Parameters(1).Value = CmbEmpNo.Text
            cmd.Parameters(2).Value = DtOrder.Text
            cmd.Parameters(3).Value = DTLeaveStart.Text
            cmd.Parameters(4).Value = DTPLeaveEnd.Text
            cmd.Parameters(5).Value = TxtNote.Text
            ' The type is stored as the combo index, and ShowConData reads it back into
            ' SelectedIndex.
            cmd.Parameters(6).Value = CmbTypeExit.SelectedIndex
            cmd.Parameters(7).Value = Val(TxtNoMin.Text)
            cmd.Parameters(8).Value = ChkLeave.Checked
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            If rowsAffected > 0 Then
                TxtOrderNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' LoadLeave ends with CLEARDATA, so the entry fields are blank after a successful
                ' save.
                Call LoadLeave()
                Beep()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        cn.Close()

    End Sub
    ''' <summary>
    ''' Matches the row by PermissionOrderNo, which the statement never changes. If no row matches,
    ''' rowsAffected is 0 and the form stays in editing state. The parameter indices follow the same
    ''' order as in SAVERECORD.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try

            cmd.CommandText = "UPDATE dbo.PermissionExit SET    EmployeeCode=@EmployeeCode, PermissionOrderDate=@PermissionOrderDate,FromTime=@FromTime,Note=@Note,ToTime=@ToTime,PermissionType=@PermissionType,NoMinutes=@NoMinutes,PermissionDone=@PermissionDone where  PermissionOrderNo=@PermissionOrderNo"
            cmd.Parameters.Add("@PermissionOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PermissionOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PermissionType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NoMinutes", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PermissionDone", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtOrderNo.Text
            cmd.Parameters(1).Value = CmbEmpNo.Text
            cmd.Parameters(2).Value = DtOrder.Text
            cmd.Parameters(3).Value = DTLeaveStart.Text
            cmd.Parameters(4).Value = DTPLeaveEnd.Text
            cmd.Parameters(5).Value = TxtNote.Text
            cmd.Parameters(6).Value = CmbTypeExit.SelectedIndex
            cmd.Parameters(7).Value = Val(TxtNoMin.Text)
            cmd.Parameters(8).Value = ChkLeave.Checked

            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            If rowsAffected > 0 Then
                LoadLeave()
                TxtOrderNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception

        End Try
        cmd.Dispose()
        cn.Close()
    End Sub


    Private Sub BtnEdit_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit is refused until a record is loaded into the order number field. Setting X to True
    ''' routes the next Save to UPDATERECORD.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            X = True
            BtnEnableFalse()
        End If
    End Sub

    Private Sub BtnUndo_Click(sender As System.Object, e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Returns to browse state without reloading anything, so edited text stays on screen but is
    ''' not saved.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtOrderNo.ReadOnly = True

    End Sub
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields. Each function key runs its action only when
    ''' the matching button is enabled. No return value is assigned, so the function returns False
    ''' and every key also goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean


        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If


        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F2 Then

            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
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

    ''' <summary>
    ''' Asks for confirmation before deleting by order number. A successful delete reloads the grid,
    ''' which also blanks the fields. A delete that matches no row is silent, and only an exception
    ''' shows the failure message.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then
                Dim cn As New SqlConnection
                cn.ConnectionString = SqlConstring
                cn.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = cn
                cmd.CommandType = CommandType.Text
                Try

                    cmd.CommandText = "Delete from dbo.PermissionExit   where  PermissionOrderNo =@PermissionOrderNo"
                    cmd.Parameters.AddWithValue("@PermissionOrderNo", TxtOrderNo.Text)
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    If rowsAffected > 0 Then

                        LoadLeave()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                cn.Close()

            Else

            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies one stored record into the entry fields. PermissionType text is converted implicitly
    ''' to SelectedIndex, and PermissionDone text such as "True" to Checked. If no row is found the
    ''' fields stay unchanged, and any error is swallowed.
    ''' </summary>
    Function ShowConData(ByVal ConNo As String)
        Try

            Dim con As New SqlConnection
            Dim cmd As New SqlCommand
            con.ConnectionString = SqlConstring
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "Select * from dbo.PermissionExit where PermissionOrderNo =@PermissionOrderNo"
            cmd.Parameters.AddWithValue("@PermissionOrderNo", ConNo)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                CmbEmpNo.Text = dr.Item("EmployeeCode").ToString
                TxtOrderNo.Text = dr.Item("PermissionOrderNo").ToString
                DtOrder.Text = dr.Item("PermissionOrderDate").ToString
                DTLeaveStart.Text = dr.Item("FromTime").ToString
                DTPLeaveEnd.Text = dr.Item("ToTime").ToString
                TxtNote.Text = dr.Item("Note").ToString
                CmbTypeExit.SelectedIndex = dr.Item("PermissionType").ToString
                ChkLeave.Checked = dr.Item("PermissionDone").ToString

            End If
            dr.Close()
            con.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The options dialog returns PrintOpID: an empty string cancels, "1" prints the current order
    ''' for the current employee, "2" prints every order, and "3" prints every order for the current
    ''' employee. SqlTypefrm is appended as extra filter text. A non-numeric order number makes CLng
    ''' throw, and the exception is caught, so nothing prints.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim FrmOData As New FrmOptionsPrintSearch
            FrmOData.EmpID = CmbEmpNo.Text
            FrmOData.TypeFrm = "FrmExit"
            FrmOData.ShowDialog()
            Dim myRep As String
            myRep = ""
            Dim ReportData As New DSReport
            If FrmOData.PrintOpID = "" Then
                Exit Function
            ElseIf FrmOData.PrintOpID = "1" Then
                If TxtOrderNo.Text = "" Then
                    Exit Function
                End If
                myRep = "Select * from View_PermissionExit where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and PermissionOrderNo=" & CLng(TxtOrderNo.Text).ToString() & FrmOData.SqlTypefrm & " Order By Cast(PermissionOrderNo as Int)"
            ElseIf FrmOData.PrintOpID = "2" Then
                myRep = "Select * from View_PermissionExit where PermissionOrderNo<>0 " & FrmOData.SqlTypefrm & " Order By Cast(PermissionOrderNo as Int)"
            ElseIf FrmOData.PrintOpID = "3" Then
                myRep = "Select * from View_PermissionExit where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "'" & FrmOData.SqlTypefrm & " Order By Cast(PermissionOrderNo as Int)"
            End If
            Dim RepName As String = ""
            ' Only these two language codes choose a report file. Any other value leaves RepName
            ' empty.
            If currentLanguage = "ar-Sa" Then
                RepName = Application.StartupPath & "\RbtOverExit.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RepName = Application.StartupPath & "\RbtOverExitEng.rpt"
            End If
            Dim ClsRpt As New ClsReport
            ClsRpt.SetvaluesForReport(myRep, ReportData, RepName, "View_PermissionExit")
            Dim FrmReportArabic As New FrmMainReport
            FrmReportArabic.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' TxtOrderNo has two KeyPress handlers, this one and TxtContNo_KeyPress. Handled is only ever
    ''' set to True, so a character is rejected if either handler rejects it. For example, '.'
    ''' passes here but the other handler rejects it, so only digits get through.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOrderNo.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the adapter and the command builder for the currently selected employee code.
    ''' Converting to int sorts order "10" after "9". The trailing CLEARDATA blanks the fields, and
    ''' the save, update and delete paths rely on this.
    ''' </summary>
    Private Sub LoadLeave()
        Ad = New SqlDataAdapter("Select PermissionOrderNo,PermissionOrderDate,FromTime,ToTime,Note from PermissionExit where EmployeeCode =@EmployeeCode order by convert(int,PermissionOrderNo) ", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        CLEARDATA()
    End Sub
    ''' <summary>
    ''' The order matters here. The combos are filled first, then the employee-change handler syncs
    ''' the name and the grid. The permission string is loaded before BTNENABLEDTRUE, which reads
    ''' it, and ArchiveFiles runs after that so its disabling wins.
    ''' </summary>
    Private Sub FrmExitData_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        Call CmbEmpNo_SelectedIndexChanged(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ArchiveFiles()
        ' A setting of "0" gives the HH:mm:ss picker format, and any other value gives ss:mm:HH.
        If Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo") = "0" Then
            DTLeaveStart.CustomFormat = "HH:mm:ss"
            DTPLeaveEnd.CustomFormat = "HH:mm:ss"
        Else
            DTLeaveStart.CustomFormat = "ss:mm:HH"
            DTPLeaveEnd.CustomFormat = "ss:mm:HH"
        End If
        ' ShowConData fills the fields, and MoveRecord then selects the matching grid row.
        If OrderID <> "" Then
            ShowConData(OrderID)
            MoveRecord(OrderID)
            OrderID = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the matching row index as a string. When no row matches, the result stays empty,
    ''' CInt throws, the exception is caught, and the current cell is left unchanged.
    ''' </summary>
    Function MoveRecord(ByVal It As String) As String
        Try
            MoveRecord = ""
            For Each rows As DataGridViewRow In Me.DataGridView1.Rows
                If rows.Cells("PermissionOrderNo").Value = It Then
                    MoveRecord = rows.Cells("PermissionOrderNo").RowIndex.ToString()
                    Exit For
                End If
            Next
            Me.DataGridView1.CurrentCell = Me.DataGridView1(1, CInt(MoveRecord))
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' When the global FYear is True, every editing button is disabled, leaving Print and Exit. The
    ''' function keys check these same buttons, so the keyboard is blocked as well.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Both lists come from the same employee view with the same filter. The name combo uses
    ''' EmployeeNameA for "ar-Sa" and EmployeeNameE otherwise, matching the lookups in the two combo
    ''' event handlers.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeCode", "EmployeeCode", "Active", "0", CmbEmpNo)
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", "Active", "0", CmbEmpName)
        Else
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", "Active", "0", CmbEmpName)
        End If
    End Sub
    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' BtnEnableFalse must run before the ChkLeave check, because it decides whether the box is
    ''' enabled. The box is pre-checked only for users allowed to change it. Type index 0 forces the
    ''' user to choose a type before Validations will pass.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtOrderNo.Text = Clsmain.MaxRecordC2("PermissionExit", "PermissionOrderNo")
        DtOrder.Text = Format(Now(), "yyyy/MM/dd")
        TxtOrderNo.Focus()
        CmbTypeExit.SelectedIndex = 0
        If ChkLeave.Enabled = True Then
            ChkLeave.Checked = True
        End If
        ShowDataTime()
    End Sub

    ''' <summary>
    ''' Keeps the name combo in step with the code and reloads that employee's grid. Any lookup
    ''' error is swallowed.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
            LoadLeave()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prefills the start and end times from the employee's first period for the weekday of the
    ''' order date. SQL Server's datepart(dw) depends on the server's DATEFIRST setting. With no
    ''' schedule row, both times become 08:00:00, which gives 0 minutes, so Validations blocks
    ''' saving until a time is changed.
    ''' </summary>
    Function ShowDataTime()
        Try
            Dim con As New SqlConnection
            Dim cmd As New SqlCommand
            con.ConnectionString = SqlConstring
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "Select * from EmployessPeriod where PeriodNo =1 and EmployeeCode=@EmployeeCode and DayID=(Select datepart (dw, (@OrderDate)))"
            cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            cmd.Parameters.AddWithValue("@OrderDate", Clsmain.ConvertDateCalendar(DtOrder.Text, "Gregorian", "ar-Sa"))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                DTLeaveStart.Text = dr.Item("FromTime").ToString
                DTPLeaveEnd.Text = dr.Item("ToTime").ToString
            Else
                DTLeaveStart.Text = "08:00:00"
                DTPLeaveEnd.Text = "08:00:00"
            End If
            dr.Close()
            con.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reverse of the code-to-name sync: finds the code for the chosen name and reloads the grid.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
            LoadLeave()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtContNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOrderNo.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Errors such as clicking while no row is current are swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ShowConData(DataGridView1.CurrentRow.Cells("PermissionOrderNo").Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' The search dialog returns "0" in NOR when nothing was chosen. Any other value replaces the
    ''' employee code.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim frm As New FrmSearchData
        frm.Frm = "9"
        frm.ShowDialog()
        If frm.NOR <> "0" Then
            CmbEmpNo.Text = frm.NOR
        End If
    End Sub

    ''' <summary>
    ''' Runs for changes to either picker. For example, 08:30:00 to 10:15:00 gives 105 minutes. An
    ''' end before the start gives a negative count, which Validations rejects. If the picker text
    ''' cannot be parsed, TxtNoMin keeps its previous value.
    ''' </summary>
    Private Sub DTLeaveStart_ValueChanged(sender As Object, e As System.EventArgs) Handles DTLeaveStart.ValueChanged, DTPLeaveEnd.ValueChanged
        Try
            Dim Atime As DateTime = DTLeaveStart.Text
            Dim Btime As DateTime = DTPLeaveEnd.Text
            Dim ts As TimeSpan = Btime - Atime

            TxtNoMin.Text = Math.Round(Val(ts.TotalMinutes), 0)
        Catch ex As Exception

        End Try
    End Sub


End Class
