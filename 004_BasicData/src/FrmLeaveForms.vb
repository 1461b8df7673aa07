' Runs a leave-request form that lets someone pick an employee, unlock that employee's leave
' history by typing the stored password, and then enter and save a new leave order. Picking an
' employee empties the grid, and a matching password loads the employee's orders and enables New,
' Search and Print. New switches the form into edit mode, where Save checks the input through
' Validations, inserts one LeaveOrder row and returns the form to browse mode. The grid, its table
' and its adapter are form fields that LoadLeave rebuilds on every refresh.
Option Compare Text
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Resources
Imports Classes
Imports Reports
Public Class FrmLeaveForms
    Dim Clsmain As New ClsClasses
    Dim PermData As New ClsPermissions
    ''' <summary>
    ''' Shared grid source: LoadLeave clears and refills this same table on each refresh, so the
    ''' grid binding never has to change.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Resets only the day count, address and note; the employee, dates and leave type keep their
    ''' values.
    ''' </summary>
    Private Sub CLEARDATA()
        TxtNoMin.Text = ""
        TxtAddress.Text = ""
        TxtNote.Text = ""

    End Sub
    ''' <summary>
    ''' Returns True only when every check passes, because the result starts as True and each failed
    ''' check returns False at once. The day-count and leave-type checks fail without a message and
    ''' only move focus. The start/end check compares the pickers' displayed text as strings under
    ''' Option Compare Text, not as date values. Each picker date is also passed to
    ''' Clsmain.GetLeaveWeek and Clsmain.GetLeaveYear, and a result of 1 rejects it.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If CmbEmpNo.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            Return False
        End If
        If CmbEmpName.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpName.Focus()
            Return False
        End If
        ' TxtNoMin is filled by the date ValueChanged handler, so an end date before the start
        ' date gives zero or less and stops here.
        If Val(TxtNoMin.Text) <= 0 Then
            DTLeaveStart.Focus()
            Return False
        End If
        If CmbTypeExit.SelectedIndex = 0 Then
            CmbTypeExit.Focus()
            Return False
        End If
        If DTLeaveStart.Text > DTPLeaveEnd.Text Then
            MessageBox.Show(Clsmain.GetMsg("Dateleave"), Clsmain.GetMsg("HeaderRepN"))
            DTPLeaveEnd.Focus()
            Return False
        End If
        If Clsmain.GetLeaveWeek(DTLeaveStart.Text) = 1 Then
            MessageBox.Show(Clsmain.GetMsg("WorkLeaveSt"), Clsmain.GetMsg("HeaderRepN"))
            DTLeaveStart.Focus()
            Return False
        End If

        If Clsmain.GetLeaveWeek(DTPLeaveEnd.Text) = 1 Then
            MessageBox.Show(Clsmain.GetMsg("WorkLeaveEn"), Clsmain.GetMsg("HeaderRepN"))
            DTLeaveStart.Focus()
            Return False
        End If
        If Clsmain.GetLeaveYear(DTLeaveStart.Text) = 1 Then
            MessageBox.Show(Clsmain.GetMsg("WorkLeaveSt"), Clsmain.GetMsg("HeaderRepN"))
            DTLeaveStart.Focus()
            Return False
        End If

        If Clsmain.GetLeaveYear(DTPLeaveEnd.Text) = 1 Then
            MessageBox.Show(Clsmain.GetMsg("WorkLeaveEn"), Clsmain.GetMsg("HeaderRepN"))
            DTLeaveStart.Focus()
            Return False
        End If

    End Function
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F4 prints, F2 starts a new order, F5 saves, F7 reloads the grid and
    ''' Escape closes the form. Each one acts only while its button is enabled, so the shortcuts
    ''' follow the same browse and edit modes as the buttons. No result is ever assigned, so the
    ''' function returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.F2 Then
            If Me.BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If Me.BtnSearch.Enabled = True Then
                LoadLeave("1")
            End If
        End If
        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If

    End Function

    ''' <summary>
    ''' Shared by the Save button and F5, so both paths go through the same validation before
    ''' anything is written.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            Call SAVERECORD()
        End If
    End Sub
    ''' <summary>
    ''' Inserts one leave order from the form fields. The connection is opened before the Try, and
    ''' any failure inside the Try is dropped silently, leaving the form in edit mode with no
    ''' message.
    ''' </summary>
    Sub SAVERECORD()
        Dim Flage As Integer
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        Cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Cn
        cmd.CommandType = CommandType.Text
        Try

            cmd.CommandText = "Insert into LeaveOrder (LeaveOrderNo,EmployeeCode,LeaveOrderDate,TypeLeaveID,LeaveStart,LeaveEnd,LAddress,Mobile,Note,LeaveDone,CountDayLeave,RetLeaveDone,ReDate,ChPayment,TypePaymentID,Amount,DateAddPayment,CountDayLeaveWork)" &
          " Values (@LeaveOrderNo,@EmployeeCode,@LeaveOrderDate,@TypeLeaveID,@LeaveStart,	@LeaveEnd,@LAddress,@Mobile,@Note,@LeaveDone,@CountDayLeave,@RetLeaveDone,@ReDate,@ChPayment,@TypePaymentID,@Amount,@DateAddPayment,@CountDayLeaveWork)"

            ' Parameters are filled by position below, so their order here must stay matched to
            ' the Values list and to the index assignments.
            cmd.Parameters.Add("@LeaveOrderNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LeaveOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeLeaveID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LeaveStart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LeaveEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LAddress", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LeaveDone", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountDayLeave", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RetLeaveDone", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ReDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ChPayment", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypePaymentID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Amount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DateAddPayment", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountDayLeaveWork", SqlDbType.Float).Direction = ParameterDirection.Input
            ' The order number is requested again from Clsmain.MaxRecordC2 when the row is saved;
            ' the value shown in TxtOrderNo is not read.
            cmd.Parameters(0).Value = Clsmain.MaxRecordC2("LeaveOrder", "LeaveOrderNo")
            cmd.Parameters(1).Value = Me.CmbEmpNo.Text
            cmd.Parameters(2).Value = Me.DtOrder.Text
            cmd.Parameters(3).Value = Me.CmbTypeExit.SelectedValue
            cmd.Parameters(4).Value = Me.DTLeaveStart.Text
            cmd.Parameters(5).Value = Me.DTPLeaveEnd.Text
            cmd.Parameters(6).Value = Me.TxtAddress.Text
            cmd.Parameters(7).Value = ""
            cmd.Parameters(8).Value = Me.TxtNote.Text
            ' New orders are stored as not approved, with the return flag set, no payment (payment
            ' flag False, type and amount 0, empty date) and an empty mobile number.
            cmd.Parameters(9).Value = "False"
            cmd.Parameters(10).Value = Val(Me.TxtNoMin.Text)
            cmd.Parameters(11).Value = "True"
            ' The return date is the day after the leave ends, written as yyyy/MM/dd; for example,
            ' an end on the 31st of a month gives the 1st of the next month.
            cmd.Parameters(12).Value = Format(DateAdd("D", 1, Me.DTPLeaveEnd.Text), "yyyy/MM/dd")
            cmd.Parameters(13).Value = "False"
            cmd.Parameters(14).Value = 0
            cmd.Parameters(15).Value = 0
            cmd.Parameters(16).Value = ""
            cmd.Parameters(17).Value = 0
            Flage = cmd.ExecuteNonQuery
            ' ExecuteNonQuery reports the rows inserted. On success the grid is reloaded for the
            ' same employee and the form goes back to browse mode.
            If Flage > 0 Then
                Beep()
                LoadLeave("1")
                BTNENABLEDTRUE()
            End If
        Catch Ex As Exception
        End Try
        cmd.Dispose()
        Cn.Close()
        Return
    End Sub
    ''' <summary>
    ''' Fills the employee-number, employee-name and leave-type lists, using only employees whose
    ''' Active column is 0. The employee lists take their value from EmployeeCode. Each list is then
    ''' set to the value 0, which Validations and the Leave handlers treat as no choice.
    ''' </summary>
    Sub FillComboBoxes()
        Dim sqlTx1 As String
        Dim DS As New DataSet
        sqlTx1 = "SELECT EmployeeCode,EmployeeCode,EmployeeCode FROM ViewEmployessStatus where Active=" & 0 & ""
        Clsmain.filldataset(Me.CmbEmpNo, DS, sqlTx1, "4")
        CmbEmpNo.SelectedValue = 0
        sqlTx1 = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus where Active=" & 0 & ""
        Clsmain.filldataset(Me.CmbEmpName, DS, sqlTx1, "4")
        CmbEmpName.SelectedValue = 0
        sqlTx1 = "SELECT LeaveTypeID,LeaveTypeNameAr,LeaveTypeNameEn FROM LeaveType"
        Clsmain.filldataset(Me.CmbTypeExit, DS, sqlTx1, "2")
        CmbTypeExit.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Enter moves on to the password box. Ctrl opens the search dialog and copies any result other
    ''' than "0" into the employee-number box, whose own selection handler then updates the name.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                TxtPasswordNo.Focus()
                Return
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "9"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbEmpNo.Text = frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the name list when no employee number is chosen, and to the password box
    ''' otherwise. Ctrl works as it does in the name list.
    ''' </summary>
    Private Sub CmbEmpNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbEmpNo.SelectedValue = "0" Then
                    CmbEmpName.Focus()
                Else
                    TxtPasswordNo.Focus()
                End If

                Return
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "9"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbEmpNo.Text = frm.NOR
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Keeps the name list in step with the number. The name is looked up in EmployeesDetails in
    ''' the current UI language. The password is then cleared and the grid emptied, so the history
    ''' of the newly chosen employee stays hidden until that employee's password is typed.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If CmbEmpNo.SelectedValue = "0" Then
                Me.CmbEmpName.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameA", "EmployeeCode", Me.CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameE", "EmployeeCode", Me.CmbEmpNo.Text)
            End If
            Me.TxtPasswordNo.Text = ""
            LoadLeave("0")

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the number handler: looks up the code from the chosen name in the current
    ''' language, clears the password and empties the grid.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If CmbEmpName.SelectedValue = "0" Then
                Me.CmbEmpNo.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameA", Me.CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameE", Me.CmbEmpName.Text)
            End If
            Me.TxtPasswordNo.Text = ""
            LoadLeave("0")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colours the Task cell green when its text equals the localized "Done" message and red
    ''' otherwise. Errors from rows or columns that are missing are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Try

            If DataGridView1.Rows(e.RowIndex).Cells("Task").Value = Me.Clsmain.GetMsg("Done") Then
                Me.DataGridView1(DataGridView1.Columns("Task").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Green
            Else
                Me.DataGridView1(DataGridView1.Columns("Task").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Red
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Lists are filled before the leave type is reset to its first entry, which Validations treats
    ''' as not chosen. The form then starts in browse mode.
    ''' </summary>
    Private Sub FrmLeaveForms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbTypeExit.SelectedIndex = 0
        CmbEmpNo.Focus()
        Call BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' A T of "0" queries for LeaveOrderNo '0', which is used to empty the grid while keeping its
    ''' columns; any other value loads every order of the current employee in order-number order.
    ''' The Task column text comes from localized messages placed into the SQL as N'' literals. A
    ''' command builder is attached to the adapter field on each call.
    ''' </summary>
    Private Sub LoadLeave(ByVal T As String)
        If T = "0" Then
            Ad = New SqlClient.SqlDataAdapter("Select LeaveOrderNo,LeaveOrderDate,LeaveStart,LeaveEnd,Note,Case when LeaveDone=1 then N'" & Clsmain.GetMsg("Aprove") & "' else N'" & Clsmain.GetMsg("NotAprove") & "' end as Task from ViewLeave where  LeaveOrderNo='0' ", SqlConstring)
        Else
            Ad = New SqlClient.SqlDataAdapter("Select LeaveOrderNo,LeaveOrderDate,LeaveStart,LeaveEnd,Note,Case when LeaveDone=1 then N'" & Clsmain.GetMsg("Aprove") & "' else N'" & Clsmain.GetMsg("NotAprove") & "' end as Task from ViewLeave where EmployeeCode =@EmployeeCode Order By LeaveOrderNo", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", Me.CmbEmpNo.Text)
        End If
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        MoveRow()
    End Sub
    ''' <summary>
    ''' Moves the selection to the last row, which is the highest order number under LoadLeave's
    ''' ordering, so printing acts on the newest order by default. Failures are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1("LeaveOrderNo", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DTLeaveStart_KeyUp(sender As Object, e As KeyEventArgs) Handles DTLeaveStart.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.DTPLeaveEnd.Focus()
                Return
        End Select
    End Sub
    Private Sub DTLeaveEnd_KeyUp(sender As Object, e As KeyEventArgs) Handles DTPLeaveEnd.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.CmbTypeExit.Focus()
                Return
        End Select
    End Sub
    ''' <summary>
    ''' Handles both pickers and recomputes an inclusive day count: the same start and end give 1,
    ''' and the 1st to the 5th gives 5. Text that cannot be parsed leaves the count unchanged.
    ''' </summary>
    Private Sub DTLeaveStart_ValueChanged(sender As Object, e As EventArgs) Handles DTPLeaveEnd.ValueChanged, DTLeaveStart.ValueChanged
        Try
            TxtNoMin.Text = DateDiff("D", Format(CDate(Me.DTLeaveStart.Text), "yyyy/MM/dd"), Format(CDate(Me.DTPLeaveEnd.Text), "yyyy/MM/dd")) + 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmTypeLeave_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeExit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtAddress.Focus()
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Enter keeps focus on an empty password box. Checking the password is done in the TextChanged
    ''' handler.
    ''' </summary>
    Private Sub TxtPasswordNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPasswordNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtPasswordNo.Text.Trim = "" Then
                    Me.TxtPasswordNo.Focus()
                End If
                Return
        End Select
    End Sub
    ''' <summary>
    ''' Runs on every keystroke and compares the trimmed text with the employee's stored Passwords
    ''' value. On the first match it shows the photo, loads the history and enables New, Search and
    ''' Print while Save stays off. Lookup errors are ignored, and the form stays locked.
    ''' </summary>
    Private Sub TxtPasswordNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPasswordNo.TextChanged
        Try

            Dim ST As String
            ST = Clsmain.GetEnter4("EmployeesDetails", "Passwords", "EmployeeCode", Me.CmbEmpNo.Text)

            If ST.Trim = TxtPasswordNo.Text.Trim Then
                SHOWPHOTO()
                LoadLeave("1")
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
    ''' Loads the employee's EmpImage bytes into the picture box with a border. An empty array
    ''' clears the image. When no row is found, ExecuteScalar returns Nothing and the box keeps its
    ''' previous image. A database null cannot be cast to Byte() and ends in the Catch, which also
    ''' clears the image.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Try
            Dim SqlPhoto As String
            Dim Cn As New SqlConnection
            Cn.ConnectionString() = SqlConstring
            SqlPhoto = "SELECT EmpImage FROM dbo.EmployeesDetails WHERE EmployeeCode = @EmployeeCode"
            If Cn.State = ConnectionState.Open Then Cn.Close()
            Cn.Open()

            Dim cmd As New SqlCommand(SqlPhoto, Cn)
            cmd.Parameters.AddWithValue("@EmployeeCode", Me.CmbEmpNo.Text)
            Dim bytes As Byte()
            bytes = CType(cmd.ExecuteScalar(), Byte())
            If Not bytes Is Nothing Then
                If bytes.Length > 0 Then
                    Dim memStream As New MemoryStream(bytes, True)

                    memStream.Write(bytes, 0, bytes.Length)

                    PCBLog.Image = New Bitmap(memStream)

                    memStream.Close()

                    PCBLog.BorderStyle = BorderStyle.FixedSingle

                Else
                    PCBLog.Image = Nothing
                    PCBLog.BorderStyle = BorderStyle.None
                End If
            End If
            Cn.Close()
        Catch ex As Exception
            PCBLog.Image = Nothing
            PCBLog.BorderStyle = BorderStyle.None
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode and prefills the next order number and today's date for both the order date
    ''' and the leave start. The password box is disabled so that typing cannot reload the form in
    ''' the middle of an entry.
    ''' </summary>
    Sub BTNADDRECORD()
        Call BtnEnableFalse()
        TxtOrderNo.Text = Clsmain.MaxRecordC2("LeaveOrder", "LeaveOrderNo")
        Me.DtOrder.Text = Format(Now, "yyyy/MM/dd")
        DTLeaveStart.Text = Format(Now, "yyyy/MM/dd")
        DTLeaveStart.Focus()
        CmbTypeExit.SelectedIndex = 0

        TxtPasswordNo.Enabled = False
    End Sub
    ''' <summary>
    ''' Browse mode: every input is disabled recursively, then only the employee lists and the
    ''' password box are re-enabled, because the recursion also turns them off. BtnNew is not
    ''' changed here; the password handler enables it.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSearch.Enabled = False
        BtnSave.Enabled = False
        BtnExit.Enabled = True
        BtnPrint.Enabled = False

        Call EnableFalseTextBox(Me)

        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        TxtPasswordNo.Enabled = True
        DtOrder.Enabled = False
    End Sub
    ''' <summary>
    ''' Edit mode: all inputs are enabled, then the employee lists are locked so the chosen employee
    ''' cannot change while the order is entered. The order date stays read-only.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnNew.Enabled = False
        BtnSearch.Enabled = False
        BtnSave.Enabled = True
        BtnExit.Enabled = True
        BtnPrint.Enabled = False

        Call EnableTrueTextBox(Me)

        CmbEmpNo.Enabled = False
        CmbEmpName.Enabled = False
        TxtPasswordNo.Enabled = True
        DtOrder.Enabled = False
    End Sub
    ''' <summary>
    ''' Depth-first walk that reaches controls nested inside containers as well as those placed
    ''' directly on the form.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each Ctrl As Control In root.Controls        'Loop Through Every Control The Form Has.
            EnableFalseTextBox(Ctrl)            'Recursively Call Itself To Check For Any Children Controls.
            If TypeOf Ctrl Is TextBox Then              'Is Control A TextBox.
                CType(Ctrl, TextBox).Enabled = False
            End If
            If TypeOf Ctrl Is ComboBox Then
                CType(Ctrl, ComboBox).Enabled = False
            End If
            If TypeOf Ctrl Is DateTimePicker Then
                CType(Ctrl, DateTimePicker).Enabled = False
            End If
        Next
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each Ctrl As Control In root.Controls       'Loop Through Every Control The Form Has.
            EnableTrueTextBox(Ctrl)             'Recursively Call Itself To Check For Any Children Controls.
            If TypeOf Ctrl Is TextBox Then              'Is Control A TextBox.
                CType(Ctrl, TextBox).Enabled = True
            End If
            If TypeOf Ctrl Is ComboBox Then
                CType(Ctrl, ComboBox).Enabled = True
            End If
            If TypeOf Ctrl Is DateTimePicker Then
                CType(Ctrl, DateTimePicker).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Address and note entry switch the keyboard to Arabic through Clsmain.SetKeyboardLanguage.
    ''' </summary>
    Private Sub TxtNote_GotFocus(sender As Object, e As EventArgs) Handles TxtNote.GotFocus, TxtAddress.GotFocus
        Call Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()

                Return
        End Select
    End Sub
    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        LoadLeave("1")
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the order selected in the grid for the current employee. Quotes in the employee code
    ''' are doubled before the code is placed into the SQL text. With no selected row, or a language
    ''' other than the two listed, the report path or query is incomplete, and errors are ignored.
    ''' The function returns no value.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SqlTx As String = ""
            Dim RPT As New DSReport
            Dim Rs As ClsReport

            SqlTx = "Select * from ViewLeave where EmployeeCode='" & Me.CmbEmpNo.Text.Replace("'", "''") & "' and LeaveOrderNo='" & Me.DataGridView1.CurrentRow.Cells("LeaveOrderNo").Value & "' Order By LeaveOrderNo"
            Dim PRT As String = ""

            If currentLanguage = "ar-Sa" Then
                PRT = Application.StartupPath & "\RbtLeaveOrder.rpt"
            ElseIf currentLanguage = "en-Us" Then
                PRT = Application.StartupPath & "\RbtLeaveOrderEng.rpt"
            End If


            Rs = New ClsReport
            Rs.SetvaluesForReport(SqlTx, RPT, PRT, "ViewLeave")
            Dim ViewRpt As New FrmMainReport
            ViewRpt.Show()
        Catch ex As Exception
        End Try

    End Function
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub CmbTypeExit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeExit.SelectedIndexChanged

    End Sub

    Private Sub TxtAddress_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAddress.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtNote.Focus()
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Leaving the number list with value 0 disables New, so a leave order cannot be started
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
