' Windows form for recording, editing, deleting and printing an employee's absence orders, each
' stored as one AbsenceOrder row whose TypeID marks days (0) or hours (any other index). Choosing
' an employee loads that employee's orders into the grid through LoadLeave, and clicking a row
' fills the entry fields through ShowConData, which then applies permission, archive-year and
' payroll-posting locks in that order. New and Edit put the form in edit mode and set the shared
' flag X, so Save inserts when X is False and updates when it is True. While in edit mode, changes
' to the dates, day count, type or month recompute the count and the deducted amount from payroll
' settings and employee pay data.
Option Compare Text
Imports System
Imports System.Data
Imports System.Drawing.Color
Imports System.IO.Path
Imports System.IO.Directory
Imports System.IO.File
Imports System.Security
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Classes
Public Class FrmAbsenceOrder
    ''' <summary>
    ''' Helper used across the form for settings lookups (GetEnter2, GetEnter4, GetEnter6), message
    ''' text (GetMsg), combo filling and GetAnyDays.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim PermData As New ClsPermissions
    ''' <summary>
    ''' DataTable bound to DataGridView1; LoadLeave clears and refills this same instance, so the
    ''' grid keeps its binding across reloads.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Mode flag read by BTNSAVEANDUPDATERECORD: False after BTNADDRECORD means Save inserts, True
    ''' after BTNUPDATERECORD means Save updates the row whose id is in TxtID. It starts True.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Startup order matters: PermissionString must be loaded before BTNENABLEDTRUE, because that
    ''' call ends in SetThisFormPermissions, and the employee combos must be filled before the first
    ''' employee sync and grid load.
    ''' </summary>
    Private Sub FrmAbsenceOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmType.SelectedIndex = 0
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()
        CmbEmpNo_SelectedIndexChanged(sender, e)
        BTNENABLEDTRUE()
        ' The calendar setting picks the month picker's display format, and that text is later
        ' reused as it stands to build ReDate and the payroll date key, e.g. month 05 of year yyyy
        ' shows as "yyyy/05" with setting 0 and as "05/yyyy" otherwise.
        CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
        If CalnderID = "0" Then
            DTADDMonth.CustomFormat = "yyyy/MM"
        Else
            DTADDMonth.CustomFormat = "MM/yyyy"
        End If
        ' Runs last so the archive-year lock overrides the buttons enabled above.
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Enables New, Edit, Delete and Print only when PermissionString grants the matching numeric
    ''' code. It sets just these four buttons, so it must run after any code that enables them and
    ''' before any lock that should win, such as ArchiveFiles or PostGaid.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Clsmain As New ClsPermissions
        BtnNew.Enabled = Clsmain.HasPermission(PermissionString, 228)
        BtnEdit.Enabled = Clsmain.HasPermission(PermissionString, 230)
        BtnDelete.Enabled = Clsmain.HasPermission(PermissionString, 229)
        BtnPrint.Enabled = Clsmain.HasPermission(PermissionString, 231)
    End Sub
    ''' <summary>
    ''' Blanks every TextBox and ComboBox that is a direct child of the form or a direct child of
    ''' one of its containers; controls nested two or more levels deep are not reached, unlike the
    ''' recursive enable helpers below.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each TX In Me.Controls
            If TypeOf TX Is TextBox Or TypeOf TX Is ComboBox Then
                TX.Text = ""

            End If
            For Each TXX As Control In TX.Controls
                If TypeOf TXX Is TextBox Or TypeOf TXX Is ComboBox Then
                    With TXX
                        .Text = ""
                    End With
                End If

            Next
        Next
    End Sub
    ''' <summary>
    ''' Depth-first recursion disables every TextBox, ComboBox and DateTimePicker at any nesting
    ''' depth; buttons and the grid are left as they are.
    ''' </summary>
    Public Sub EnableFalseTextBox(root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)

            If TypeOf ctl Is TextBox Then TryCast(ctl, TextBox).Enabled = False
            If TypeOf ctl Is ComboBox Then TryCast(ctl, ComboBox).Enabled = False
            If TypeOf ctl Is DateTimePicker Then TryCast(ctl, DateTimePicker).Enabled = False

        Next
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox: re-enables the same three control types at any depth.
    ''' </summary>
    Public Sub EnableTrueTextBox(root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)

            If TypeOf ctl Is TextBox Then TryCast(ctl, TextBox).Enabled = True
            If TypeOf ctl Is ComboBox Then TryCast(ctl, ComboBox).Enabled = True
            If TypeOf ctl Is DateTimePicker Then TryCast(ctl, DateTimePicker).Enabled = True

        Next
    End Sub
    ''' <summary>
    ''' Browse mode: New, Edit, Delete, Print and Exit are offered and all inputs are disabled, then
    ''' permissions are reapplied so buttons set True here can be turned off again. The employee
    ''' combos and Browse stay usable so the user can switch employees.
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
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        BtnBrowse.Enabled = True
    End Sub
    ''' <summary>
    ''' Edit mode: Save and Undo become the only way out, inputs are enabled, and employee selection
    ''' is locked so the record being typed stays tied to the employee already chosen.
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
        CmbEmpNo.Enabled = False
        CmbEmpName.Enabled = False
        BtnBrowse.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs the checks first; X then chooses insert (False) or update (True). A failed check leaves
    ''' the form in edit mode.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then

            If X = False Then

                SAVERECORD()
            ElseIf X = True Then

                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Returns True unless a check fails; each failing check shows its message, focuses the
    ''' offending control and returns False at once, so only the first problem is reported.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If CmbEmpNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNo"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            Return False
        End If
        If CmbEmpName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNa"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpName.Focus()
            Return False
        End If
        ' Val reads leading numeric text, so an empty or non-numeric amount counts as 0 and is
        ' rejected.
        If Val(TxtAmount.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("Amount"), Clsmain.GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            Return False
        End If
        If Val(TxtNo.Text) = 0 Then

            MessageBox.Show(Clsmain.GetMsg("Days"), Clsmain.GetMsg("HeaderRepN"))
            TxtNo.Focus()
            Return False
        End If

        ' This compares the two pickers' display text, not their Value dates, so the result
        ' follows the text ordering of the displayed format, case-insensitive under Option Compare
        ' Text.
        If DtStartOrder.Text > DtEndOrder.Text Then
            MessageBox.Show(Clsmain.GetMsg("ZDateAbsent"), Clsmain.GetMsg("HeaderRepN"))
            DtEndOrder.Focus()
            Return False
        End If
        ' Blocks saving into a month whose payroll already exists for this employee. The key is
        ' the month text plus "/" plus the day from GetAnyDays, e.g. "yyyy/05" and d1 give
        ' "yyyy/05/" & d1; PostGaid and the amount calculations build the same key.
        Dim d1 As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
        If ScalarValue("Select count(*) from PayRoll where EmployeeCode=@EmployeeCode and PayRollDate=@PayRollDate", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) > 0 Then
            MessageBox.Show(Clsmain.GetMsg("DonePay"), Clsmain.GetMsg("HeaderRepN"))
            DTADDMonth.Focus()
            Return False
        Else

        End If

    End Function
    ''' <summary>
    ''' Inserts one AbsenceOrder row from the fields. Dates are stored as yyyy/MM/dd strings and
    ''' ReDate as the month text plus "/01". Only when a row is written does the form return to
    ''' browse mode and reload the grid; otherwise it stays in edit mode.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim DAT As String = DateDiff("D", Format(CDate(DtStartOrder.Text), "yyyy/MM/dd"), Format(CDate(DtEndOrder.Text), "yyyy/MM/dd")) + 1

        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim SqlCom As New SqlCommand
        SqlCom.Connection = con
        SqlCom.CommandType = CommandType.Text


        Try
            SqlCom.CommandText = "Insert into AbsenceOrder (EmployeeCode,AbsenceOrderStartDate,AbsenceAmount,Note,ReDate,AbsenceOrderEndDate,CountAbsentNo,TypeID) Values " &
                "(@EmployeeCode,@AbsenceOrderStartDate,@AbsenceAmount,@Note,@ReDate,@AbsenceOrderEndDate,@CountAbsentNo,@TypeID)"
            ' Parameters are later filled by position, so each index used in the Value lines must
            ' follow the order of these Add calls.
            SqlCom.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AbsenceOrderStartDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AbsenceAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ReDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AbsenceOrderEndDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@CountAbsentNo", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@TypeID", SqlDbType.Int).Direction = ParameterDirection.Input

            SqlCom.Parameters(0).Value = CmbEmpNo.Text
            SqlCom.Parameters(1).Value = Format(CDate(DtStartOrder.Text), "yyyy/MM/dd")
            SqlCom.Parameters(2).Value = Val(TxtAmount.Text)
            SqlCom.Parameters(3).Value = TxtNote.Text
            SqlCom.Parameters(4).Value = DTADDMonth.Text & "/01"
            SqlCom.Parameters(5).Value = Format(CDate(DtEndOrder.Text), "yyyy/MM/dd")
            SqlCom.Parameters(6).Value = Val(TxtNo.Text)
            ' TypeID stores the combo index itself: LoadLeave shows 0 as days and any other value
            ' as hours.
            SqlCom.Parameters(7).Value = CmType.SelectedIndex
            Dim rowaffected As Integer = SqlCom.ExecuteNonQuery()
            If (rowaffected > 0) Then
                BTNENABLEDTRUE()
                LoadLeave()
                Beep()
            End If
        Catch ex As Exception

        End Try
        ' The catch block is empty, so a failed insert shows no message and still reaches this
        ' cleanup, leaving the form in edit mode.
        SqlCom.Dispose()
        con.Close()
    End Sub
    ''' <summary>
    ''' Same flow as SAVERECORD but rewrites the row whose AbsenceID is in TxtID; every column,
    ''' including EmployeeCode, is overwritten from the current fields.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim DAT As String = DateDiff("D", Format(CDate(DtStartOrder.Text), "yyyy/MM/dd"), Format(CDate(DtEndOrder.Text), "yyyy/MM/dd")) + 1
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim SqlCom As New SqlCommand
        SqlCom.Connection = con
        SqlCom.CommandType = CommandType.Text

        Try
            SqlCom.CommandText = "UPDATE dbo.AbsenceOrder SET    EmployeeCode=@EmployeeCode, AbsenceOrderStartDate=@AbsenceOrderStartDate,Note=@Note,AbsenceAmount=@AbsenceAmount,ReDate=@ReDate,AbsenceOrderEndDate=@AbsenceOrderEndDate,CountAbsentNo=@CountAbsentNo,TypeID=@TypeID where  AbsenceID=@AbsenceID"
            SqlCom.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AbsenceOrderStartDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AbsenceAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ReDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @AbsenceID is added sixth, so it is Parameters(5) below, and the end date, count and
            ' type move to indexes 6 to 8.
            SqlCom.Parameters.Add("@AbsenceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AbsenceOrderEndDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@CountAbsentNo", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@TypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(0).Value = CmbEmpNo.Text
            SqlCom.Parameters(1).Value = Format(CDate(DtStartOrder.Text), "yyyy/MM/dd")
            SqlCom.Parameters(2).Value = Val(TxtAmount.Text)
            SqlCom.Parameters(3).Value = TxtNote.Text
            SqlCom.Parameters(4).Value = DTADDMonth.Text & "/01"
            SqlCom.Parameters(5).Value = TxtID.Text
            SqlCom.Parameters(6).Value = Format(CDate(DtEndOrder.Text), "yyyy/MM/dd")
            SqlCom.Parameters(7).Value = Val(TxtNo.Text)
            SqlCom.Parameters(8).Value = CmType.SelectedIndex
            Dim rowaffected As Integer = SqlCom.ExecuteNonQuery()
            ' Here the grid reload comes before BTNENABLEDTRUE, the reverse of SAVERECORD; both
            ' end with cleared fields and browse-mode buttons.
            If (rowaffected > 0) Then
                LoadLeave()
                BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception

        End Try
        SqlCom.Dispose()
        con.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Editing needs a loaded record, which ShowConData marks by filling TxtID; with one present, X
    ''' is set True so Save updates that row.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            X = True
            BtnEnableFalse()
        End If

    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Undo only restores browse mode; it does not reload the record, so values typed during
    ''' editing stay on screen until another row or employee is loaded.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields, and each function key runs its action only
    ''' if the matching button is enabled, so shortcuts obey the same mode, permission and lock
    ''' rules as the buttons. The function has no Return, so it yields False and every key still
    ''' goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If (BtnDelete.Enabled) Then

                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If (BtnNew.Enabled) Then
                BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If (BtnPrint.Enabled) Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If (BtnUndo.Enabled) Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If (BtnEdit.Enabled) Then

                BTNUPDATERECORD()

            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If (BtnSave.Enabled) Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If (BtnExit.Enabled) Then
                Me.Close()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes the record in TxtID after a Yes confirmation; a database error shows the NotDeleteN
    ''' message instead, and on success the grid is reloaded, which also clears the fields.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim a As String
            a = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
                                            MessageBoxOptions.RightAlign)
            If a = vbYes Then
                Dim con As New SqlConnection
                con.ConnectionString = SqlConstring
                con.Open()
                Dim SqlCom As New SqlCommand
                SqlCom.Connection = con
                SqlCom.CommandType = CommandType.Text
                Try
                    SqlCom.CommandText = "Delete from dbo.AbsenceOrder   where  AbsenceID =@AbsenceID"
                    SqlCom.Parameters.Add("@AbsenceID", SqlDbType.Int).Value = TxtID.Text
                    Dim rowaffected As Integer = SqlCom.ExecuteNonQuery()
                    If (rowaffected > 0) Then
                        LoadLeave()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                SqlCom.Dispose()
                con.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads one AbsenceOrder row into the fields, then applies locks. Of the three calls that
    ''' follow, only SetThisFormPermissions can turn buttons back on, so it must run before
    ''' ArchiveFiles and PostGaid, which only disable.
    ''' </summary>
    Public Sub ShowConData(ConNo As String)
        Try
            Dim SqlCon As New SqlConnection
            SqlCon.ConnectionString = SqlConstring

            Dim SqlCom As New SqlCommand
            SqlCom.Connection = SqlCon
            SqlCon.Open()
            SqlCom.CommandText = "Select * from dbo.AbsenceOrder where AbsenceID =@AbsenceID"
            SqlCom.Parameters.Add("@AbsenceID", SqlDbType.Int).Value = ConNo

            Dim Dr As SqlDataReader = SqlCom.ExecuteReader
            If (Dr.Read()) Then
                TxtID.Text = Dr("AbsenceID").ToString
                ' Setting the picker text raises the date TextChanged handler, but that handler
                ' only recalculates while Save is enabled, so loading in browse mode does not
                ' change TxtNo.
                DtStartOrder.Text = Dr("AbsenceOrderStartDate").ToString
                DtEndOrder.Text = Dr("AbsenceOrderEndDate").ToString
                ' Amount and count are rounded to 2 decimals for display, and TypeID is turned
                ' back into the combo index.
                TxtAmount.Text = Math.Round(Val(Dr("AbsenceAmount").ToString), 2)
                TxtNo.Text = Math.Round(Val(Dr("CountAbsentNo").ToString), 2)
                TxtNote.Text = Dr("Note").ToString
                DTADDMonth.Text = Dr("ReDate").ToString
                CmType.SelectedIndex = CInt(Val(Dr("TypeID").ToString))

            End If
            SetThisFormPermissions()
            ArchiveFiles()
            PostGaid()
            Dr.Close()
            SqlCon.Close()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' PrintOpID from the options dialog picks the row set: "" prints nothing, "1" the loaded
    ''' record of the selected employee, "2" all records, "3" all records of the selected employee.
    ''' FrmP.SqlTypefrm is appended to each WHERE clause as given, and any failure is swallowed.
    ''' </summary>
    Public Sub BTNPRINTED()

        Try
            Dim FrmP As New FrmOptionsPrintSearch
            FrmP.EmpID = CmbEmpNo.Text
            FrmP.TypeFrm = "FrmAbes"
            FrmP.ShowDialog()

            Dim SqlStr As String = ""

            Dim Rpt As New Reports.DSReport
            If FrmP.PrintOpID = "" Then
                Exit Sub
            ElseIf FrmP.PrintOpID = "1" Then
                If TxtNo.Text = "" Then

                    Exit Sub

                Else
                    ' The employee code is embedded with single quotes doubled, and the id passes
                    ' through CInt so the query receives an integer.
                    SqlStr = "Select * from ViewAbsence where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and AbsenceID=" & CInt(TxtID.Text).ToString() & FrmP.SqlTypefrm & " Order By AbsenceID "
                End If
            ElseIf FrmP.PrintOpID = "2" Then


                SqlStr = "Select * from ViewAbsence where AbsenceID<>0 " & FrmP.SqlTypefrm & " Order By AbsenceID "


            ElseIf FrmP.PrintOpID = "3" Then

                SqlStr = "Select * from ViewAbsence where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "'" & FrmP.SqlTypefrm & " Order By AbsenceID "

            End If


            Dim SrcFile As String = ""

            ' Only ar-Sa and en-Us pick a report file; any other language leaves SrcFile empty.
            If currentLanguage = "ar-Sa" Then
                SrcFile = Application.StartupPath & "\RbtAbsentOrder.rpt"
            ElseIf currentLanguage = "en-Us" Then
                SrcFile = Application.StartupPath & "\RbtAbsentOrderEng.rpt"
            End If
            Dim C As New Reports.ClsReport
            C.SetvaluesForReport(SqlStr, Rpt, SrcFile, "ViewAbsence")

            Dim F As New Reports.FrmMainReport
            F.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Accepts digits (codes 48-57), the decimal point (46) and Backspace (8) for both the amount
    ''' and count boxes; every other key is swallowed. More than one point can be typed, and Val
    ''' then stops at the second one, so "1.2.3" is read as 1.2.
    ''' </summary>
    Private Sub TxtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmount.KeyPress, TxtNo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Refills the shared grid table with the selected employee's orders. TypeName is computed in
    ''' SQL from TypeID, in Arabic or English, so the grid shows the unit without a lookup.
    ''' </summary>
    Private Sub LoadLeave()
        Dim cha As String = ""
        If currentLanguage = "ar-Sa" Then
            cha = "Case when TypeID=0 then N'غياب / أيام' else N'غياب / ساعات' end"
        Else
            cha = "Case when TypeID=0 then N'Days' else N'Hours' end"
        End If

        Ad = New SqlDataAdapter("Select AbsenceID,AbsenceOrderStartDate,AbsenceOrderEndDate,AbsenceAmount,CountAbsentNo,ReDate," & cha & " As TypeName from AbsenceOrder where EmployeeCode =@EmployeeCode", SqlConstring)
        Ad.SelectCommand.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Value = CmbEmpNo.Text
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing before Fill keeps earlier employees' rows from piling up in the bound table.
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        ' Clearing afterwards leaves no stale record in the fields once the list changes.
        CLEARDATA()

    End Sub

    ''' <summary>
    ''' Shows in the title whether payroll has been posted for the loaded record's employee and
    ''' month, and disables Edit and Delete when it has. It does nothing while TxtID is empty.
    ''' </summary>
    Public Sub PostGaid()
        Try
            If (TxtID.Text <> "") Then
                Dim Count As String = ""
                Dim ddKey As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
                Count = ScalarValue("Select count(*) from PayRoll where EmployeeCode=@EmployeeCode and PayRollDate=@PayRollDate", CmbEmpNo.Text, DTADDMonth.Text & "/" & ddKey)
                If (Count <> 0) Then
                    Me.Text = Clsmain.GetMsg("AbsenceOrder") & " | " & Clsmain.GetMsg("PayRollPost")
                    BtnDelete.Enabled = False
                    BtnEdit.Enabled = False
                Else

                    Me.Text = Clsmain.GetMsg("AbsenceOrder") & " | " & Clsmain.GetMsg("PayRollNoPost")
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Function ScalarValue(sql As String, employeeCode As String, Optional payrollDate As String = "") As Object
        Using con As New SqlConnection(SqlConstring)
            Using SqlCom As New SqlCommand(sql, con)
                SqlCom.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Value = employeeCode
                SqlCom.Parameters.Add("@PayRollDate", SqlDbType.NVarChar, 50).Value = payrollDate
                con.Open()
                Dim result As Object = SqlCom.ExecuteScalar()
                If result Is Nothing OrElse IsDBNull(result) Then Return 0
                Return result
            End Using
        End Using
    End Function
    ''' <summary>
    ''' When the global FYear flag is set, the editing buttons are turned off while Print and Exit
    ''' remain; callers run it after any code that enables buttons so this lock sticks.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Both employee lists come from ViewEmployessStatus with the same filter arguments and are
    ''' keyed by EmployeeCode; the name column follows the UI language.
    ''' </summary>
    Public Sub FillComboBoxes()
        'Fill Comb Data
        Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeCode", "EmployeeCode", "Active", 0, CmbEmpNo)
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", "Active", 0, CmbEmpName)
        Else
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", "Active", 0, CmbEmpName)
        End If
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Starts a new record: X False makes Save insert, the fields are cleared, the type is reset to
    ''' days and the month defaults to the current one. Setting the picker's Text makes it parse the
    ''' yyyy/MM string into its value.
    ''' </summary>
    Public Sub BTNADDRECORD()

        X = False
        CLEARDATA()
        BtnEnableFalse()
        CmType.SelectedIndex = 0
        DTADDMonth.Text = Format(Now, "yyyy/MM")
        CmType.Focus()
        PostGaid()


    End Sub
    'حساب مبالغ الغياب ساعات
    Public Sub GetAmountAbseHoures()
        ' Hourly deduction: the chosen pay total is divided by DayN (the month's days from
        ' GetAnyDays when DayMoType is 0, otherwise 30) to get a day rate. That rate is divided by
        ' the contract's WorkingHours, then multiplied by the employee's AveAbsen factor and the
        ' hours in TxtNo. Example: pay 3000, DayN 30, 8 hours, AveAbsen 1 and 3 hours give 3000/30
        ' = 100, 100/8 = 12.5, 12.5 × 1 × 3 = 37.5.
        Try
            Dim Amount As String = ""
            Dim d1 As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            Dim DayN As String = ""
            If Clsmain.GetEnter2("SettingSystemHR", "DayMoType") = 0 Then
                DayN = d1
            Else
                DayN = 30
            End If

            Dim ChAbsent As String = Val(Clsmain.GetEnter2("SettingSystemHR", "ChAbsent"))
            ' Working hours come from the employee's latest contract, the one with the highest
            ' ContractID.
            Dim HoursL As String = ScalarValue("Select WorkingHours from Contracts where EmployeeCode =@EmployeeCode and ContractID=(select Max(ContractID) from  Contracts where EmployeeCode =@EmployeeCode)", CmbEmpNo.Text)
            Dim AveAbsentMon As String = ScalarValue("Select AveAbsen from EmployessPeriod where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text)
            ' ChAbsent selects which PayrollDes components are summed, as the inline notes say.
            ' Values 0 to 4 are handled here; any other leaves Amount empty, which Val reads as 0.
            If ChAbsent = 0 Then 'من الراتب
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN

            ElseIf ChAbsent = 1 Then 'من الراتب+اضافى+مخاطر+نثريات
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',2) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',3) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',4) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',5) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN

            ElseIf ChAbsent = 2 Then 'من الراتب+اضافى
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',2) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN

            ElseIf ChAbsent = 3 Then 'من الراتب+اضافى+نثريات
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',2) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',5) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN
            ElseIf ChAbsent = 4 Then
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',3) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN
            End If
            ' Zero or missing working hours give an amount of 0 instead of a division by zero.
            If Val(HoursL) = 0 Then
                TxtAmount.Text = 0
            Else
                TxtAmount.Text = Math.Round(Val(((Val(Amount) / Val(HoursL)) * Val(AveAbsentMon)) * Val(TxtNo.Text)), 2)
            End If

        Catch ex As Exception
        End Try

    End Sub
    'حساب مبالغ الغياب ايام
    Public Sub GetAmountAbseDays()
        ' Daily deduction: the day rate is found as in GetAmountAbseHoures, multiplied by AveAbsen
        ' and rounded to 2 decimals, then multiplied by the days in TxtNo. Example: pay 3000, DayN
        ' 30, AveAbsen 1.5 and 2 days give 100 × 1.5 = 150, then 150 × 2 = 300.
        Try
            Dim Amount As String = ""
            Dim d1 As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            Dim DayN As String = ""
            If Clsmain.GetEnter2("SettingSystemHR", "DayMoType") = 0 Then
                DayN = d1
            Else
                DayN = 30
            End If
            Dim ChAbsent As String = Val(Clsmain.GetEnter2("SettingSystemHR", "ChAbsent"))
            Dim AveAbsentMon As String = ScalarValue("Select AveAbsen from EmployessPeriod where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text)
            ' Only ChAbsent 0 to 3 are handled here; 4 and any other value leave Amount empty,
            ' giving a deduction of 0.
            If ChAbsent = 0 Then 'من الراتب
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN
            ElseIf ChAbsent = 1 Then 'من الراتب+اضافى+مخاطر+نثريات
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',2) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',3) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',4) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',5) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN
            ElseIf ChAbsent = 2 Then 'من الراتب+اضافى
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',2) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN
            ElseIf ChAbsent = 3 Then 'من الراتب+اضافى + نثريات
                Amount = ScalarValue("Select dbo.PayrollDes(EmployeeCode,@PayRollDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',2) + dbo.PayrollDes(EmployeeCode,@PayRollDate,'',5) as Net from EmployeesDetails where EmployeeCode =@EmployeeCode ", CmbEmpNo.Text, DTADDMonth.Text & "/" & d1) / DayN

            End If
            ' Rounding happens before multiplying by the day count, so the amount is a whole
            ' multiple of the rounded day charge.
            TxtAmount.Text = Math.Round(Val(Val(Amount) * Val(AveAbsentMon)), 2) * Val(TxtNo.Text)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Keeps the name combo in step with the chosen code and reloads the grid for that employee;
    ''' Load also calls it directly to show the first employee.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged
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
    ''' SelectionChangeCommitted is raised only by a user's choice, so the name set from code in
    ''' CmbEmpNo_SelectedIndexChanged does not bounce back here.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbEmpName.SelectionChangeCommitted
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

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' The AbsenceID column of the current row identifies the record to load.
            ShowConData(DataGridView1.CurrentRow.Cells("AbsenceID").Value)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by both pickers and active only in edit mode. For days the count is inclusive: day 1
    ''' to day 3 gives DateDiff 2 plus 1 = 3, and setting TxtNo then triggers the amount
    ''' recalculation through TxtNo_TextChanged. For hours the end date is forced to the start date,
    ''' so both stay on one day.
    ''' </summary>
    Private Sub DtStartOrder_TextChanged(sender As Object, e As EventArgs) Handles DtEndOrder.TextChanged, DtStartOrder.TextChanged
        Try
            If BtnSave.Enabled = True Then
                If CmType.SelectedIndex = 0 Then
                    TxtNo.Text = DateDiff("D", Format(CDate(DtStartOrder.Text), "yyyy/MM/dd"), Format(CDate(DtEndOrder.Text), "yyyy/MM/dd")) + 1
                Else
                    DtEndOrder.Text = DtStartOrder.Text
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtAmount.TextChanged
    End Sub

    ''' <summary>
    ''' In edit mode a type change recomputes the amount with the matching formula and allows an end
    ''' date only for days; hours are treated as a single-day order.
    ''' </summary>
    Private Sub CmType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmType.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If CmType.SelectedIndex = 0 Then
                GetAmountAbseDays()
            Else
                GetAmountAbseHoures()
            End If
            If CmType.SelectedIndex = 0 Then
                DtEndOrder.Enabled = True
            Else

                DtEndOrder.Enabled = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' For days, leaving the count box moves the end date to start + (count − 1) days, e.g. 3 days
    ''' from day 1 end on day 3; the date handler then recomputes the same count, so both stay
    ''' consistent.
    ''' </summary>
    Private Sub TxtNo_Leave(sender As Object, e As EventArgs) Handles TxtNo.Leave
        If CmType.SelectedIndex = 0 Then
            DtEndOrder.Text = DateAdd("D", CInt(Val(TxtNo.Text) - 1), Format(CDate(DtStartOrder.Text), "yyyy/MM/dd"))
        End If


    End Sub

    ''' <summary>
    ''' Any change of the count in edit mode recomputes the amount, with the day or hour formula
    ''' chosen by type.
    ''' </summary>
    Private Sub TxtNo_TextChanged(sender As Object, e As EventArgs) Handles TxtNo.TextChanged
        If BtnSave.Enabled = True Then
            If CmType.SelectedIndex = 0 Then
                GetAmountAbseDays()

            Else
                GetAmountAbseHoures()
            End If
        End If

    End Sub

    ''' <summary>
    ''' A new month changes both the payroll date key and possibly the day count used as divisor, so
    ''' the amount is recomputed when a count is present.
    ''' </summary>
    Private Sub DTADDMonth_ValueChanged(sender As Object, e As EventArgs) Handles DTADDMonth.ValueChanged
        If BtnSave.Enabled = True Then
            If Val(TxtNo.Text) > 0 Then
                TxtNo_TextChanged(sender, e)
            End If
        End If

    End Sub

    Private Sub DtStartOrder_ValueChanged(sender As Object, e As EventArgs) Handles DtStartOrder.ValueChanged

    End Sub

    ''' <summary>
    ''' Opens the search dialog with Frm "9"; a result of "0" leaves the current employee as is, and
    ''' anything else is put in the code combo.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim FrmS As New FrmSearchData
        FrmS.Frm = "9"
        FrmS.ShowDialog()
        If (FrmS.NOR <> "0") Then

            CmbEmpNo.Text = FrmS.NOR
        End If
    End Sub

End Class
