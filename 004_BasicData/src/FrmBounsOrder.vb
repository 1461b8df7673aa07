' Maintains bonus orders for one employee at a time. The grid lists the selected employee's orders
' from ViewBouns, and clicking a row or changing the employee loads one order into the edit fields
' through ShowConData. New and Edit unlock the inputs and set the X flag, which Save reads to
' choose between an INSERT and an UPDATE on BonusOrder keyed by BonusOrderNo. After every load the
' buttons are recomputed in a fixed order (browse defaults, permission checks, archive lock,
' posting check), and each later step only switches buttons off. Function keys in ProcessCmdKey
' call the same routines as the buttons, but only while the matching button is enabled.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Classes.ClsPermissions
''' <summary>
''' With Option Compare Text in force, every = and &lt;&gt; on strings in this form ignores case, so
''' a currentLanguage of "ar-SA" still matches the "ar-Sa" checks.
''' </summary>
Public Class FrmBounsOrder
    ''' <summary>
    ''' Save mode flag: False after BTNADDRECORD, so Save inserts; True after BTNUPDATERECORD, so
    ''' Save updates. It starts True, so Save updates until New is pressed.
    ''' </summary>
    Dim X As Boolean = True
    Private Clsmain As New Classes.ClsClasses
    Private PermData As New Classes.ClsPermissions
    ''' <summary>
    ''' One table instance is reused for every grid load; LoadLeave clears and refills it instead of
    ''' replacing it, so the grid keeps the same data source object.
    ''' </summary>
    Private Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Startup order matters: combos are filled before the employee change handler is called by
    ''' hand to load the grid and the latest order, and the permission string is read only
    ''' afterwards, so BTNENABLEDTRUE runs again to apply the current permissions.
    ''' </summary>
    Private Sub FrmBounsOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmTypeLeave.SelectedIndex = 0
        CmbEmpNo_SelectedIndexChanged(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' A CalnderID of "0" shows the month picker as year/month; any other value shows
        ' month/year. DTADDMonth.Text follows this format wherever it is saved or compared.
        CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
        If CalnderID = "0" Then
            DTADDMonth.CustomFormat = "yyyy/MM"
        Else
            DTADDMonth.CustomFormat = "MM/yyyy"
        End If
        ' Runs last so the archive lock overrides the buttons that BTNENABLEDTRUE just enabled.
        ArchiveFiles()

    End Sub
#Region "PERMISSIONS"

    ''' <summary>
    ''' Overrides the New, Edit, Delete and Print states set earlier with the result of
    ''' HasPermission for this form's permission codes. Undo, Save and Exit are left as they were.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim pm As Classes.ClsPermissions = New Classes.ClsPermissions()


        BtnNew.Enabled = pm.HasPermission(PermissionString, 236)
        BtnEdit.Enabled = pm.HasPermission(PermissionString, 238)
        BtnDelete.Enabled = pm.HasPermission(PermissionString, 237)
        BtnPrint.Enabled = pm.HasPermission(PermissionString, 239)

    End Sub
#End Region
#Region "NEW BUTTON"

#End Region
#Region "Clear"
    ''' <summary>
    ''' Clears the text of TextBoxes and ComboBoxes at the top level and one container level below
    ''' it; deeper nesting, date pickers and check boxes are left untouched. CmbEmpNo and CmbEmpName
    ''' are cleared too.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each ctrlL As Control In ctrl.Controls
                If TypeOf ctrlL Is TextBox Or TypeOf ctrlL Is ComboBox Then
                    With ctrlL
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Recurses before checking the type, so inputs inside panels and group boxes at any depth are
    ''' disabled along with their containers' direct children.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            ' Recurse into children
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim txtbx As TextBox = DirectCast(ctrl, TextBox)
                txtbx.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                Dim txtbx As ComboBox = DirectCast(ctrl, ComboBox)
                txtbx.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                Dim txtbx As DateTimePicker = DirectCast(ctrl, DateTimePicker)
                txtbx.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                Dim txtbx As CheckBox = DirectCast(ctrl, CheckBox)
                txtbx.Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it reaches nested controls at any depth and enables text
    ''' boxes, combos, check boxes and date pickers.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            ' Recurse into children
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim txtbx As TextBox = DirectCast(ctrl, TextBox)
                txtbx.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                Dim txtbx As ComboBox = DirectCast(ctrl, ComboBox)
                txtbx.Enabled = True
            End If
            If TypeOf ctrl Is CheckBox Then
                Dim txtbx As CheckBox = DirectCast(ctrl, CheckBox)
                txtbx.Enabled = True
            End If
            If TypeOf ctrl Is DateTimePicker Then
                Dim txtbx As DateTimePicker = DirectCast(ctrl, DateTimePicker)
                txtbx.Enabled = True
            End If
        Next
    End Sub
#End Region
#Region "Enabled And Clear Data From Controls"
    ''' <summary>
    ''' Browse mode. All inputs are disabled first, then permissions may switch off New, Edit,
    ''' Delete or Print. The employee selectors and Browse are re-enabled last, because
    ''' EnableFalseTextBox has just disabled them along with everything else.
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
    ''' Edit mode. Inputs are unlocked, but the employee selectors and Browse are locked again
    ''' afterwards, so the employee cannot change while a record is being entered. Exit is disabled
    ''' until Save or Undo runs.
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
#End Region

#Region "SAVE DATA"
    ''' <summary>
    ''' Nothing is written unless Validations passes; X then chooses between insert and update.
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
    ''' <summary>
    ''' Locks Edit and Delete once an order counts as posted, and reports the result in the title
    ''' bar. Without ChkLeave, the result of Clsmain.DocmentPost for this order decides. With
    ''' ChkLeave, an existing payroll row for the employee on the bonus month decides. Any exception
    ''' leaves the title and buttons unchanged.
    ''' </summary>
    Public Sub PostGaid()
        Try
            Dim DoNo As String
            If TxtOrderNo.Text <> "" Then
                If ChkLeave.Checked = False Then
                    DoNo = Clsmain.DocmentPost(BranchID, FinancialID, TxtOrderNo.Text, 106)
                    If DoNo <> 0 Then
                        Me.Text = Clsmain.GetMsg("BounsOrder") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & DoNo
                        BtnDelete.Enabled = False
                        BtnEdit.Enabled = False
                    Else
                        Me.Text = Clsmain.GetMsg("BounsOrder") & " | " & Clsmain.GetMsg("NotPostInvoice")
                    End If
                Else
                    ' The payroll date is the month text plus "/" plus the day string returned by
                    ' GetAnyDays for that month and calendar, giving the month picker's format
                    ' followed by a day, which is then matched against PayRoll.PayRollDate.
                    Dim strDate As String = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
                    DoNo = CountPayRoll(CmbEmpNo.Text, DTADDMonth.Text & "/" & strDate)
                    If DoNo <> 0 Then
                        Me.Text = Clsmain.GetMsg("BounsOrder") & " | " & Clsmain.GetMsg("PayRollPost")
                        BtnDelete.Enabled = False
                        BtnEdit.Enabled = False
                    Else
                        Me.Text = Clsmain.GetMsg("BounsOrder") & " | " & Clsmain.GetMsg("PayRollNoPost")
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure shows its message, focuses the field and returns
    ''' False. Val turns empty or non-numeric amounts into 0, so both are rejected.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If CmbEmpNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNo"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            Validations = False
            Exit Function
        End If
        If CmbEmpName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNa"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpName.Focus()
            Validations = False
            Exit Function
        End If
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtOrderNo.Focus()
            Validations = False
            Exit Function
        End If
        If Val(TxtAmount.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("AmountDiscount"), Clsmain.GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            Validations = False
            Exit Function
        End If
        ' A bonus type of 0 is the value BTNADDRECORD assigns, so an order cannot be saved until a
        ' type is picked. No message is shown here, only focus.
        If CmTypeLeave.SelectedValue = 0 Then
            CmTypeLeave.Focus()
            Validations = False
            Exit Function
        End If
        ' A bonus added to payroll is rejected once payroll already exists for that employee and
        ' month, using the same date construction as PostGaid.
        If ChkLeave.Checked = True Then
            Dim strDate As String

            strDate = Clsmain.GetAnyDays(DTADDMonth.Text, CalnderID)
            If CountPayRoll(CmbEmpNo.Text, DTADDMonth.Text & "/" & strDate) > 0 Then
                MessageBox.Show(Clsmain.GetMsg("DonePay"), Clsmain.GetMsg("HeaderRepN"))
                DTADDMonth.Focus()
                Validations = False
                Exit Function
            End If
        Else

        End If


    End Function
    ''' <summary>
    ''' Returns how many PayRoll rows match the employee code and the exact date string. A Nothing
    ''' argument is sent as an empty string, so the query still runs and normally returns 0.
    ''' </summary>
    Private Function CountPayRoll(ByVal empCode As String, ByVal payRollDate As String) As Integer
        Using conn As New SqlConnection(SqlConstring)
            Using comm As New SqlCommand("Select count(*) from PayRoll where EmployeeCode=@EmployeeCode and PayRollDate=@PayRollDate", conn)
                comm.Parameters.AddWithValue("@EmployeeCode", If(empCode, ""))
                comm.Parameters.AddWithValue("@PayRollDate", If(payRollDate, ""))
                conn.Open()
                Return CInt(comm.ExecuteScalar())
            End Using
        End Using
    End Function
    Sub SAVERECORD()
        Dim Sqlconn As New SqlConnection
        Sqlconn.ConnectionString = SqlConstring
        Sqlconn.Open()
        Dim Sqlcomm As SqlCommand
        Sqlcomm = New SqlCommand
        Sqlcomm.Connection = Sqlconn
        Sqlcomm.CommandType = CommandType.Text

        Try
            ' Parameter values below are assigned by index, so indexes 0 to 8 follow the order of
            ' the Add calls, not the order of the columns in the SQL text.
            Sqlcomm.CommandText = "Insert into BonusOrder (BonusOrderNo,EmployeeCode,BonusOrderDate,BonusType,BonusAmount,Note,AddBounsDate,AccFundID,ChekAdd) Values (@BonusOrderNo,@EmployeeCode,@BonusOrderDate,@BonusType,@BonusAmount,@Note,@AddBounsDate,@AccFundID,@ChekAdd)"
            Sqlcomm.Parameters.Add("@BonusOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@BonusOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@BonusType", SqlDbType.Int).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@BonusAmount", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@AddBounsDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcomm.Parameters.Add("@ChekAdd", SqlDbType.Bit).Direction = ParameterDirection.Input

            Sqlcomm.Parameters(0).Value = TxtOrderNo.Text
            Sqlcomm.Parameters(1).Value = CmbEmpNo.Text
            ' CDate parses the picker text with the current culture, and the date is stored as a
            ' "yyyy/MM/dd" string because the parameter is NVarChar.
            Sqlcomm.Parameters(2).Value = Format(CDate(DtOrder.Text), "yyyy/MM/dd")
            Sqlcomm.Parameters(3).Value = CmTypeLeave.SelectedValue
            Sqlcomm.Parameters(4).Value = Val(TxtAmount.Text)
            Sqlcomm.Parameters(5).Value = TxtNote.Text
            ' The bonus month is stored as the picker text plus "/01", so in year/month format it
            ' becomes "yyyy/MM/01".
            Sqlcomm.Parameters(6).Value = DTADDMonth.Text & "/01"
            Sqlcomm.Parameters(7).Value = 0
            Sqlcomm.Parameters(8).Value = ChkLeave.Checked
            Dim Rowsaffected As Integer
            Rowsaffected = Sqlcomm.ExecuteNonQuery
            ' On success the form returns to browse mode and reloads the grid, which clears the
            ' fields and moves to the last row. Any exception is swallowed, and the connection is
            ' still closed below.
            If Rowsaffected > 0 Then
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                LoadLeave()
                Beep()
            End If
        Catch ex As Exception

        End Try
        Sqlcomm.Dispose()
        Sqlconn.Close()
    End Sub
#End Region
#Region "UPDATE DATE"
    ''' <summary>
    ''' Sends the same nine values as SAVERECORD, matched on BonusOrderNo, so the order number
    ''' itself never changes. Zero affected rows (no such order) leaves the form in edit mode
    ''' without any message.
    ''' </summary>
    Sub UPDATERECORD()
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim SqlCom As SqlCommand
        SqlCom = New SqlCommand
        SqlCom.Connection = SqlConn
        SqlCom.CommandType = CommandType.Text
        Try
            SqlCom.CommandText = "UPDATE dbo.BonusOrder SET    EmployeeCode=@EmployeeCode, BonusOrderDate=@BonusOrderDate,BonusType=@BonusType,Note=@Note,BonusAmount=@BonusAmount,AddBounsDate=@AddBounsDate,AccFundID=@AccFundID,ChekAdd=@ChekAdd where  BonusOrderNo=@BonusOrderNo"
            SqlCom.Parameters.Add("@BonusOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@BonusOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@BonusType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@BonusAmount", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AddBounsDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ChekAdd", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCom.Parameters(0).Value = TxtOrderNo.Text
            SqlCom.Parameters(1).Value = CmbEmpNo.Text
            SqlCom.Parameters(2).Value = Format(CDate(DtOrder.Text), "yyyy/MM/dd")
            SqlCom.Parameters(3).Value = CmTypeLeave.SelectedValue
            SqlCom.Parameters(4).Value = Val(TxtAmount.Text)
            SqlCom.Parameters(5).Value = TxtNote.Text
            SqlCom.Parameters(6).Value = DTADDMonth.Text & "/01"
            SqlCom.Parameters(7).Value = 0
            SqlCom.Parameters(8).Value = ChkLeave.Checked
            Dim Rowaffected As Integer
            Rowaffected = SqlCom.ExecuteNonQuery
            If Rowaffected > 0 Then
                LoadLeave()
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception

        End Try
        SqlCom.Dispose()
        SqlConn.Close()
    End Sub
#End Region 'SAVE AND UPDATE SUB

#Region "EDIT DATA"
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit requires a loaded order number. Setting X to True makes the next Save an UPDATE.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If


        X = True
        BtnEnableFalse()
    End Sub
#End Region

#Region "UNDO DATA"
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Only clears the inputs and restores browse mode; no record is reloaded, so the fields stay
    ''' blank until a row or employee is chosen.
    ''' </summary>
    Sub BTNUNDORECORD()
        CLEARDATA()
        BTNENABLEDTRUE()

        TxtOrderNo.ReadOnly = True
    End Sub
#End Region
#Region "EXIT"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region
#Region "DELETE DATA "
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Enter becomes Tab to move between fields. Each function key runs its button's routine only
    ''' while that button is enabled, so permission, archive and posting locks apply to shortcuts
    ''' too. No return value is assigned, so the function returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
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
    ''' <summary>
    ''' Deletes the loaded order after a Yes/No confirmation. AYN holds the DialogResult as a
    ''' string, and 6 is the numeric value of DialogResult.Yes. A successful delete reloads the
    ''' grid, which clears the fields and selects the last remaining row.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtOrderNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        Dim AYN As String
        AYN = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo,
                             MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If AYN = 6 Then
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Sqlconn.Open()
            Dim Sqlcomm As SqlCommand
            Sqlcomm = New SqlCommand
            Sqlcomm.Connection = Sqlconn
            Sqlcomm.CommandType = CommandType.Text
            Try

                Sqlcomm.CommandText = "Delete from dbo.BonusOrder   where  BonusOrderNo =@BonusOrderNo"
                Sqlcomm.Parameters.AddWithValue("@BonusOrderNo", TxtOrderNo.Text)
                Dim ROWSAFFECTED As Integer = Sqlcomm.ExecuteNonQuery
                If ROWSAFFECTED > 0 Then
                    LoadLeave()
                End If

            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            Sqlcomm.Dispose()
            Sqlconn.Close()
        Else

            Exit Sub
        End If
    End Sub
#End Region 'DELETE DATA 

#Region " SHOW DATA "
    ''' <summary>
    ''' BTNENABLEDTRUE runs first to reset browse mode, then the record fills the fields.
    ''' Permissions, the archive lock and PostGaid follow in that order, and each can only disable
    ''' buttons further. Any exception leaves whatever was filled so far.
    ''' </summary>
    Function ShowConData(ByVal ConNo As String)
        Try
            BTNENABLEDTRUE()
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim Sqlcomm As New SqlCommand
            Sqlcomm.Connection = Sqlconn
            Sqlconn.Open()
            Sqlcomm.CommandText = "Select * from dbo.BonusOrder where BonusOrderNo =@ConNo"
            Sqlcomm.Parameters.AddWithValue("@ConNo", If(ConNo, ""))
            Dim drd As SqlDataReader = Sqlcomm.ExecuteReader()
            If drd.Read Then
                TxtOrderNo.Text = drd("BonusOrderNo").ToString
                DtOrder.Text = drd("BonusOrderDate").ToString
                CmTypeLeave.SelectedValue = drd("BonusType").ToString
                ' Val reads the stored text and the value is rounded to two places, so "150.456"
                ' is shown as 150.46.
                TxtAmount.Text = Math.Round(Val(drd("BonusAmount").ToString), 2)
                TxtNote.Text = drd("Note").ToString
                ' The stored "yyyy/MM/01" string is parsed back into the month picker.
                DTADDMonth.Text = drd("AddBounsDate").ToString
                ChkLeave.Checked = drd("ChekAdd").ToString
            End If
            SetThisFormPermissions()
            ArchiveFiles()
            PostGaid()
            drd.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
#End Region '   ShowConData SHOW DATA 
#Region "PRINTED"
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The options dialog is modal, and its PrintOpID picks the row set: "" cancels, "1" prints the
    ''' loaded order only when its number parses as an integer, "2" prints every order, and "3"
    ''' prints every order of the current employee. Single quotes in the employee code are doubled
    ''' inside the literal, and SqlTypefrm is appended as extra filter text.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim frmOptions As FrmOptionsPrintSearch = New FrmOptionsPrintSearch()
            frmOptions.EmpID = CmbEmpNo.Text
            frmOptions.TypeFrm = "FrmBouns"
            frmOptions.ShowDialog()
            Dim Selection As String = ""
            Dim DS1 As New Reports.DSReport
            If frmOptions.PrintOpID = "" Then
                Exit Function
            ElseIf frmOptions.PrintOpID = "1" Then
                If TxtOrderNo.Text = "" Then
                    Exit Function
                End If
                Dim orderNo As Integer
                If Not Integer.TryParse(TxtOrderNo.Text, orderNo) Then
                    Exit Function
                End If
                Selection = "Select * from ViewBouns where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and BonusOrderNo=" & orderNo.ToString() & frmOptions.SqlTypefrm & " Order By Cast(BonusOrderNo as Int)"
            ElseIf frmOptions.PrintOpID = "2" Then
                Selection = "Select * from ViewBouns where BonusOrderNo<>0 " & frmOptions.SqlTypefrm & " Order By Cast(BonusOrderNo as Int)"
            ElseIf frmOptions.PrintOpID = "3" Then
                Selection = "Select * from ViewBouns where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "'" & frmOptions.SqlTypefrm & " Order By Cast(BonusOrderNo as Int)"
            End If
            Dim strReportPath As String
            strReportPath = ""
            ' The report file depends on the language; any language other than these two leaves
            ' the path empty.
            If currentLanguage = "ar-Sa" Then
                strReportPath = (Application.StartupPath & "\RbtBounsOrder.rpt")
            ElseIf currentLanguage = "en-Us" Then
                strReportPath = (Application.StartupPath & "\RbtBounsOrderEng.rpt")
            End If
            Dim Report As New Reports.ClsReport
            Call Report.SetvaluesForReport(Selection, DS1, strReportPath, "ViewBouns")
            Dim mainReport As New Reports.FrmMainReport
            mainReport.Show()
        Catch ex As Exception

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Shared by TxtAmount and TxtOrderNo: it lets through Enter (13), the null character (0),
    ''' Backspace (8) and characters IsNumeric accepts, and swallows the rest.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmount.KeyPress, TxtOrderNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid with the current employee's orders, sorted by numeric order number. The
    ''' name column is aliased to BonusTypeNameA in either language, so the grid column keeps the
    ''' same name. The employee parameter is bound before CLEARDATA blanks the combo.
    ''' </summary>
    Private Sub LoadLeave()
        Dim Clm As String = ""
        If currentLanguage = "ar-Sa" Then
            Clm = "BonusTypeNameA"
        Else
            Clm = "BonusTypeNameE"
        End If
        Ad = New SqlDataAdapter("Select BonusOrderNo,BonusOrderDate," & Clm & " as BonusTypeNameA,BonusAmount,Note from ViewBouns where EmployeeCode =@EmployeeCode Order By Cast(BonusOrderNo as Int)", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        CLEARDATA()
        MoveRow()
    End Sub
    ''' <summary>
    ''' Selects the last row, which is the highest order number given the sort in LoadLeave; with 3
    ''' rows it selects index 2. Errors such as a missing column are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1.Item("BonusOrderNo", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
#Region "Archive Files"
    ''' <summary>
    ''' When FYear is True, every editing button is disabled, leaving Print and Exit available.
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
#End Region

    ''' <summary>
    ''' Fills the bonus type combo and both employee combos. Both employee lists use EmployeeCode as
    ''' their value and the same filter, and the name list shows the name column for the current
    ''' language, so code and name lookups correspond.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Sql As String
        Dim Ds As New DataSet


        Sql = "SELECT BonusTypeID,BonusTypeNameA,BonusTypeNameE" & _
              " FROM BonusTypes"
        Clsmain.filldataset(CmTypeLeave, Ds, Sql, "2")

        Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeCode", "EmployeeCode", "Active", CStr(0), CmbEmpNo)
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", "Active", CStr(0), CmbEmpName)
        Else
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", "Active", CStr(0), CmbEmpName)
        End If
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Enters insert mode. The new number is the highest numeric order number plus one, so a
    ''' maximum of 41 gives 42. The type is reset to 0 so Validations forces a choice, and the month
    ''' picker stays disabled until ChkLeave is ticked.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtOrderNo.Text = Clsmain.MaxAccount("Select Max(Cast(BonusOrderNo as Int)) As Max from BonusOrder") + 1
        TxtOrderNo.Focus()
        CmTypeLeave.SelectedValue = CInt(0)
        DtOrder.Text = Format(Now, "yyyy/MM/dd")
        DTADDMonth.Text = Format(Now, "yyyy/MM")
        ChkLeave.Checked = False
        DTADDMonth.Enabled = False
        PostGaid()
    End Sub

    ''' <summary>
    ''' Keeps the name in step with the chosen code, reloads the grid, and shows the order on the
    ''' selected row, which is the latest one after MoveRow.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
            LoadLeave()
            If DataGridView1 IsNot Nothing AndAlso DataGridView1.CurrentRow IsNot Nothing Then
                ShowConData(DataGridView1.CurrentRow.Cells("BonusOrderNo").Value)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reverse of the code handler: it looks up the code from the chosen name. With no orders for
    ''' that employee, CurrentRow is Nothing and the Catch ends the handler, leaving the fields as
    ''' LoadLeave cleared them.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
            LoadLeave()
            ShowConData(DataGridView1.CurrentRow.Cells("BonusOrderNo").Value)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs alongside the shared handler on TxtOrderNo. It marks every key outside "0" to "9" as
    ''' handled, so on that box only digits get through, Backspace included in the block.
    ''' </summary>
    Private Sub TxtContNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOrderNo.KeyPress
        If Microsoft.VisualBasic.Asc(e.KeyChar) >= Asc(("0")) And Microsoft.VisualBasic.Asc(e.KeyChar) <= Asc(("9")) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ShowConData(DataGridView1.CurrentRow.Cells("BonusOrderNo").Value)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The month picker is toggled only while Save is enabled, i.e. in edit mode. In browse mode,
    ''' loading a record that changes ChkLeave leaves the picker disabled.
    ''' </summary>
    Private Sub ChkLeave_CheckedChanged(sender As Object, e As EventArgs) Handles ChkLeave.CheckedChanged
        If BtnSave.Enabled = True Then
            If ChkLeave.Checked = True Then
                DTADDMonth.Enabled = True
            Else
                DTADDMonth.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the employee search modally. A result of "0" is treated as no choice; any other value
    ''' is written into CmbEmpNo.Text, and when it matches a listed code the selection change
    ''' reloads the grid and the latest order.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim frmSearch As FrmSearchData = New FrmSearchData()
        frmSearch.Frm = "9"
        frmSearch.ShowDialog()
        If frmSearch.NOR <> "0" Then
            CmbEmpNo.Text = frmSearch.NOR
        End If

    End Sub

End Class
