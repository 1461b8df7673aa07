' Maintains the MainData rows whose MFrmValue is 11: a list of existing rows, a detail panel for
' one row, and insert, update, delete, search and print actions. The X field links the actions:
' BTNADDRECORD sets it False and BTNUPDATERECORD sets it True, and BTNSAVEANDUPDATERECORD reads it
' after Validations passes to choose SAVERECORD or UPDATERECORD. The form moves between browse
' mode (BTNENABLEDTRUE) and edit mode (BtnEnableFalse). Selecting a list entry reloads the detail
' fields through ShowBranches, and keyboard shortcuts run the same methods only while the matching
' button is enabled.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Imports Reports

Public Class FrmGroupsAsset
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' False while a new record is being entered (save inserts), True otherwise (save updates);
    ''' starts True.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' The order matters: BTNENABLEDTRUE first enables every button, SetThisFormPermissions then
    ''' disables the denied ones, and ArchiveFiles disables editing last, so each step can only
    ''' narrow the one before it.
    ''' </summary>
    Private Sub FrmGroupsAsset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Option Compare Text makes these language comparisons case-insensitive, so "ar-SA" also
        ' matches.
        If currentLanguage = "ar-Sa" Then
        ElseIf (currentLanguage = "en-Us") Then
            flipflop()
        End If
        ' Index 0 searches by MDCodeID and index 1 by name (see TxtSearch_TextChanged); name
        ' search is the default.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be loaded before SetThisFormPermissions and the later permission
        ' checks in edit and delete read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the handler directly shows the record for whichever list entry FillCom left
        ' selected.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the layout for left-to-right display by reflecting each control inside a top-level
    ''' GroupBox across the box's width; for example, with box width 400, a control at Left 20 and
    ''' Width 100 moves to Left 280. Controls nested deeper, or placed directly on the form, are not
    ''' moved.
    ''' </summary>
    Sub flipflop()
        For Each ctl As Control In Controls
            If TypeOf ctl Is GroupBox Then
                For Each innerControl As Control In ctl.Controls
                    With innerControl
                        .Location = New Point(Val(ctl.Width - (innerControl.Left + innerControl.Width)), innerControl.Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' When FYear is True, all data-changing buttons are turned off whatever the permissions
    ''' granted, while Print and Exit keep their state.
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
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 385)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 386)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 387)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 388)
    End Sub
#Region "Defind Events and Methods"
    ''' <summary>
    ''' Refills LisBSearch from MainData rows with MFrmValue 11, showing the name column for the UI
    ''' language and using MDCode as the value that ShowBranches later queries; any other language
    ''' leaves the list as it was.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "11", LisBSearch)

        ElseIf (currentLanguage = "en-Us") Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "11", LisBSearch)

        End If
    End Sub
    ''' <summary>
    ''' Clears TextBoxes and ComboBoxes on the form and one level inside each container; controls
    ''' nested more deeply keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl In Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If

            For Each innerCtl As Control In ctl.Controls
                If TypeOf innerCtl Is TextBox Or TypeOf innerCtl Is ComboBox Then
                    With innerCtl
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' CLEARDATA must run before the ID fields are filled, or it would wipe them. MDCode comes from
    ''' MaxRecord2 over the whole table, while the visible number comes from MaxRecord4 limited to
    ''' MFrmValue 11.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 11)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses depth-first so TextBoxes, ComboBoxes and Panels at any depth are disabled; the
    ''' search controls are switched back on at the end of every call, so searching still works in
    ''' browse mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = False
            End If
            If TypeOf ctl Is Panel Then
                CType(ctl, Panel).Enabled = False
            End If
        Next ctl
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox for edit mode, with the same recursion and the same
    ''' search-control exception.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                CType(ctl, Panel).Enabled = True
            End If
        Next ctl
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: editing buttons enabled and the input fields locked. Callers that need
    ''' permission limits must apply SetThisFormPermissions afterwards.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo are active, and Exit and the record list are disabled so the
    ''' user cannot leave or switch records until the edit is saved or undone.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
    End Sub
    ''' <summary>
    ''' Nothing is written unless every check in Validations passes; X then decides between insert
    ''' and update.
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
    ''' Fills the other language's name from the name typed in the UI language when it is blank; for
    ''' example, in Arabic mode with an empty English name, the Arabic text is copied into
    ''' TxtUnitEng so both name columns get a value.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And (TxtUnitEng.Text.Trim = "") Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And (TxtUnitArb.Text.Trim = "") Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, focuses the field
    ''' concerned and returns False: number present, name in the UI language present, number unused
    ''' (inserts only), name not used by another record. Validations starts as True, so reaching the
    ''' end means success.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Validations = False
            Exit Function
        End If
        If (currentLanguage = "ar-Sa") Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf (currentLanguage = "en-Us") Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' Only inserts check the number, because GetCount5 must report "0" rows with this MDCodeID
        ' under MFrmValue 11; an update keeps the number that was loaded.
        If X = False Then
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "11") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If (currentLanguage = "ar-Sa") Then
            ' GetCountNot7 also receives the current MDCodeID; any result other than "0" rejects
            ' the name.
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "11", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf (currentLanguage = "en-Us") Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "11", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Inserts through the stored procedure Insert_MainDataBasic. Values are assigned by position,
    ''' so index n must stay paired with the nth Add call; MFrmValue is fixed at 11 and MAccID at 0.
    ''' </summary>
    Sub SAVERECORD()
        Dim conn As New SqlConnection
        conn.ConnectionString = SqlConstring
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Insert_MainDataBasic"
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            cmd.Parameters(5).Value = 11
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text
            Dim Rows As Integer = cmd.ExecuteNonQuery
            ' The action is logged with code 85 and action type 0 (add); UPDATERECORD uses 1 and
            ' DELETEDRECORD uses 2. The log call runs before the row count is checked.
            Clsmain.SaveAllTransfer("إضافة مجموعة أصل", 85, 0, TxtUnitNo.Text, 0)
            ' The form returns to browse mode and the list is refreshed only when the procedure
            ' reports at least one affected row; otherwise it stays in edit mode with the entered
            ' data.
            If Rows > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        ' The connection is opened before the Try, and cleanup runs after it whether or not the
        ' insert succeeded.
        cmd.Dispose()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Same parameter layout and positional pairing as SAVERECORD, sent to Update_MainDataBasic
    ''' with the MDCode and MDCodeID of the record that was loaded.
    ''' </summary>
    Sub UPDATERECORD()
        Dim conn As New SqlConnection
        conn.ConnectionString = SqlConstring
        conn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = conn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Update_MainDataBasic"
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            cmd.Parameters(5).Value = 11
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text
            Dim Rows As Integer = cmd.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل مجموعة أصل", 85, 1, TxtUnitNo.Text, 0)
            If Rows > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the selected position is saved and restored;
                ' setting SelectedIndex raises SelectedIndexChanged, which reloads the record at
                ' that position.
                Dim xD As Integer = LisBSearch.SelectedIndex
                FillCom()

                LisBSearch.SelectedIndex = xD
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        conn.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Editing needs a loaded record. Users without permission 581 must pass FrmConfimPasswordPIN,
    ''' where P = 0 cancels; only then is X set to True and edit mode entered.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim FRM1 As New FrmConfimPasswordPIN
                FRM1.ShowDialog()
                If FRM1.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards unsaved edits by returning to browse mode and rereading the selected record from
    ''' the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so it moves focus between fields. Each function key calls the same
    ''' method as its button, but only while that button is enabled, so permission, year and mode
    ''' restrictions also apply to shortcuts.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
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
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Needs a loaded number, a Yes confirmation and, without permission 581, a successful PIN
    ''' dialog. The row is removed by MDCodeID within MFrmValue 11, whereas loading uses MDCode.
    ''' </summary>
    Sub DELETEDRECORD()
        If (TxtUnitNo.Text = "") Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim xMsg As String
        xMsg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

        If (xMsg = vbYes) Then
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim FRM1 As New FrmConfimPasswordPIN
                FRM1.ShowDialog()
                If FRM1.P = 0 Then
                    Exit Sub
                End If
            End If
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            conn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            cmd.CommandType = CommandType.Text
            Try
                cmd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=11"
                cmd.Parameters.AddWithValue("@MDCodeID", Me.TxtUnitNo.Text)
                Dim Rows As Integer = cmd.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف مجموعة أصل", 85, 2, TxtUnitNo.Text, 0)
                If Rows > 0 Then
                    ' On success the fields are emptied and the list is rebuilt so the deleted
                    ' entry disappears.
                    CLEARDATA()
                    FillCom()

                End If
            Catch ex As Exception
                ' Any failure during the delete is reported to the user with the NotDeleteN
                ' message.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            cmd.Dispose()
            conn.Close()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Every selection change, including those set in code by FillCom or UPDATERECORD, reloads the
    ''' detail fields.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the MainData row with MFrmValue 11 whose MDCode equals ValueID into the detail fields.
    ''' If no row matches, the fields keep their previous content.
    ''' </summary>
    Function ShowBranches(ValueID As String)
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=11"
            cmd.Parameters.AddWithValue("@MDCode", ValueID)

            Dim dr As SqlDataReader = cmd.ExecuteReader()

            ' Populate the TextBoxes with the retrieved data
            If dr.Read() Then
                TxtUnitID.Text = dr("MDCode").ToString()
                TxtUnitNo.Text = dr("MDCodeID").ToString()
                TxtUnitArb.Text = dr("MName").ToString()
                TxtUnitEng.Text = dr("MNameeng").ToString()
                TxtUnitNotes.Text = dr("MNotes").ToString()
            End If
            dr.Close()
            conn.Close()
        Catch ex As Exception
        End Try

    End Function
#Region "Handles And Search"
    ''' <summary>
    ''' Index 0 filters the list by MDCodeID and index 1 by the name column for the UI language;
    ''' SearchTabNo8 refills LisBSearch with the matches.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If (CmbSearch.SelectedIndex = 0) Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 11, LisBSearch)
        ElseIf (CmbSearch.SelectedIndex = 1) Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 11, LisBSearch)

            ElseIf (currentLanguage = "en-Us") Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 11, LisBSearch)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Typed characters are blocked unless they are Enter (13), NUL (0), Backspace (8) or accepted
    ''' by IsNumeric; for example, "7" gets through and "a" is rejected.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        If Asc(e.KeyChar) <> 13 Then
            If Asc(e.KeyChar) <> 0 Then
                If Asc(e.KeyChar) <> 8 Then
                    If Not IsNumeric(e.KeyChar) Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged
    End Sub
#End Region

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a report query on ViewMainData that follows the current search: an empty search
    ''' prints every MFrmValue 11 row, otherwise a prefix LIKE on MDCodeID or on the name column for
    ''' the UI language. Single quotes are doubled so that, for example, O'Neil becomes O''Neil
    ''' inside the N'...' literal.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SqlStr As String = ""
            Dim ds As New DSReport
            If Me.TxtSearch.Text = "" Then
                SqlStr = "Select * from ViewMainData where MFrmValue=11"
            Else
                If (CmbSearch.SelectedIndex = 0) Then
                    SqlStr = "Select * from ViewMainData where MFrmValue=11 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf (CmbSearch.SelectedIndex = 1) Then
                    If currentLanguage = "ar-Sa" Then
                        SqlStr = "Select * from ViewMainData where MFrmValue=11 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"

                    ElseIf (currentLanguage = "en-Us") Then
                        SqlStr = "Select * from ViewMainData where MFrmValue=11 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If

                End If
            End If
            ' The report file is chosen by language from the application folder; ClsReport
            ' receives the query, dataset and file before FrmMainReport is shown.
            Dim rptdoc As String = ""
            If currentLanguage = "ar-Sa" Then
                rptdoc = Application.StartupPath & "\GroupsAssets.rpt"
            ElseIf (currentLanguage = "en-Us") Then
                rptdoc = Application.StartupPath & "\GroupsAssetsEng.rpt"
            End If
            Dim RepClass As New ClsReport
            RepClass.SetvaluesForReport(SqlStr, ds, rptdoc, "ViewMainData")
            Dim frmG As New FrmMainReport
            frmG.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard input language to match the field, Arabic here and English for
    ''' TxtUnitEng.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged
    End Sub
    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
