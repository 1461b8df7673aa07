' Maintains department records (ID, Arabic name, English name and optional manager code) in the
' Departments table through a two-mode form. Load fills the department list and the manager combo,
' reads the user's permission string, shows the selected department and enters browse mode.
' BTNENABLEDTRUE sets browse mode: inputs are locked, search is open and permissions are applied.
' BtnEnableFalse sets edit mode, the reverse. The shared flag X records whether Save means insert
' (False) or update (True); Validations runs first, and after a successful write the list is
' refilled and the action is passed to Clsmain.SaveAllTransfer. Option Compare Text makes every
' string comparison here case-insensitive, so "ar-Sa" also matches "ar-SA".
Option Compare Text
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Public Class FrmDepartment
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag read by Validations and BTNSAVEANDUPDATERECORD: False while adding a new
    ''' department, True while editing one; BTNADDRECORD and BTNUPDATERECORD set it.
    ''' </summary>
    Dim X As Boolean = True
    Dim PermData As Classes.ClsPermissions = New Classes.ClsPermissions
    ''' <summary>
    ''' PermissionString must be loaded before BTNENABLEDTRUE, because that method ends in
    ''' SetThisFormPermissions; the list handler is called directly so the first department appears
    ''' after FillCom fills the list.
    ''' </summary>
    Private Sub FrmDepartment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Arabic layout is the designed one; only English mirrors the controls.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            Call flipflop()
        End If

        CmbSearch.SelectedIndex = 0
        FillManager()
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        LisBSearch_SelectedIndexChanged(sender, e)


        BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' Mirrors each control inside a GroupBox horizontally: new left = group width − (old left +
    ''' width). Example: group width 400, control left 20 and width 100 gives new left 280. Only
    ''' direct children of GroupBoxes move; other controls on the form keep their place.
    ''' </summary>
    Public Sub flipflop()
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is GroupBox Then
                For Each x As Control In ctrl.Controls
                    With x
                        .Location = New Point(Val(ctrl.Width - (x.Left + x.Width)), x.Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' SAVERECORD and UPDATERECORD treat a SelectedValue of 0 as "no manager" and store NULL, so
    ''' setting 0 here starts the combo in that state.
    ''' </summary>
    Public Sub FillManager()
        Dim DsComp As New DataSet
        Dim Sql As String
        Sql = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus"
        Clsmain.filldataset(CmbDepartmentManager, DsComp, Sql, "13")
        CmbDepartmentManager.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Runs last in BTNENABLEDTRUE, so it can turn off New, Edit or Delete after that method has
    ''' just enabled them.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim PermData As Classes.ClsPermissions = New Classes.ClsPermissions

        Me.BtnNew.Enabled = PermData.HasPermission(PermissionString, 136)
        Me.BtnEdit.Enabled = PermData.HasPermission(PermissionString, 138)
        Me.BtnDelete.Enabled = PermData.HasPermission(PermissionString, 137)
    End Sub
    ''' <summary>
    ''' Refilled after each successful insert, update or delete so the list matches the table; the
    ''' display column follows the UI language.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Departments", "DepartmentNameA", "DepartmentID", LisBSearch)
        Else
            Clsmain.FILLCOMBOBOX4("Departments", "DepartmentNameE", "DepartmentID", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears TextBoxes and ComboBoxes on the form and one level inside its containers; controls
    ''' nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl As Object, frm As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each frm In ctrl.Controls
                If TypeOf frm Is TextBox Or TypeOf frm Is ComboBox Then
                    frm.Text = ""
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Order matters: the mode flag is set first, the fields are cleared, inputs are unlocked, then
    ''' the next ID from MaxRecord2 is proposed in the ID box.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtDepNo.Text = Clsmain.MaxRecord2("Departments", "DepartmentID")
        TxtNameArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses depth-first through every container, then re-enables the two search controls so the
    ''' user can still search while inputs are locked.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: unlocks every input and locks the search controls while a
    ''' record is being added or edited.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
        Next
        TxtSearch.Enabled = False
        CmbSearch.Enabled = False
    End Sub
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Exit, the list and the other record buttons are disabled, so edit mode can only be left
    ''' through Save or Undo.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations returns True; X then picks INSERT or UPDATE.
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
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Copies the name typed in the UI language into the other language's field when that one is
    ''' blank, so both name columns receive a value. Example: ar-Sa with only the Arabic name filled
    ''' puts the same text in the English box. It runs before the checks, so the copy stays even if
    ''' validation fails.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtNameEng.Text.Trim = "" Then
            TxtNameEng.Text = TxtNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtNameArb.Text.Trim = "" Then
            TxtNameArb.Text = TxtNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failed check with a message and focus on the field; Exit Function returns
    ''' False, the Boolean default. Checks in order: ID present, name in the UI language present,
    ''' when adding the ID count from GetCount3 equal to "0", then the name count from GetCountNot5
    ''' (also given the current ID) equal to "0".
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Dim Saved As Boolean = True
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtDepNo.Focus()
            Saved = False
            Exit Function
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                Saved = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameEng.Focus()
                Saved = False
                Exit Function
            End If
        End If

        ' Only a new record needs its ID checked against existing rows; an update keeps its ID.
        If X = False Then
            If Clsmain.GetCount3("Departments", "DepartmentID", TxtDepNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtDepNo.Focus()
                Saved = False
                Exit Function
            End If
        End If
        ' Last check: it sets Saved to False without leaving early, so the result comes from
        ' Return Saved.
        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot5("Departments", "DepartmentNameA", TxtNameArb.Text, "DepartmentID", TxtDepNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                Saved = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot5("Departments", "DepartmentNameE", TxtNameEng.Text, "DepartmentID", TxtDepNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameEng.Focus()
                Saved = False
            End If
        End If
        Return Saved
    End Function
    ''' <summary>
    ''' Values are bound by position, Item(0) to Item(3) in the order the parameters were added, and
    ''' the INSERT lists no columns, so they go into the table's column order. The ID text is sent
    ''' through an Int parameter. On success the form returns to browse mode and the list is
    ''' refreshed; otherwise it stays in edit mode.
    ''' </summary>
    Sub SAVERECORD()
        Dim mycon As New SqlConnection
        mycon.ConnectionString = ModBaiscData.SqlConstring
        mycon.Open()
        Dim cmd As New SqlCommand
        Dim result As Integer
        cmd.Connection = mycon
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "Insert into dbo.Departments values (@DepartmentID,@DepartmentNameA,@DepartmentNameE,@ManagerCode)"
            cmd.Parameters.Add("@DepartmentID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepartmentNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepartmentNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ManagerCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Item(0).Value = TxtDepNo.Text
            cmd.Parameters.Item(1).Value = TxtNameArb.Text
            cmd.Parameters.Item(2).Value = TxtNameEng.Text
            ' A manager is stored by EmployeeCode, found from the name shown in the combo, in the
            ' column for the UI language.
            If CmbDepartmentManager.SelectedValue = 0 Then
                cmd.Parameters.Item(3).Value = DBNull.Value
            Else
                If currentLanguage = "ar-Sa" Then
                    cmd.Parameters.Item(3).Value = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameA", CmbDepartmentManager.Text)
                ElseIf currentLanguage = "en-Us" Then
                    cmd.Parameters.Item(3).Value = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameE", CmbDepartmentManager.Text)
                End If

            End If
            result = cmd.ExecuteNonQuery
            ' Follow-up steps run only when the INSERT reported at least one row.
            If result > 0 Then
                Clsmain.SaveAllTransfer("إضافة قسم", 101, 0, TxtDepNo.Text, 0)
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
                Beep()
            End If
        Catch ex As Exception

        End Try
        cmd.Dispose()
        mycon.Close()
    End Sub
    ''' <summary>
    ''' Same parameter binding as SAVERECORD; the WHERE clause matches on DepartmentID, so an update
    ''' changes the names and manager but never the ID.
    ''' </summary>
    Sub UPDATERECORD()
        Dim mycon As New SqlConnection
        mycon.ConnectionString = ModBaiscData.SqlConstring
        mycon.Open()
        Dim cmd As New SqlCommand
        Dim result As Integer
        cmd.Connection = mycon
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "UPDATE dbo.Departments SET  DepartmentNameA = @DepartmentNameA,DepartmentNameE=@DepartmentNameE, ManagerCode=@ManagerCode where DepartmentID=@DepartmentID"
            cmd.Parameters.Add("@DepartmentID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepartmentNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepartmentNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ManagerCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Item(0).Value = TxtDepNo.Text
            cmd.Parameters.Item(1).Value = TxtNameArb.Text
            cmd.Parameters.Item(2).Value = TxtNameEng.Text
            If CmbDepartmentManager.SelectedValue = 0 Then
                cmd.Parameters.Item(3).Value = DBNull.Value
            Else
                If currentLanguage = "ar-Sa" Then
                    cmd.Parameters.Item(3).Value = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameA", CmbDepartmentManager.Text)
                ElseIf currentLanguage = "en-Us" Then
                    cmd.Parameters.Item(3).Value = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameE", CmbDepartmentManager.Text)
                End If

            End If
            result = cmd.ExecuteNonQuery
            If result > 0 Then
                Clsmain.SaveAllTransfer("تعديل قسم", 101, 1, TxtDepNo.Text, 0)
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception

        End Try
        cmd.Dispose()
        mycon.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Editing needs a loaded department, which ShowBranches provides.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            X = True
            TxtNameArb.Focus()
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Returns to browse mode and reloads the department selected in the list, discarding unsaved
    ''' edits; after a cancelled add this brings back the previously shown record.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtDepNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields. Each function key runs the same routine as
    ''' its button only while that button is enabled, so mode and permissions apply to shortcuts
    ''' too. No value is returned, so the function yields False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else : End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else : End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else : End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else : End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else : End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else : End If
        End If
    End Function
    ''' <summary>
    ''' Asks for confirmation, deletes by the ID in TxtDepNo, and on success passes code 2 to
    ''' SaveAllTransfer and refreshes the list; any database error shows the NotDeleteN message.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim message As String
            Dim Response As String
            message = Clsmain.GetMsg("DeleteN")
            Response = MessageBox.Show(message, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Response = vbYes Then
                Dim mycon As New SqlConnection
                mycon.ConnectionString = ModBaiscData.SqlConstring
                mycon.Open()
                Dim cmd As New SqlCommand
                Dim result As Integer
                cmd.Connection = mycon
                cmd.CommandType = CommandType.Text
                Try
                    cmd.CommandText = "Delete from dbo.Departments   where  DepartmentID =@DepartmentID"
                    cmd.Parameters.AddWithValue("@DepartmentID", TxtDepNo.Text)
                    result = cmd.ExecuteNonQuery
                    If result > 0 Then
                        Clsmain.SaveAllTransfer("حذف قسم", 101, 2, TxtDepNo.Text, 0)
                        FillCom()
                    End If

                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                mycon.Close()
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any exception from loading the record ends the handler without a message.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)

        Catch GetEx As Exception
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Reads the department with the given ID and fills the fields. The manager combo is reset to
    ''' 0, then its text is set to the employee name found from ManagerCode in the UI language. If
    ''' no row matches, the fields keep their earlier values. Returns Nothing on error and no value
    ''' otherwise.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim mycon As New SqlConnection
            mycon.ConnectionString = ModBaiscData.SqlConstring
            Dim cmdBrac As New SqlCommand
            cmdBrac.Connection = mycon
            mycon.Open()
            cmdBrac.CommandText = "select * from Departments where DepartmentID =@DepartmentID"
            cmdBrac.Parameters.AddWithValue("@DepartmentID", ValueID)
            Dim dr4 As SqlDataReader
            dr4 = cmdBrac.ExecuteReader
            If dr4.Read Then
                TxtDepNo.Text = dr4.Item("DepartmentID").ToString
                TxtNameArb.Text = dr4.Item("DepartmentNameA").ToString
                TxtNameEng.Text = dr4.Item("DepartmentNameE").ToString
                CmbDepartmentManager.SelectedValue = 0
                If currentLanguage = "ar-Sa" Then
                    CmbDepartmentManager.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameA", "EmployeeCode", dr4.Item("ManagerCode").ToString)
                ElseIf currentLanguage = "en-Us" Then
                    CmbDepartmentManager.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameE", "EmployeeCode", dr4.Item("ManagerCode").ToString)
                End If

            End If
            dr4.Close()
            mycon.Close()
        Catch GetEx As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' CmbSearch index 0 searches by DepartmentID; any other index searches the name column for the
    ''' UI language. Each keystroke refills LisBSearch through SearchTabNo6.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Departments", "DepartmentNameA", "DepartmentID", "DepartmentID", TxtSearch.Text, LisBSearch)
            Else
                Clsmain.SearchTabNo6("Departments", "DepartmentNameE", "DepartmentID", "DepartmentID", TxtSearch.Text, LisBSearch)
            End If
        Else
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Departments", "DepartmentNameA", "DepartmentID", "DepartmentNameA", TxtSearch.Text, LisBSearch)

            Else
                Clsmain.SearchTabNo6("Departments", "DepartmentNameE", "DepartmentID", "DepartmentNameE", TxtSearch.Text, LisBSearch)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles TxtDepNo key presses. It lets through Enter (13), NUL (0), Backspace and digits and
    ''' blocks everything else: typing "5" is accepted, "a" is discarded.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDepNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Switches the input language to Arabic as soon as the Arabic name box gets focus.
    ''' </summary>
    Private Sub TxtNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameArb.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("AR")
        Catch GetEx As Exception
            Return
        End Try
    End Sub
    ''' <summary>
    ''' Switches the input language to English on KeyUp, so the change happens after the first key
    ''' in the box rather than on focus.
    ''' </summary>
    Private Sub TxtNameEng_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameEng.KeyUp
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch GetEx As Exception
            Return
        End Try
    End Sub


End Class
