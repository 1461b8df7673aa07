' Lets a user browse, add, edit, delete and print overtime orders for one employee at a time.
' Picking an employee reloads that employee's orders into the grid, and clicking a row fills the
' detail fields. The flag X chooses whether Save runs an insert or an update. While the user types
' the hours, the amount is worked out from payroll settings, the employee's latest contract hours
' and a bonus factor. Editing and deleting are locked once payroll for the chosen month exists,
' and also in archive years.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes

''' <summary>
''' Because Option Compare Text is on, string tests in this form ignore case, so currentLanguage =
''' "ar-Sa" also matches "ar-SA".
''' </summary>
Public Class FrmOverTimeOrder
#Region "'Defintion'"
    Dim Clsmain As New ClsClasses
    Dim PermData As New ClsPermissions
    ''' <summary>
    ''' Tb is the one table bound to the grid; LoadLeave clears and refills it rather than replacing
    ''' it, so the grid binding stays the same.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' X = False makes Save insert, and X = True makes it update. It starts as True, so Save
    ''' updates unless New was pressed first.
    ''' </summary>
    Dim X As Boolean = True
#End Region
#Region "'FROM_Events'"
    ''' <summary>
    ''' The permission string must be read before BTNENABLEDTRUE, because that method narrows the
    ''' buttons through SetThisFormPermissions. ArchiveFiles runs last so its locks win over
    ''' everything enabled earlier.
    ''' </summary>
    Private Sub FrmOverTimeOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        ' Called by hand so the name box and the grid match whichever employee number the combo
        ' starts with.
        CmbEmpNo_SelectedIndexChanged(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
        ' CalnderID "0" shows the month picker year first; any other value shows it month first.
        If CalnderID = "0" Then
            DTADDMonth.CustomFormat = "yyyy/MM"
        Else
            DTADDMonth.CustomFormat = "MM/yyyy"
        End If
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Each button is enabled only if the user's permission string holds the given code. Because
    ''' this only assigns Enabled, calling it after BTNENABLEDTRUE can only narrow what that method
    ''' turned on.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Permission As New ClsPermissions
        BtnNew.Enabled = Permission.HasPermission(PermissionString, 224)
        BtnEdit.Enabled = Permission.HasPermission(PermissionString, 226)
        BtnDelete.Enabled = Permission.HasPermission(PermissionString, 225)
        BtnPrint.Enabled = Permission.HasPermission(PermissionString, 227)
    End Sub
#End Region
#Region "'Funcation'"
    ''' <summary>
    ''' Blanks every TextBox and ComboBox found on the form itself or one container below it. Deeper
    ''' nesting is not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each Ctrl As Object In Me.Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Then Ctrl.Text = ""
            For Each cb As Control In Ctrl.Controls
                If TypeOf cb Is TextBox Or TypeOf cb Is ComboBox Then
                    With cb
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and disables every TextBox, ComboBox and DateTimePicker
    ''' at any depth.
    ''' </summary>
    Public Sub EnableFalseTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            ' Recurse into child controls
            EnableFalseTextBox(ctrl)

            ' Disable textboxes
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                DirectCast(ctrl, DateTimePicker).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox that enables the same three control types at any depth.
    ''' </summary>
    Public Sub EnableTrueTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            ' Recurse into child controls
            EnableTrueTextBox(ctrl)

            ' Enable textboxes
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf ctrl Is DateTimePicker Then
                DirectCast(ctrl, DateTimePicker).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Browse mode: the inputs are locked and Save and Undo are off. Permissions then trim New,
    ''' Edit, Delete and Print. The employee pickers are turned back on afterwards because
    ''' EnableFalseTextBox has just disabled them as ComboBoxes.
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
    ''' Edit mode: every input is unlocked, and then the employee pickers and Browse are locked
    ''' again, so the employee cannot change while a record is open.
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
    ''' Only after validation passes, X sends the save to the insert or the update path.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        Else
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' The checks run in order, and the first failure shows its message and focuses its field. An
    ''' amount of 0 and hours of 0 or less are rejected. The last check refuses the order if a
    ''' payroll row already exists for this employee on the derived day of the chosen month.
    ''' </summary>
    Public Function Validations() As Boolean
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
        ElseIf Val(TxtAmount.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("Amount"), Clsmain.GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            Validations = False
        ElseIf Val(TxtHourse.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("Houres"), Clsmain.GetMsg("HeaderRepN"))
            TxtHourse.Focus()
            Validations = False
        Else
            Dim Day As String
            ' Day comes from GetAnyDays for the picker's month text. It is joined as month text +
            ' "/" + Day, so a "yyyy/MM" month gives a "yyyy/MM/dd"-shaped PayRollDate to match.
            Day = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            If Clsmain.MaxAccount("Select count(*) from PayRoll where EmployeeCode='" & CmbEmpNo.Text & "' and PayRollDate='" & DTADDMonth.Text & "/" & Day & "'") > 0 Then
                MessageBox.Show(Clsmain.GetMsg("DonePay"), Clsmain.GetMsg("HeaderRepN"))
                DTADDMonth.Focus()
                Validations = False
            Else

            End If
        End If
    End Function
    ''' <summary>
    ''' Inserts the fields as a new OverTimeOrder row. Parameters are filled by position, so the
    ''' Values assignments must stay in the same order as the Add calls. If no row is written or an
    ''' exception is raised, the form stays in edit mode and no message is shown.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim adapters As New SqlConnection
        adapters.ConnectionString = SqlConstring
        adapters.Open()
        Dim comms As New SqlCommand
        comms.Connection = adapters
        comms.CommandType = CommandType.Text
        Try
            comms.CommandText = "Insert into OverTimeOrder (OverTimeOrderNo,EmployeeCode,OverTimeOrderDate,TotalOverHourse,OverTimeAmount,Note,AddOverDate,ChekAdd,AccFundID) Values (@OverTimeOrderNo,@EmployeeCode,@OverTimeOrderDate,@TotalOverHourse,@OverTimeAmount,@Note,@AddOverDate,@ChekAdd,@AccFundID)"
            comms.Parameters.Add("@OverTimeOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@OverTimeOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@TotalOverHourse", SqlDbType.Float).Direction = ParameterDirection.Input
            comms.Parameters.Add("@OverTimeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            comms.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            comms.Parameters.Add("@AddOverDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@ChekAdd", SqlDbType.Bit).Direction = ParameterDirection.Input
            comms.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            comms.Parameters(0).Value = TxtOrderNo.Text
            comms.Parameters(1).Value = CmbEmpNo.Text
            comms.Parameters(2).Value = DtOrder.Text
            comms.Parameters(3).Value = Val(TxtHourse.Text)
            comms.Parameters(4).Value = Val(TxtAmount.Text)
            comms.Parameters(5).Value = TxtNote.Text
            ' AddOverDate is stored as the month text with "/01" added, the first day of the
            ' chosen month.
            comms.Parameters(6).Value = DTADDMonth.Text + "/01"
            ' The string "True" is converted to bit 1 for ChekAdd. AccFundID is always written as
            ' 0.
            comms.Parameters(7).Value = "True"
            comms.Parameters(8).Value = 0

            Dim N As Integer = comms.ExecuteNonQuery
            If N > 0 Then
                ' On success the form returns to browse mode, then LoadLeave refreshes the grid
                ' and clears the detail fields.
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                LoadLeave()
                Beep()
            End If
        Catch ex As Exception
        End Try
        comms.Dispose()
        adapters.Close()
    End Sub
    ''' <summary>
    ''' Same parameter list and positional values as SAVERECORD, but it rewrites every column of the
    ''' row whose OverTimeOrderNo matches TxtOrderNo. If nothing matches, N is 0 and the form stays
    ''' in edit mode.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim adapters As New SqlConnection
        adapters.ConnectionString = SqlConstring
        adapters.Open()
        Dim comms As New SqlCommand
        comms.Connection = adapters
        comms.CommandType = CommandType.Text
        Try
            comms.CommandText = "UPDATE dbo.OverTimeOrder SET    EmployeeCode=@EmployeeCode, OverTimeOrderDate=@OverTimeOrderDate,TotalOverHourse=@TotalOverHourse,Note=@Note,OverTimeAmount=@OverTimeAmount,AddOverDate=@AddOverDate,ChekAdd=@ChekAdd,AccFundID=@AccFundID where  OverTimeOrderNo=@OverTimeOrderNo"
            comms.Parameters.Add("@OverTimeOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@OverTimeOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@TotalOverHourse", SqlDbType.Float).Direction = ParameterDirection.Input
            comms.Parameters.Add("@OverTimeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            comms.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            comms.Parameters.Add("@AddOverDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            comms.Parameters.Add("@ChekAdd", SqlDbType.Bit).Direction = ParameterDirection.Input
            comms.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            comms.Parameters(0).Value = TxtOrderNo.Text
            comms.Parameters(1).Value = CmbEmpNo.Text
            comms.Parameters(2).Value = DtOrder.Text
            comms.Parameters(3).Value = Val(TxtHourse.Text)
            comms.Parameters(4).Value = Val(TxtAmount.Text)
            comms.Parameters(5).Value = TxtNote.Text
            comms.Parameters(6).Value = DTADDMonth.Text + "/01"
            comms.Parameters(7).Value = "True"
            comms.Parameters(8).Value = 0

            Dim N As Integer = comms.ExecuteNonQuery
            If N > 0 Then
                LoadLeave()
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception
        End Try
        comms.Dispose()
        adapters.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit needs a loaded order number. It sets X so the next Save updates, then unlocks the
    ''' inputs.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            X = True
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Undo only goes back to browse mode. It does not reload the record, so edited values stay
    ''' visible until another row is loaded.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtOrderNo.ReadOnly = True
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move focus. Each function key calls its button's action only
    ''' while that button is enabled, so permission, posting and archive locks also apply to the
    ''' keyboard. The function returns the default False, so every key still goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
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
    ''' <summary>
    ''' Needs a loaded order number and a Yes on the confirmation. A successful delete reloads the
    ''' grid, which also clears the fields; a database error shows the NotDeleteN message.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim deleted As String
            deleted = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If deleted = vbYes Then
                Dim adapters As New SqlConnection
                adapters.ConnectionString = SqlConstring
                adapters.Open()
                Dim comms As New SqlCommand
                comms.Connection = adapters
                comms.CommandType = CommandType.Text
                Try
                    comms.CommandText = "Delete from dbo.OverTimeOrder   where  OverTimeOrderNo =@OverTimeOrderNo"
                    comms.Parameters.AddWithValue("@OverTimeOrderNo", TxtOrderNo.Text)
                    Dim N As Integer = comms.ExecuteNonQuery
                    If N > 0 Then
                        LoadLeave()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                comms.Dispose()
                adapters.Close()
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the detail fields from the order with the given number, with the amount rounded to 2
    ''' places. The employee pickers are not touched because rows come from the current employee's
    ''' grid. The locks are then applied in order: permissions enable buttons, ArchiveFiles and
    ''' PostGaid can only disable them. If no row matches, the fields keep their old values but the
    ''' locks still run.
    ''' </summary>
    Public Function ShowConData(ConNo As String)
        Try
            Dim adapters As New SqlConnection
            adapters.ConnectionString = SqlConstring
            Dim comms As New SqlCommand
            comms.Connection = adapters
            adapters.Open()
            comms.CommandText = "Select * from dbo.OverTimeOrder where OverTimeOrderNo =@OverTimeOrderNo"
            comms.Parameters.AddWithValue("@OverTimeOrderNo", ConNo)
            Dim reader As SqlDataReader = comms.ExecuteReader()
            If reader.Read Then
                TxtOrderNo.Text = reader.Item("OverTimeOrderNo").ToString
                DtOrder.Text = reader.Item("OverTimeOrderDate").ToString
                TxtHourse.Text = reader.Item("TotalOverHourse").ToString
                TxtAmount.Text = Math.Round(Val(reader.Item("OverTimeAmount").ToString), 2)
                TxtNote.Text = reader.Item("Note").ToString
                DTADDMonth.Text = reader.Item("AddOverDate").ToString
            End If
            SetThisFormPermissions()
            ArchiveFiles()
            PostGaid()
            reader.Close()
            adapters.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Opens the print options dialog and builds the report query from its choice: "" cancels; "1"
    ''' prints the current order for the current employee and needs an order number; "2" prints all
    ''' orders; "3" prints all of this employee's orders. ff.SqlTypefrm is added to each filter.
    ''' Casting the order number to Int sorts 10 after 9, not after 1.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim ff As FrmOptionsPrintSearch

            ff = New FrmOptionsPrintSearch
            ff.EmpID = CmbEmpNo.Text

            ff.TypeFrm = "FrmOver"

            ff.ShowDialog()

            Dim sql As String = ""
            Dim DS As New Reports.DSReport

            If ff.PrintOpID = "" Then
                Exit Function
            ElseIf ff.PrintOpID = "1" Then
                If TxtOrderNo.Text = "" Then
                    Exit Function
                Else
                    sql = "Select * from ViewOverTime where EmployeeCode='" & CmbEmpNo.Text & "' and OverTimeOrderNo=" & TxtOrderNo.Text & ff.SqlTypefrm & " Order By Cast(OverTimeOrderNo as Int)"
                End If

            ElseIf ff.PrintOpID = "2" Then
                sql = "Select * from ViewOverTime where OverTimeOrderNo<>0 " & ff.SqlTypefrm & " Order By Cast(OverTimeOrderNo as Int)"
            ElseIf ff.PrintOpID = "3" Then
                sql = "Select * from ViewOverTime where EmployeeCode='" & CmbEmpNo.Text & "'" & ff.SqlTypefrm & " Order By Cast(OverTimeOrderNo as Int)"
            End If
            Dim rptFileName As String = ""
            ' The report layout follows the UI language. Any language other than these two leaves
            ' the file name empty.
            If currentLanguage = "ar-Sa" Then
                rptFileName = Application.StartupPath & "\RbtOverTimeOrder.rpt"
            ElseIf currentLanguage = "en-Us" Then
                rptFileName = Application.StartupPath & "\RbtOverTimeOrderEng.rpt"
            End If
            Dim RF As New Reports.ClsReport
            RF.SetvaluesForReport(sql, DS, rptFileName, "ViewOverTime")
            Dim FF2 As New Reports.FrmMainReport
            FF2.Show()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lets through only digits (ASCII 48 to 57), the period (46) and backspace (8); any other key
    ''' is swallowed. TxtOrderNo also has TxtContNo_KeyPress, and both handlers run, so that box
    ''' accepts digits only.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOrderNo.KeyPress, TxtAmount.KeyPress, TxtHourse.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid with every overtime order of the employee in CmbEmpNo, then clears the
    ''' detail fields. Any caller that needs the fields filled must do so after this call.
    ''' </summary>
    Private Sub LoadLeave()
        Ad = New SqlDataAdapter("Select OverTimeOrderNo,OverTimeOrderDate,TotalOverHourse,OverTimeAmount,Note from OverTimeOrder where EmployeeCode =@EmployeeCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        CLEARDATA()
    End Sub
    ''' <summary>
    ''' For a loaded order, counts payroll rows for this employee on the derived day of the chosen
    ''' month, using the same date string as Validations. A non-zero count marks the title as posted
    ''' and disables Edit and Delete. Otherwise the title shows not posted and the buttons are left
    ''' as they are.
    ''' </summary>
    Public Sub PostGaid()
        Try
            If TxtOrderNo.Text <> "" Then
                Dim ch As String = ""
                Dim Day As String
                Day = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)

                ch = Clsmain.MaxAccount("Select Count(*) from PayRoll where EmployeeCode='" & CmbEmpNo.Text & "' and PayRollDate='" & DTADDMonth.Text & "/" & Day & "'")
                If ch <> 0 Then
                    Me.Text = Clsmain.GetMsg("OverTime") & " | " & Clsmain.GetMsg("PayRollPost")
                    BtnDelete.Enabled = False
                    BtnEdit.Enabled = False

                Else
                    Me.Text = Clsmain.GetMsg("OverTime") & " | " & Clsmain.GetMsg("PayRollNoPost")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' When FYear is True every button that changes data is disabled. Print and Exit stay as they
    ''' are.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Both combos are filled from the same active-employee view. The name combo uses the Arabic or
    ''' English name column to match the UI language.
    ''' </summary>
    Public Sub FillComboBoxes()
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
    ''' Sets X so the next Save inserts, clears and unlocks the fields, and proposes the next order
    ''' number from MaxRecordC2. The order date and the month are set to the current date in fixed
    ''' year-first formats.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtOrderNo.Text = Clsmain.MaxRecordC2("OverTimeOrder", "OverTimeOrderNo")
        DtOrder.Text = Format(Now, "yyyy/MM/dd")
        DTADDMonth.Text = Format(Now, "yyyy/MM")
        TxtOrderNo.Focus()
        PostGaid()
    End Sub
    ''' <summary>
    ''' Keeps the name in step with the chosen number, then reloads that employee's orders.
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
    ''' SelectionChangeCommitted fires only when the user makes the choice, so setting
    ''' CmbEmpName.Text from the number handler does not loop back here.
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
    Private Sub TxtContNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOrderNo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        Else
            e.Handled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Loads the order in the clicked row. A click on a header or empty row fails inside the Try
    ''' and does nothing.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ShowConData(DataGridView1.CurrentRow.Cells("OverTimeOrderNo").Value)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works out the overtime amount: daily pay = chosen payroll parts / days in month, then amount
    ''' = daily / contract working hours × AveBouns × hours. Example: parts 3000, Day 30 gives 100 a
    ''' day. With 8 working hours that is 12.5 an hour, times 1.5 is 18.75, times 4 hours is 75.00.
    ''' It also runs when the month changes, since Day depends on the month.
    ''' </summary>
    Private Sub TxtHourse_TextChanged(sender As Object, e As EventArgs) Handles TxtHourse.TextChanged, DTADDMonth.ValueChanged
        Try
            Dim AveAllowanceDaily As String = ""
            Dim Day As String = ""
            ' ChOverTime chooses which PayrollDes parts are added together: 0 uses part 1; 1 uses
            ' parts 1 to 5; 2 uses 1 and 2; 3 uses 1, 2 and 5; 4 uses 1 and 3. Any other value
            ' leaves AveAllowanceDaily empty, so Val gives 0 and the amount becomes 0.
            Dim CalculDay As String = Val(Clsmain.GetEnter2("SettingSystemHR", "ChOverTime"))
            ' Working hours come from the employee's contract with the highest ContractID.
            Dim WokingHours As String = Clsmain.MaxAccount("Select WorkingHours from Contracts where EmployeeCode ='" & CmbEmpNo.Text & "' and ContractID=(select Max(ContractID) from  Contracts where EmployeeCode ='" & CmbEmpNo.Text & "')")
            Dim AveBouns As String = Clsmain.MaxAccount("Select AveBouns from EmployessPeriod where EmployeeCode ='" & CmbEmpNo.Text & "' ")

            ' DayMoType 0 uses the real number of days in the chosen month; any other setting uses
            ' a fixed 30.
            If Clsmain.GetEnter2("SettingSystemHR", "DayMoType") = 0 Then
                Day = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            Else
                Day = 30
            End If
            If CalculDay = 0 Then
                AveAllowanceDaily = Clsmain.MaxAccount("Select dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',1) as Net " & "from EmployeesDetails where EmployeeCode ='" & CmbEmpNo.Text & "' ") / Day
            ElseIf CalculDay = 1 Then
                AveAllowanceDaily = Clsmain.MaxAccount("Select dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',1) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',2) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',3) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',4) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',5) as Net " & "from EmployeesDetails where EmployeeCode ='" & CmbEmpNo.Text & "' ") / Day
            ElseIf CalculDay = 2 Then
                AveAllowanceDaily = Clsmain.MaxAccount("Select dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',1) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',2) as Net " & "from EmployeesDetails where EmployeeCode ='" & CmbEmpNo.Text & "' ") / Day
            ElseIf CalculDay = 3 Then
                AveAllowanceDaily = Clsmain.MaxAccount("Select dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',1) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',2) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',5) as Net " & "from EmployeesDetails where EmployeeCode ='" & CmbEmpNo.Text & "' ") / Day
            ElseIf CalculDay = 4 Then
                AveAllowanceDaily = Clsmain.MaxAccount("Select dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',1) + dbo.PayrollDes(EmployeeCode,'" + DtOrder.Text + "','',3)  as Net " & "from EmployeesDetails where EmployeeCode ='" & CmbEmpNo.Text & "' ") / Day
            End If
            ' With no working hours the amount is set to 0 instead of dividing by zero, and
            ' Validations will then block the save.
            If Val(WokingHours) = 0 Then
                TxtAmount.Text = 0
            Else
                TxtAmount.Text = Math.Round(Val((Val(AveAllowanceDaily) / Val(WokingHours) * Val(AveBouns) * Val(TxtHourse.Text))), 2)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Form code "9" opens the search dialog for picking an employee. A result of "0" means nothing
    ''' was picked, and the current employee is kept.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim ff As New FrmSearchData
        ff.Frm = "9"
        ff.ShowDialog()
        If ff.NOR <> "0" Then
            CmbEmpNo.Text = ff.NOR
        End If
    End Sub

    ''' <summary>
    ''' The payroll parts are read as of DtOrder, so changing the order date recalculates the
    ''' amount. This happens only in edit mode and only once hours have been entered.
    ''' </summary>
    Private Sub DtOrder_ValueChanged(sender As Object, e As EventArgs) Handles DtOrder.ValueChanged
        If BtnSave.Enabled = True Then
            If Val(TxtHourse.Text) > 0 Then
                TxtHourse_TextChanged(sender, e)
            End If
        End If
    End Sub
End Class
