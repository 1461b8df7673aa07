' Keeps salary deduction orders for one employee at a time. The grid lists the selected employee's
' orders, clicking a row loads that order into the fields, and the toolbar buttons or function
' keys add, edit, save, delete or print. The form switches between a browse state (BTNENABLEDTRUE,
' inputs disabled) and an edit state (BtnEnableFalse, inputs enabled, employee pickers locked),
' and the field X tells the shared save path whether to insert or update. Each order targets a
' month whose closing date string is built from DTADDMonth plus GetAnyDays; that string is stored
' as DeductionForDate and checked against PayRoll, so a month that already has payroll cannot be
' saved and its orders are shown locked.
Option Compare Text
Imports Classes.ClsClasses
Imports Classes.ClsPermissions
Imports System.Data.SqlClient

Public Class FrmDiscounOrder
    ''' <summary>
    ''' Insert/update switch read by BTNSAVEANDUPDATERECORD: False after BTNADDRECORD (insert), True
    ''' after BTNUPDATERECORD (update); it starts True.
    ''' </summary>
    Dim X As Boolean = True
    Dim Clsmain As New Classes.ClsClasses
    Dim PermData As New Classes.ClsPermissions
    ''' <summary>
    ''' Reused by every LoadLeave call, which clears and refills it, so the grid stays bound to the
    ''' same table object.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmDiscounOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FillComboBoxes()
        CmTypeLeave.SelectedIndex = 0
        ' Fills the employee name and loads the grid for whatever employee code the combo holds
        ' after filling.
        Call CmbEmpNo_SelectedIndexChanged(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Must come after PermissionString is read, because BTNENABLEDTRUE ends by applying the
        ' permission flags to the buttons.
        Call BTNENABLEDTRUE()
        CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
        If CalnderID = "0" Then
            DTADDMonth.CustomFormat = "yyyy/MM"
        Else
            DTADDMonth.CustomFormat = "MM/yyyy"
        End If
        ' Runs last so the archive-year lock overrides the buttons that permissions just enabled.
        Call ArchiveFiles()
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button is set directly to its permission result, so this can re-enable a button
        ' that an earlier step disabled; callers run the archive and payroll locks after it.
        Dim clsPermData As New Classes.ClsPermissions()
        Me.BtnNew.Enabled = clsPermData.HasPermission(PermissionString, enPermissions.adddiscountorder)
        Me.BtnEdit.Enabled = clsPermData.HasPermission(PermissionString, enPermissions.editdiscountorder)
        Me.BtnDelete.Enabled = clsPermData.HasPermission(PermissionString, enPermissions.deletediscountorder)
        Me.BtnPrint.Enabled = clsPermData.HasPermission(PermissionString, enPermissions.printdiscountorder)
    End Sub
    ''' <summary>
    ''' Clears text boxes and combos on the form and one level of child containers only; deeper
    ''' nested controls keep their text, unlike the recursive enable helpers below.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            With ctrl
                If (TypeOf ctrl Is TextBox) Or (TypeOf ctrl Is ComboBox) Then
                    ctrl.Text = ""
                End If
            End With
            For Each M As Control In ctrl.Controls
                If (TypeOf M Is TextBox) Or (TypeOf M Is ComboBox) Then
                    With M
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Recurses into every child container before handling the control itself, so inputs at any
    ''' depth are disabled.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = False
            If TypeOf ctrl Is DateTimePicker Then DirectCast(ctrl, DateTimePicker).Enabled = False
        Next ctrl
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is DateTimePicker Then DirectCast(ctrl, DateTimePicker).Enabled = True
        Next ctrl
    End Sub

    ''' <summary>
    ''' Browse state: the buttons are first set on, then SetThisFormPermissions turns off the ones
    ''' the user lacks. The employee pickers are re-enabled after EnableFalseTextBox has disabled
    ''' every combo.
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
        Call SetThisFormPermissions()
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        BtnBrowse.Enabled = True
    End Sub
    ''' <summary>
    ''' Edit state. The employee pickers are locked because changing them runs LoadLeave, which
    ''' clears the fields being edited.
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
    ''' Saving happens only when every check in Validations passes; X then picks insert or update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If X = False Then
                Call SAVERECORD()
            ElseIf X = True Then
                Call UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure focuses its control and returns False; later
    ''' checks are not run.
    ''' </summary>
    Function Validations() As Boolean
        Dim b As Boolean = True
        Dim MaxDateDays As String = ""

        If CmbEmpNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNo"), Clsmain.GetMsg("HeaderRepN")) : CmbEmpNo.Focus() : Return False
        End If
        If CmbEmpName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNa"), Clsmain.GetMsg("HeaderRepN")) : CmbEmpName.Focus() : Return False
        End If
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtOrderNo.Focus() : Return False
        End If
        ' Val returns 0 for blank or non-numeric text, so those are rejected along with a literal
        ' zero.
        If Val(TxtAmount.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("AmountDiscount"), Clsmain.GetMsg("HeaderRepN")) : TxtAmount.Focus() : Return False
        End If

        MaxDateDays = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
        ' Builds the same date key that is stored as DeductionForDate. For example, a month of
        ' 2024/05 and a GetAnyDays result of 31 give 2024/05/31; any PayRoll row for this employee
        ' on that key blocks the save.
        If CountPayRoll(CmbEmpNo.Text, DTADDMonth.Text & "/" & MaxDateDays) > 0 Then
            MessageBox.Show(Clsmain.GetMsg("DonePay"), Clsmain.GetMsg("HeaderRepN")) : DTADDMonth.Focus() : Return False
        End If
        ' A deduction type is required. BTNADDRECORD sets the value to 0, so a new order fails
        ' here until a type is picked. This check shows no message.
        If CmTypeLeave.SelectedValue = 0 Then
            CmTypeLeave.Focus() : Return False
        End If
        Return b
    End Function

    Private Function CountPayRoll(EmployeeCode As String, PayRollDate As String) As Integer
        Using newCN As New SqlConnection(SqlConstring)
            Using cmd As New SqlCommand("Select Count(*) from PayRoll where EmployeeCode=@EmployeeCode and PayRollDate=@PayRollDate", newCN)
                ' If() turns a Nothing argument into an empty string, so the parameter always has
                ' a value.
                cmd.Parameters.AddWithValue("@EmployeeCode", If(EmployeeCode, ""))
                cmd.Parameters.AddWithValue("@PayRollDate", If(PayRollDate, ""))
                newCN.Open()
                Dim result As Object = cmd.ExecuteScalar()
                ' An empty or NULL scalar counts as zero payroll rows.
                If result Is Nothing OrElse IsDBNull(result) Then Return 0
                Return CInt(result)
            End Using
        End Using
    End Function

    Sub SAVERECORD()
        Dim newCN As New SqlConnection
        newCN.ConnectionString = SqlConstring
        newCN.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = newCN
        cmd.CommandType = CommandType.Text
        Dim RowsAffected As Integer
        Try
            cmd.CommandText = "Insert into DeductionOrder (DeductionOrderNo,EmployeeCode,DeductionOrderDate,DeductionType,DeductionAmount,Note,DeductionForDate) Values (@DeductionOrderNo,@EmployeeCode,@DeductionOrderDate,@DeductionType,@DeductionAmount,@Note,@DeductionForDate)"
            ' Parameters are added in the same order the index-based assignments below use (0 to
            ' 6), so adding or reordering one here shifts every value.
            cmd.Parameters.Add("@DeductionOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionAmount", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionForDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Dim MaxDateDays As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            cmd.Parameters(0).Value = TxtOrderNo.Text
            cmd.Parameters(1).Value = CmbEmpNo.Text
            ' CDate parses the picker text and the date is stored as yyyy/MM/dd text in an
            ' NVarChar column.
            cmd.Parameters(2).Value = Format(CDate(DtOrder.Text), "yyyy/MM/dd")
            cmd.Parameters(3).Value = CmTypeLeave.SelectedValue
            ' The amount goes through Val, so only its leading numeric part is stored, as text.
            cmd.Parameters(4).Value = Val(TxtAmount.Text)
            cmd.Parameters(5).Value = TxtNote.Text
            cmd.Parameters(6).Value = DTADDMonth.Text & "/" & MaxDateDays
            RowsAffected = cmd.ExecuteNonQuery()
            ' On success LoadLeave reloads the grid, clears the fields and selects the last row.
            ' If the insert throws or changes no rows, the form stays in edit state so the user
            ' can retry or undo.
            If RowsAffected > 0 Then
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                LoadLeave()
                Beep()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose() : newCN.Close()
    End Sub

    Sub UPDATERECORD()
        Dim newCN As New SqlConnection
        newCN.ConnectionString = SqlConstring
        newCN.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = newCN
        cmd.CommandType = CommandType.Text
        Dim RowsAffected As Integer
        Try
            ' Matches the row by DeductionOrderNo, so the order number in TxtOrderNo decides which
            ' row is changed.
            cmd.CommandText = "UPDATE dbo.DeductionOrder SET    EmployeeCode=@EmployeeCode, DeductionOrderDate=@DeductionOrderDate,DeductionType=@DeductionType,Note=@Note,DeductionAmount=@DeductionAmount,DeductionForDate=@DeductionForDate where  DeductionOrderNo=@DeductionOrderNo"
            cmd.Parameters.Add("@DeductionOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionAmount", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DeductionForDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Uses the same parameter layout and value mapping as SAVERECORD, so changes to one
            ' must be copied to the other.
            Dim MaxDateDays As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            cmd.Parameters(0).Value = TxtOrderNo.Text
            cmd.Parameters(1).Value = CmbEmpNo.Text
            cmd.Parameters(2).Value = Format(CDate(DtOrder.Text), "yyyy/MM/dd")
            cmd.Parameters(3).Value = CmTypeLeave.SelectedValue
            cmd.Parameters(4).Value = Val(TxtAmount.Text)
            cmd.Parameters(5).Value = TxtNote.Text
            cmd.Parameters(6).Value = DTADDMonth.Text & "/" & MaxDateDays
            RowsAffected = cmd.ExecuteNonQuery()
            If RowsAffected > 0 Then
                Call LoadLeave()
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose() : newCN.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Sub BTNUPDATERECORD()
        ' An order must be loaded (TxtOrderNo filled, normally from the grid) before edit state is
        ' entered.
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Returns to browse state without reloading the grid, so the grid keeps the list it showed
    ''' before the edit.
    ''' </summary>
    Sub BTNUNDORECORD()
        Call CLEARDATA()

        Call BTNENABLEDTRUE()
        TxtOrderNo.ReadOnly = True
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab for field-to-field movement. Each function key runs its button's
    ''' action only while that button is enabled. The function returns False on every path, so no
    ''' key is reported as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function

    Sub DELETEDRECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            Dim Da As String
            ' The dialog result is stored in a String and compared to vbYes through implicit
            ' conversion. Only a Yes answer runs the delete.
            Da = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Da = vbYes Then
                Dim newCN As New SqlConnection
                newCN.ConnectionString = SqlConstring
                newCN.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = newCN
                cmd.CommandType = CommandType.Text
                Dim RowsAffected As Integer
                Try
                    cmd.CommandText = "Delete from dbo.DeductionOrder   where  DeductionOrderNo =@DeductionOrderNo"
                    cmd.Parameters.AddWithValue("@DeductionOrderNo", TxtOrderNo.Text)
                    RowsAffected = cmd.ExecuteNonQuery()
                    If RowsAffected > 0 Then
                        Call LoadLeave()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose() : newCN.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads one order into the fields. It then applies, in order, the permission flags, the
    ''' archive lock and the payroll lock. Because each later step only disables buttons, a posted
    ''' month ends with Edit and Delete disabled whatever the permissions allow.
    ''' </summary>
    Function ShowConData(ConNo As String)
        Try
            Dim newCN As New SqlConnection
            newCN.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = newCN
            newCN.Open()
            cmd.CommandText = "Select * from dbo.DeductionOrder where DeductionOrderNo =@ConNo"
            cmd.Parameters.AddWithValue("@ConNo", If(ConNo, ""))
            Dim rs As SqlDataReader
            rs = cmd.ExecuteReader
            If rs.Read = True Then
                TxtOrderNo.Text = rs.Item("DeductionOrderNo").ToString
                DtOrder.Text = rs.Item("DeductionOrderDate").ToString
                ' SelectedValue is set from the stored type id as a string; the combo chooses the
                ' matching item.
                CmTypeLeave.SelectedValue = rs.Item("DeductionType").ToString
                ' The stored text amount is parsed with Val and shown rounded to two decimals.
                TxtAmount.Text = Math.Round(Val(rs.Item("DeductionAmount").ToString), 2)
                TxtNote.Text = rs.Item("Note").ToString
                DTADDMonth.Text = rs.Item("DeductionForDate").ToString
            End If
            Call SetThisFormPermissions()
            Call ArchiveFiles()
            Call PostGaid()
            rs.Close()
            newCN.Close()
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Function BTNPRINTED()
        Try
            Dim FrmOptionsPrnSh As New FrmOptionsPrintSearch
            FrmOptionsPrnSh.EmpID = CmbEmpNo.Text
            FrmOptionsPrnSh.TypeFrm = "FrmDisO"
            FrmOptionsPrnSh.ShowDialog()
            Dim strSQL As String = ""
            Dim objRpt As New Reports.DSReport
            ' PrintOpID selects the scope. An empty value means the dialog was cancelled. 1 prints
            ' the loaded order, 2 prints all orders, and 3 prints all orders of the current
            ' employee. SqlTypefrm from the dialog is appended as an extra condition.
            If FrmOptionsPrnSh.PrintOpID = "" Then
                Exit Function
            ElseIf FrmOptionsPrnSh.PrintOpID = "1" Then
                If TxtOrderNo.Text = "" Then
                    Exit Function
                Else
                    ' Single quotes in the employee code are doubled to keep the literal intact.
                    ' CLng makes the order number numeric before it is joined into the SQL.
                    strSQL = "Select * from ViewDeducation where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and DeductionOrderNo=" & CLng(TxtOrderNo.Text) & FrmOptionsPrnSh.SqlTypefrm & " Order By Cast(DeductionOrderNo as Int)"
                End If
            ElseIf FrmOptionsPrnSh.PrintOpID = "2" Then
                strSQL = "Select * from ViewDeducation where DeductionOrderNo<>0 " & FrmOptionsPrnSh.SqlTypefrm & " Order By Cast(DeductionOrderNo as Int)"
            ElseIf FrmOptionsPrnSh.PrintOpID = "3" Then
                strSQL = "Select * from ViewDeducation where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "'" & FrmOptionsPrnSh.SqlTypefrm & " Order By Cast(DeductionOrderNo as Int)"
            End If

            Dim Rptname As String = ""
            ' Option Compare Text makes this comparison case-insensitive. For any language other
            ' than these two, Rptname stays empty.
            If currentLanguage = "ar-Sa" Then
                Rptname = Application.StartupPath & "\RbtDiscountOrder.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rptname = Application.StartupPath & "\RbtDiscountOrderEng.rpt"
            End If
            Dim Report As New Reports.ClsReport
            Report.SetvaluesForReport(strSQL, objRpt, Rptname, "ViewDeducation")
            Dim FrmMainRpt As New Reports.FrmMainReport
            FrmMainRpt.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtBranchPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtOrderNo.KeyPress, TxtAmount.KeyPress
        ' Accepts digits, '.' (46) and backspace (8) in the amount and order boxes. TxtOrderNo is
        ' also wired to TxtContNo_KeyPress, which blocks every non-digit, so in that box only
        ' digits get through.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else : e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the employee in CmbEmpNo. It is called after every insert, update,
    ''' delete and employee change.
    ''' </summary>
    Private Sub LoadLeave()
        Dim DeductionTypeName As String = ""
        If currentLanguage = "ar-Sa" Then
            DeductionTypeName = "DeductionTypeNameA"
        Else
            DeductionTypeName = "DeductionTypeNameE"
        End If
        ' The language-specific name column is aliased to DeductionTypeNameA so the grid column
        ' names stay the same in both languages. Casting to Int sorts order numbers numerically,
        ' so 10 comes after 9.
        Ad = New SqlDataAdapter("Select DeductionOrderNo,DeductionOrderDate," & DeductionTypeName & " as DeductionTypeNameA,DeductionAmount,Note from ViewDeducation where EmployeeCode =@EmployeeCode Order By Cast(DeductionOrderNo as Int)", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing before Fill stops rows from a previous employee from staying in the shared
        ' table.
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        ' Clearing the fields after the reload leaves no stale order shown against the new list.
        CLEARDATA()
        MoveRow()
    End Sub
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                ' Selects the last row, which is the highest order number under the numeric sort.
                ' Any error here, such as a missing column, is ignored.
                DataGridView1.CurrentCell = DataGridView1("DeductionOrderNo", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub PostGaid()
        Dim CountMaxV As String = ""
        Try
            If TxtOrderNo.Text = "" Then
                Exit Sub
            Else
                Dim MaxDateDays As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
                ' The Integer count is stored in a String and compared numerically below. A
                ' non-zero count means payroll already exists for this employee and target month.
                CountMaxV = CountPayRoll(CmbEmpNo.Text, DTADDMonth.Text & "/" & MaxDateDays)
                If Not CountMaxV = 0 Then
                    Me.Text = Clsmain.GetMsg("DiscountOrder") & " | " & Clsmain.GetMsg("PayRollPost")
                    ' A posted month locks the order against edit and delete; the title shows the
                    ' posted or unposted state.
                    BtnDelete.Enabled = False : BtnEdit.Enabled = False
                Else
                    Me.Text = Clsmain.GetMsg("DiscountOrder") & " | " & Clsmain.GetMsg("PayRollNoPost")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub ArchiveFiles()
        ' When FYear is set, every button that changes data is disabled; Print and Exit stay as
        ' they were.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Sub FillComboBoxes()
        Dim sql As String
        Dim ds As New DataSet
        sql = "SELECT DeductionTypeID,DeductionTypeNameA,DeductionTypeNameE FROM DeductionType"
        ' The deduction type combo is filled from DeductionType; its selected value is the
        ' DeductionTypeID that Validations and the save commands read.
        Clsmain.filldataset(CmTypeLeave, ds, sql, 2)
        Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeCode", "EmployeeCode", "Active", 0, CmbEmpNo)
        If currentLanguage = "ar-Sa" Then
            ' Both employee combos list the same source with EmployeeCode as the value. The name
            ' combo shows the Arabic or English name to match the language.
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", "Active", 0, CmbEmpName)
        Else
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", "Active", 0, CmbEmpName)
        End If
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()

        Call BtnEnableFalse()
        ' The next order number is the numeric maximum plus one; for example, a maximum of 41
        ' gives 42.
        TxtOrderNo.Text = Clsmain.MaxAccount("Select Max(Cast(DeductionOrderNo as Int)) As Max from DeductionOrder") + 1
        TxtOrderNo.Focus()
        CmTypeLeave.SelectedValue = 0
        DtOrder.Text = Format(Now, "yyyy/MM/dd")
        ' New orders default to today and the current month, and PostGaid then shows whether that
        ' month is already posted.
        DTADDMonth.Text = Format(Now, "yyyy/MM")
        Call PostGaid()
    End Sub

    ''' <summary>
    ''' Looks up the name that matches the chosen code and then reloads that employee's orders.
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
    ''' The reverse lookup from name to code. SelectionChangeCommitted fires only for user picks, so
    ''' setting CmbEmpName.Text from the code handler does not run this handler.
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
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else : e.Handled = True
        End If
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Loads the clicked row's order. Clicks that leave no current row are ignored by the
            ' empty Catch.
            Call ShowConData(DataGridView1.CurrentRow.Cells("DeductionOrderNo").Value)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim FrmSearchData As New FrmSearchData
        FrmSearchData.Frm = "9"
        FrmSearchData.ShowDialog()
        ' NOR "0" means nothing was picked. Otherwise the returned code is put into CmbEmpNo,
        ' which drives the name lookup and grid reload.
        If FrmSearchData.NOR = "0" Then
        Else
            CmbEmpNo.Text = FrmSearchData.NOR
        End If
    End Sub
End Class
