' A Windows Forms screen for keeping events in the EventsCalander table. On load it fills the
' customer, cost-center, employee and customer-branch combos, applies button permissions, lists
' the events for the date in DateEvent, and shows the selected one. The flag X carries the mode
' from the New or Edit button to the save step: False means SAVERECORD inserts and True means
' UPDATERECORD updates. The form moves between browse mode (BTNENABLEDTRUE: inputs locked, search
' list usable) and edit mode (BtnEnableFalse: inputs open, search list locked). Every insert,
' update and delete also calls Clsmain.SaveAllTransfer with code 218.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmCalendarEvcent

    ''' <summary>
    ''' Shared helper used for combo filling, messages, the next ID and the transfer log.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag. BTNADDRECORD sets it to False so BTNSAVEANDUPDATERECORD inserts, and
    ''' BTNUPDATERECORD sets it to True so it updates.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' A caller may set this before showing the form. When it is not empty it replaces DateEvent's
    ''' text before FillCom runs, so the event list is built for that date.
    ''' </summary>
    Public DtNow As String = ""
    ''' <summary>
    ''' One DataSet is passed to every filldataset call, for the customer, cost-center, employee and
    ''' customer-branch combos.
    ''' </summary>
    Dim Ds As New DataSet

    Private Sub FrmCalendarEvcent_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The Arabic culture keeps the designed layout. Only "en-Us" mirrors the controls inside
        ' group boxes.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        If DtNow <> "" Then
            DateEvent.Text = DtNow
        End If
        FillCom()
        fillComBox()
        FillBranchCustomer()

        ' PermissionString must be loaded before SetThisFormPermissions, and before the edit and
        ' delete paths, which test it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Order matters here. BTNENABLEDTRUE enables New, Edit and Delete. The permission check
        ' then narrows them, and ArchiveFiles turns them off when FYear is True. Running these in
        ' another order would re-enable buttons the later steps disable.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Shows whichever event FillCom left selected in the search list, if any.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

    Sub fillComBox()
        'fill Combobox Customers
        Dim sqlStr As String
        sqlStr = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where FrmValueCust=0 and BranchID=" & BranchID & ""
        ' Customers are limited to rows with FrmValueCust=0 in the current branch. Setting
        ' SelectedValue to 0 then selects the item whose value is 0, if the loaded list has one.
        Clsmain.filldataset(CmbCustomerName, Ds, sqlStr, "4")
        CmbCustomerName.SelectedValue = 0
        'fill Combobox Cost Center 
        sqlStr = "SELECT MDCode,MName,MName FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, sqlStr, "2")
        CmbCostCenter.SelectedValue = 0
        'fill Combobox Data Human REsorces
        sqlStr = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM EmployeesDetails"
        Clsmain.filldataset(CmbEmpName, Ds, sqlStr, "2")
        CmbEmpName.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Mirrors the layout horizontally. It only touches direct children of GroupBoxes that sit
    ''' directly on the form. Each child's new Left is the group width minus its old right edge; for
    ''' example, width 400 with Left 10 and Width 100 gives a new Left of 290. Top is left as it is.
    ''' </summary>
    Sub flipflop()
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is GroupBox Then
                For Each obj As Control In ctrl.Controls
                    With obj
                        .Location = New System.Drawing.Point(Val(ctrl.Width - (.Left + .Width)), .Top)
                    End With
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' When FYear is True, every record-changing button is disabled, overriding both the
    ''' browse-mode defaults and the permissions.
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
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 656)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 657)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 658)
    End Sub
    ''' <summary>
    ''' Fills the search list from EventsCalander. It passes EventTitel as the display column, ID as
    ''' the key, and the EventDate column with the current DateEvent text. It must run again
    ''' whenever DateEvent or the table changes.
    ''' </summary>
    Sub FillCom()
        'Combo Name 
        Clsmain.FILLCOMBOBOX6("EventsCalander", "EventTitel", "ID", "EventDate", DateEvent.Text, LisBSearch)
    End Sub

    ''' <summary>
    ''' Clears only the title and details. ID, combos, date and time keep their values.
    ''' </summary>
    Private Sub CLEARDATA()
        TxtTritel.Text = ""
        TxtDetialsEvent.Text = ""
    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Starts a new record. X=False sends the later save to SAVERECORD. TxtID takes the value
    ''' Clsmain.MaxRecord2 returns for EventsCalander.ID, and SAVERECORD inserts that value as the
    ''' row's ID.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtID.Text = Clsmain.MaxRecord2("EventsCalander", "ID")
        ' The time defaults to the current clock in 24-hour form, for example 14:05.
        TimeEvent.Text = Format(Now, "HH:mm")
        CmbType.SelectedIndex = 0
        CmbCustomerName.SelectedIndex = 0
        CmbEmpName.Focus()
    End Sub


    ''' <summary>
    ''' Walks the control tree depth-first and recurses into each child before testing its type. It
    ''' disables every TextBox, ComboBox and Panel found at any depth, and a disabled Panel also
    ''' blocks the controls inside it.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim tb As TextBox = DirectCast(ctrl, TextBox)
                tb.Enabled = False
            End If

            If TypeOf ctrl Is ComboBox Then
                Dim tb As ComboBox = DirectCast(ctrl, ComboBox)
                tb.Enabled = False
            End If
            If TypeOf ctrl Is Panel Then
                Dim tb As Panel = DirectCast(ctrl, Panel)
                tb.Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox that re-enables the same three control types at every depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim tb As TextBox = DirectCast(ctrl, TextBox)
                tb.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                Dim tb As ComboBox = DirectCast(ctrl, ComboBox)
                tb.Enabled = True
            End If
            If TypeOf ctrl Is Panel Then
                Dim tb As Panel = DirectCast(ctrl, Panel)
                tb.Enabled = True
            End If
        Next
    End Sub


    ''' <summary>
    ''' Browse mode: Save and Undo are off, and the other buttons are on.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        EnableFalseTextBox(Me)
        ' Set after the recursive pass so the search list stays usable in browse mode, whatever
        ' that pass did to it.
        LisBSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Edit mode: only Save and Undo are active. The search list is locked so the record being
    ''' edited cannot be swapped underneath.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        EnableTrueTextBox(Me)
        LisBSearch.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs only when Validations passes, then picks insert or update from X.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If X = False Then
                SAVERECORD()
            ElseIf X Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
#Region "Save Method"
    ''' <summary>
    ''' The first failing check focuses its control and returns False. If none fail, the starting
    ''' True is returned. Blank or whitespace-only title or details fail without a message, while a
    ''' customer value of "0" also shows a message.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If TxtTritel.Text.Trim = "" Then
            TxtTritel.Focus()
            Return False
        End If
        If TxtDetialsEvent.Text.Trim = "" Then
            TxtDetialsEvent.Focus()
            Return False
        End If
        If CmbCustomerName.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbCustomerName.Focus()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Inserts the event from the form's controls. The connection opens outside the Try, so a
    ''' failed Open reaches the caller. Errors raised inside the Try leave the form in edit mode.
    ''' </summary>
    Public Sub SAVERECORD()

        Dim SqlConi As New SqlClient.SqlConnection
        SqlConi.ConnectionString = SqlConstring
        SqlConi.Open()
        Dim SqlCmdi As New SqlClient.SqlCommand
        SqlCmdi.Connection = SqlConi
        SqlCmdi.CommandType = CommandType.Text
        Try
            SqlCmdi.CommandText = "INSERT INTO [EventsCalander] ([ID],[EventTitel],[EventDate],[EventTime],[EventNotes],[EventType],[EmployeeCode],[CostCenterID],[BranchID],[ProviderCustomerID],[ProviderCustomerBranchID]) VALUES(@ID,@EventTitel,@EventDate,@EventTime,@EventNotes,@EventType,@EmployeeCode,@CostCenterID,@BranchID,@ProviderCustomerID,@ProviderCustomerBranchID)"
            ' Values are later assigned by position, so these Add calls must keep the same order
            ' as the assignments below (0 = ID through 10 = customer branch).
            SqlCmdi.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventTitel", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            ' Date and time are stored as the controls' display text. ShowEvents writes those
            ' strings straight back into the same controls.
            SqlCmdi.Parameters.Add("@EventDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@ProviderCustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input

            SqlCmdi.Parameters(0).Value = TxtID.Text
            SqlCmdi.Parameters(1).Value = TxtTritel.Text
            SqlCmdi.Parameters(2).Value = DateEvent.Text
            SqlCmdi.Parameters(3).Value = TimeEvent.Text
            SqlCmdi.Parameters(4).Value = TxtDetialsEvent.Text
            ' EventType stores CmbType's position, not its text, and ShowEvents restores it by
            ' position. Reordering CmbType's items would change the meaning of stored rows.
            SqlCmdi.Parameters(5).Value = CmbType.SelectedIndex
            SqlCmdi.Parameters(6).Value = CmbEmpName.SelectedValue
            SqlCmdi.Parameters(7).Value = CmbCostCenter.SelectedValue
            SqlCmdi.Parameters(8).Value = BranchID
            SqlCmdi.Parameters(9).Value = CmbCustomerName.SelectedValue
            SqlCmdi.Parameters(10).Value = CmbBranchCustomerName.SelectedValue

            Dim count5 As Integer = SqlCmdi.ExecuteNonQuery
            ' The log entry is written after the insert whether or not a row was affected. Action
            ' flag 0 is used here, 1 in update and 2 in delete.
            Clsmain.SaveAllTransfer("إضافه حدث", 218, 0, TxtID.Text, BranchID)
            If count5 > 0 Then

                ' On success the form returns to browse mode and the search list is rebuilt, so
                ' the new title appears if its date matches DateEvent.
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception

        End Try
        SqlCmdi.Dispose()
        SqlConi.Close()
    End Sub
#End Region
#Region "Update Method"
    ''' <summary>
    ''' Updates the row whose ID is in TxtID, using the same eleven parameters and positional
    ''' assignment as SAVERECORD, with BranchID also overwritten.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim SqlConi As New SqlClient.SqlConnection
        SqlConi.ConnectionString = SqlConstring
        SqlConi.Open()
        Dim SqlCmdi As New SqlClient.SqlCommand
        SqlCmdi.Connection = SqlConi
        SqlCmdi.CommandType = CommandType.Text
        Try
            SqlCmdi.CommandText = "Update  [EventsCalander] set  [EventTitel]=@EventTitel,[EventDate]=@EventDate,[EventTime]=@EventTime,[EventNotes]=@EventNotes,[EventType]=@EventType,[EmployeeCode]=@EmployeeCode,[CostCenterID]=@CostCenterID,[BranchID]=@BranchID,[ProviderCustomerID]=@ProviderCustomerID,[ProviderCustomerBranchID]=@ProviderCustomerBranchID Where [ID]=@ID"

            SqlCmdi.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventTitel", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EventType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmdi.Parameters.Add("@ProviderCustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input

            SqlCmdi.Parameters(0).Value = TxtID.Text
            SqlCmdi.Parameters(1).Value = TxtTritel.Text
            SqlCmdi.Parameters(2).Value = DateEvent.Text
            SqlCmdi.Parameters(3).Value = TimeEvent.Text
            SqlCmdi.Parameters(4).Value = TxtDetialsEvent.Text
            SqlCmdi.Parameters(5).Value = CmbType.SelectedIndex
            SqlCmdi.Parameters(6).Value = CmbEmpName.SelectedValue
            SqlCmdi.Parameters(7).Value = CmbCostCenter.SelectedValue
            SqlCmdi.Parameters(8).Value = BranchID
            SqlCmdi.Parameters(9).Value = CmbCustomerName.SelectedValue
            SqlCmdi.Parameters(10).Value = CmbBranchCustomerName.SelectedValue


            Dim count5 As Integer = SqlCmdi.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل حدث", 218, 1, TxtID.Text, BranchID)
            If count5 > 0 Then
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the previous position is saved and restored.
                ' Restoring it raises SelectedIndexChanged, which reloads the edited record.
                Dim SearchID As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = SearchID
            End If
        Catch ex As Exception
        End Try
        SqlCmdi.Dispose()
        SqlConi.Close()
    End Sub
#End Region
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Editing needs a loaded record (TxtID not empty) and an employee shown in CmbEmpName. Without
    ''' permission 581, the PIN dialog must return a nonzero P. Only then does X become True and the
    ''' inputs unlock.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtID.Text = "" Then Exit Sub
        If CmbEmpName.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = True Then
        Else
            Dim Frm As New FrmConfimPasswordPIN
            Frm.ShowDialog()
            If Frm.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Cancels editing by returning to browse mode and reloading the list's selected record from
    ''' the database, which discards unsaved changes.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        ShowEvents(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()

    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move focus. The result is never set to True, so every key also
    ''' continues through normal processing. Each function key, and Escape, acts only when its
    ''' button is enabled, so hotkeys follow the same state as the buttons: F2 New, F3 Edit, F5
    ''' Save, F6 Undo, F8 Delete, Escape Exit.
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
        If (keyData = Keys.F2) Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Close()
            Else
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Deletes the record in TxtID after a Yes confirmation and the same 581 permission or PIN gate
    ''' used for edits. A database error shows the "NotDeleteN" message.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' The DialogResult is stored in a String and compared with vbYes through implicit
        ' conversion.
        Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If result = vbYes Then
            If ClsPer.HasPermission(PermissionString, 581) = True Then
            Else
                Dim Frm As New FrmConfimPasswordPIN
                Frm.ShowDialog()
                If Frm.P = 0 Then Exit Sub
            End If
            Dim SqlConi As New SqlClient.SqlConnection
            SqlConi.ConnectionString = SqlConstring
            SqlConi.Open()
            Dim SqlCmdi As New SqlClient.SqlCommand
            SqlCmdi.Connection = SqlConi
            SqlCmdi.CommandType = CommandType.Text
            Try

                SqlCmdi.CommandText = "Delete from dbo.EventsCalander   where  ID =@ID"
                SqlCmdi.Parameters.AddWithValue("@ID", TxtID.Text)
                Dim count2 As Integer = SqlCmdi.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف حدث", 218, 2, TxtID.Text, BranchID)

                If count2 > 0 Then
                    ' After a delete, only title and details are cleared and the list is rebuilt
                    ' for the current date.
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            SqlCmdi.Dispose()
            SqlConi.Close()
        End If

    End Sub
    ''' <summary>
    ''' Any failure while loading the selected event is ignored, so changing the selection never
    ''' raises an error to the user.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowEvents(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lets only Backspace through and suppresses every other character.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Loads one EventsCalander row by ID into the controls. If no row matches, the controls keep
    ''' their previous values.
    ''' </summary>
    Function ShowEvents(ByVal ValueID As String)
        Try
            Dim SqlC As New SqlClient.SqlConnection
            SqlC.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = SqlC
            SqlC.Open()
            cmd.CommandText = "Select * from EventsCalander where ID =@ID"
            cmd.Parameters.AddWithValue("@ID", ValueID)
            Dim DR As SqlDataReader
            DR = cmd.ExecuteReader

            If DR.Read Then
                TxtID.Text = DR.Item("ID").ToString
                CmbEmpName.SelectedValue = DR.Item("EmployeeCode").ToString
                CmbCostCenter.SelectedValue = DR.Item("CostCenterID").ToString
                DateEvent.Text = DR.Item("EventDate").ToString
                TimeEvent.Text = DR.Item("EventTime").ToString
                TxtTritel.Text = DR.Item("EventTitel").ToString
                TxtDetialsEvent.Text = DR.Item("EventNotes").ToString
                ' The stored type position is assigned as text and converted implicitly to an
                ' index.
                CmbType.SelectedIndex = DR.Item("EventType").ToString
                CmbCustomerName.SelectedValue = DR.Item("ProviderCustomerID").ToString
                ' The branch combo depends on the customer, so it is refilled after the customer
                ' is set and before the branch is selected. Otherwise the branch value would be
                ' looked up in the previous customer's list.
                FillBranchCustomer()
                CmbBranchCustomerName.SelectedValue = DR.Item("ProviderCustomerBranchID").ToString
            End If
            DR.Close()
            SqlC.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Allows Enter, Backspace, the null character and digits, and blocks every other character.
    ''' </summary>
    Private Sub TxtBranchNo_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then Exit Sub
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 0 Then
            Exit Sub
        ElseIf Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user pick. It fills an empty title with the
    ''' customer's name and reloads that customer's branches.
    ''' </summary>
    Private Sub CmbCustomerName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCustomerName.SelectionChangeCommitted
        If TxtTritel.Text = "" Then TxtTritel.Text = CmbCustomerName.Text
        FillBranchCustomer()
    End Sub

    ''' <summary>
    ''' Lists the branches of the selected customer within the current branch. It is called on load,
    ''' after a customer is picked or chosen through search, and in ShowEvents, so it must run after
    ''' the customer's SelectedValue is set.
    ''' </summary>
    Public Sub FillBranchCustomer()
        Try
            'fill Combobox Branch  Provider 
            Dim sqlStr As String
            sqlStr = "SELECT ID,PCName,PCName FROM CustomersBranch where BranchID=" & BranchID & " and CustomerID=" & CmbCustomerName.SelectedValue & ""
            Clsmain.filldataset(CmbBranchCustomerName, Ds, sqlStr, "1")
            CmbBranchCustomerName.SelectedValue = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbEmpName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search form in mode "9". A result other than "0" is written to the
    ''' combo's Text rather than its SelectedValue. On Error Resume Next continues past any runtime
    ''' error.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "9"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbEmpName.Text = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the search form in mode "1". A result other than "0" becomes the cost center's
    ''' SelectedValue, and focus returns to the combo.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the search form in mode "20". Setting SelectedValue from code does not raise
    ''' SelectionChangeCommitted, so the branches are refilled here directly.
    ''' </summary>
    Private Sub CmbCustomerName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "20"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = Frm.NOR
                    FillBranchCustomer()
                End If
        End Select
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub

End Class
