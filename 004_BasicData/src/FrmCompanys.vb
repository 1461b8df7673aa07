' Maintains the MainData rows whose MFrmValue is 6. It lists them in LisBSearch, shows the
' selected row in the text boxes, and inserts, updates or deletes it through parameterized SQL.
' The field X carries the mode from the New or Edit click to the later Save, where
' BTNSAVEANDUPDATERECORD runs Validations and then picks SAVERECORD or UPDATERECORD.
' BTNENABLEDTRUE and BtnEnableFalse switch the form between browse state (inputs locked, list
' usable) and edit state (inputs open, only Save and Undo active). ProcessCmdKey maps function
' keys onto the same routines, and each key acts only while its button is enabled.
Option Compare Text
Imports System.Windows.Forms
Imports Classes
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports Reports
Public Class FrmCompanys
    ''' <summary>
    ''' Shared helper used for every lookup, list fill, message text, audit entry and keyboard
    ''' switch in this form.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode: False makes the next save insert a new row, True makes it update the row shown.
    ''' BTNADDRECORD sets it to False and BTNUPDATERECORD sets it to True before edit state opens.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Private Sub FrmCompanys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designer layout is used as is for Arabic; only English mirrors the controls, and any
        ' other language value leaves the layout unchanged.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 searches by name in the current language; index 0 searches by MDCodeID, as
        ' TxtSearch_TextChanged and BTNPRINTED both read it.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString is looked up for UserLoginID and BranchID here, before
        ' SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The order matters. BTNENABLEDTRUE enables every button unconditionally, then the
        ' permission checks and the FYear check switch buttons off again, so each must run after
        ' it.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calls the handler directly so the record for the list's current selection is shown as
        ' soon as the form opens.
        LisBSearch_SelectedIndexChanged(sender, e)

    End Sub
    ''' <summary>
    ''' Mirrors each control inside a top-level GroupBox horizontally. For example, in a group 400
    ''' wide, a control with Left 20 and Width 100 moves to Left 400 - 120 = 280. Controls placed
    ''' directly on the form, or nested deeper than one group, keep their position.
    ''' </summary>
    Sub flipflop()
        Dim C As Control
        For Each C In Me.Controls

            If TypeOf C Is GroupBox Then
                For Each CC As Control In C.Controls
                    With CC
                        .Location = New Point(Val(C.Width - (CC.Left + CC.Width)), CC.Top)
                    End With
                Next
            End If
        Next

    End Sub
    Sub ArchiveFiles()
        ' When the global FYear flag is set, every button that changes data is disabled, leaving
        ' only browse, print and exit.
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        ' Each button stays enabled only if PermissionString grants its code. Undo, Save and Exit
        ' are not gated here.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 583)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 584)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 585)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 586)
    End Sub

    ''' <summary>
    ''' Refills LisBSearch from the MainData rows with MFrmValue 6, showing the name column that
    ''' matches the current language. ShowBranches later treats the list's SelectedValue as an
    ''' MDCode.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "6", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "6", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Blanks TextBoxes and ComboBoxes on the form and one level inside its containers; controls
    ''' nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl2 As Control
        For Each ctrl As Control In Me.Controls
            ctrl2 = CType(ctrl, Control)
            If TypeOf ctrl2 Is TextBox Or TypeOf ctrl2 Is ComboBox Then
                ctrl2.Text = ""
            End If
            Dim sub_ctrl As Control
            For Each sub_ctrl In ctrl2.Controls
                If TypeOf sub_ctrl Is TextBox Or TypeOf sub_ctrl Is ComboBox Then
                    sub_ctrl.Text = ""
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' X is set to False first, so the later save inserts. The new MDCode and the new MDCodeID
    ''' (counted among MFrmValue 6 rows) are proposed by Clsmain before the user types the name.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", CStr(6))
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first and disables every TextBox, ComboBox and Panel at
    ''' any depth. The two closing lines run at every recursion level, which keeps the search box
    ''' and search selector usable in browse state.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf (ctrl) Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
            If TypeOf (ctrl) Is Panel Then CType(ctrl, Panel).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: enables every TextBox, ComboBox and Panel at any depth for
    ''' edit state.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf (ctrl) Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
            If TypeOf (ctrl) Is Panel Then CType(ctrl, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state: data buttons and the list are on, Save and Undo are off, and all inputs are
    ''' locked except the search controls.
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
        ' Browse is only useful while editing, because it writes the parent number into TxtMainNo.
        BtnBrowse.Enabled = False
        EnableFalseTextBox(Me)
    End Sub
    ''' <summary>
    ''' Edit state: only Save and Undo act, and Exit and the list are locked, so the user must
    ''' finish or cancel before moving to another record.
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
        BtnBrowse.Enabled = True
        EnableTrueTextBox(Me)
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' If validation fails, the form stays in edit state with focus on the offending field.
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
    ''' Copies the name typed for the UI language into the other language's box when that box is
    ''' blank. For example, with an Arabic UI and an empty English name, the English name becomes
    ''' the Arabic text, so both name columns get a value.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Runs its checks in order and stops at the first failure with a message and focus: number
    ''' present, name for the UI language present, number unused (inserts only), name unused, and
    ''' the row not its own parent. It returns True only if all checks pass.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        ' Starts as True so that falling through every check returns True.
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Return False
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtUnitArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtUnitEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Return False
                End If
            End If
            If X = False Then
                ' Only inserts check the number: any count other than the string "0" means another
                ' MFrmValue 6 row already uses this MDCodeID.
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "6") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Return False
                End If
            End If

            If currentLanguage = "ar-Sa" Then
                ' GetCountNot7 also receives the current MDCodeID; any result other than "0"
                ' rejects the name.
                If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "6", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "6", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Return False
                End If
            End If
            ' TxtMainNo holds the MDCode of the parent row stored as PerNo, so a value equal to
            ' the row's own MDCode is refused. For example, TxtUnitID 15 with TxtMainNo 15 is
            ' rejected.
            If TxtUnitID.Text = TxtMainNo.Text Then
                MessageBox.Show(Clsmain.GetMsg("NotCompanyItem"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return False
            Else

            End If
        End If
    End Function
    ''' <summary>
    ''' The connection opens outside the Try, so an open failure reaches the caller. Any error
    ''' inside the Try is dropped without a message, and the form stays in edit state.
    ''' </summary>
    Sub SAVERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = cn
        CMD.CommandType = CommandType.Text
        Try
            CMD.CommandText = "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PerNo],[MNameEng]) VALUES  (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@PerNo,@MNameEng)"
            ' Parameters are later filled by index, so the order of these Add calls must match the
            ' Value assignments below.
            CMD.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            ' Text values are converted to Int at execution; non-numeric text raises an error that
            ' the empty Catch absorbs.
            CMD.Parameters(0).Value = TxtUnitID.Text
            CMD.Parameters(1).Value = TxtUnitNo.Text
            CMD.Parameters(2).Value = BranchID
            CMD.Parameters(3).Value = TxtUnitArb.Text
            CMD.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is fixed at 6 and MAccID at 0 for every row written here.
            CMD.Parameters(5).Value = 6
            CMD.Parameters(6).Value = 0
            ' Val turns a blank parent box into 0.
            CMD.Parameters(7).Value = Val(TxtMainNo.Text)
            CMD.Parameters(8).Value = TxtUnitEng.Text
            Dim Affectedrows As Integer = CMD.ExecuteNonQuery()
            ' The audit entry is written whenever the statement runs, even if no row was affected.
            ' Its third argument is 0 here, 1 for update and 2 for delete.
            Clsmain.SaveAllTransfer("إضافة شركه صنع", 4, 0, TxtUnitNo.Text, 0)

            ' Browse state and a list refresh follow only if a row was actually inserted.
            If Affectedrows > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception

        End Try
        CMD.Dispose()
        cn.Close()
    End Sub
    Sub UPDATERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = cn
        CMD.CommandType = CommandType.Text
        Try
            ' The WHERE clause uses the same @MDCode parameter that SET assigns, so TxtUnitID is
            ' the key and MDCode itself never changes.
            CMD.CommandText = "UPDATE [dbo].[MainData] SET [MDCode] = @MDCode,[MDCodeID] = @MDCodeID,[MBranchID] = @MBranchID,[MName] = @MName,[MNotes] = @MNotes,[MFrmValue] = @MFrmValue,[MAccID] = @MAccID,[PerNo]=@PerNo,[MNameEng] = @MNameEng WHERE MDCode= @MDCode"
            CMD.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters(0).Value = TxtUnitID.Text
            CMD.Parameters(1).Value = TxtUnitNo.Text
            CMD.Parameters(2).Value = BranchID
            CMD.Parameters(3).Value = TxtUnitArb.Text
            CMD.Parameters(4).Value = TxtUnitNotes.Text
            CMD.Parameters(5).Value = 6
            CMD.Parameters(6).Value = 0
            CMD.Parameters(7).Value = Val(TxtMainNo.Text)
            CMD.Parameters(8).Value = TxtUnitEng.Text
            Dim Affectedrows As Integer = CMD.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل شركة صنع", 4, 1, TxtUnitNo.Text, 0)
            If Affectedrows > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' Keeps the list on the same index after the refill, so the edited entry stays
                ' selected.
                Dim A As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = A
            End If
        Catch ex As Exception

        End Try
        CMD.Dispose()
        cn.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Sub BTNUPDATERECORD()
        ' Editing needs a loaded record. Without permission 581, the PIN dialog must return a
        ' non-zero P, or the edit is abandoned before X or the button state changes.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim thisForm As New FrmConfimPasswordPIN

                thisForm.ShowDialog()
                If thisForm.P = 0 Then Exit Sub
            End If
            X = True
            BtnEnableFalse()

        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Cancels edits by returning to browse state and reloading the selected row from the database
    ''' over the typed values.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab, so it moves focus between fields. Function keys call the same
    ''' routines as the buttons, but only while the matching button is enabled. Returning Nothing
    ''' yields False, so every key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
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

        Return Nothing
    End Function
    ''' <summary>
    ''' Asks for confirmation first, then for the PIN when permission 581 is missing. It deletes by
    ''' MDCodeID among MFrmValue 6 rows, not by MDCode. A database error shows NotDeleteN and skips
    ''' the audit entry.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            Dim msgresult As String
            msgresult = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If msgresult = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim thisForm As New FrmConfimPasswordPIN

                    thisForm.ShowDialog()
                    If thisForm.P = 0 Then Exit Sub
                End If
                Dim cn As New SqlConnection
                cn.ConnectionString = SqlConstring
                cn.Open()
                Dim CMD As New SqlCommand
                CMD.Connection = cn
                CMD.CommandType = CommandType.Text
                Try
                    CMD.CommandText = "Delete from dbo.MainData   where  MDCodeID = @MDCodeID And MFrmValue=6"
                    CMD.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                    Dim Affectedrows As Integer = CMD.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف شركة صنع", 4, 2, TxtUnitNo.Text, 0)
                    If Affectedrows > 0 Then
                        ' Only the list is refreshed; the deleted row's values stay in the text
                        ' boxes until another row is selected.
                        FillCom()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                CMD.Dispose()
                cn.Close()
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Fires on every change to TxtMainNo, whether typed, loaded by ShowBranches or set by Browse.
    ''' It shows the name of the MainData row whose MDCode equals it, and lookup errors are ignored.
    ''' </summary>
    Private Sub TxtMainNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainNo.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Errors are swallowed so that selection changes during a list refill cannot interrupt the
    ''' form.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the MFrmValue 6 row whose MDCode equals ValueID into the boxes. If no row matches, the
    ''' boxes keep their previous values. Callers ignore the return value, and any error is
    ''' swallowed.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim CMD As New SqlCommand
            CMD.Connection = cn
            cn.Open()
            CMD.CommandText = "select * from MainData where MDCode = @MDCode And MFrmValue=6"
            CMD.Parameters.AddWithValue("@MDCode", ValueID)
            Dim Reader As SqlDataReader
            Reader = CMD.ExecuteReader
            If Reader.Read Then
                TxtUnitID.Text = Reader("MDCode").ToString
                TxtUnitNo.Text = Reader("MDCodeID").ToString
                TxtUnitArb.Text = Reader("MName").ToString
                TxtUnitEng.Text = Reader("MNameEng").ToString
                TxtUnitNotes.Text = Reader("MNotes").ToString
                ' Val makes a blank or null PerNo show as 0.
                TxtMainNo.Text = Val(Reader("PerNo").ToString)
            End If
            Reader.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        ' Each keystroke re-runs the search: index 0 matches MDCodeID, index 1 matches the name
        ' column for the current language. Results replace the contents of LisBSearch.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 6, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 6, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 6, LisBSearch)
            End If
        End If

    End Sub
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through digits, Enter (13), NUL and Backspace; any other key, such as "a", is
        ' dropped. Pasted text is not filtered here.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query on ViewMainData with the same filter as the search box, using a LIKE
    ''' prefix match. Single quotes are doubled inside the N'' literal; for example, O'B becomes
    ''' like N'O''B%'. The report file is chosen by language, and any error is ignored.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim CRP As String = ""
            Dim Rpt As New DSReport
            If TxtSearch.Text = "" Then
                ' An empty search box prints every MFrmValue 6 row.
                CRP = "Select * from ViewMainData where MFrmValue=6"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    CRP = "Select * from ViewMainData where MFrmValue=6 and " & "MDCodeID" & "  like N'" & TxtSearch.Text.Replace("'", "''") & "%" & "'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        CRP = "Select * from ViewMainData where MFrmValue=6 and " & "MName" & "  like N'" & TxtSearch.Text.Replace("'", "''") & "%" & "'"
                    ElseIf currentLanguage = "en-Us" Then
                        CRP = "Select * from ViewMainData where MFrmValue=6 and " & "MNameEng" & "  like N'" & TxtSearch.Text.Replace("'", "''") & "%" & "'"
                    End If
                End If
            End If
            Dim path As String = ""
            If currentLanguage = "ar-Sa" Then
                path = Application.StartupPath & "\ComapnyItems.rpt"
            ElseIf currentLanguage = "en-Us" Then
                path = Application.StartupPath & "\ComapnyItemsEng.rpt"
            End If
            ' ClsReport receives the query, dataset, report path and table name before
            ' FrmMainReport is shown.
            Dim rpts As New ClsReport
            rpts.SetvaluesForReport(CRP, Rpt, path, "ViewMainData")
            Dim frm As New FrmMainReport
            frm.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to match the field that receives focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    ''' <summary>
    ''' Opens the tree modally and takes its GroNo as the parent number; "0" counts as no choice.
    ''' Setting TxtMainNo already triggers its TextChanged lookup, so the lookup below repeats it,
    ''' then focus moves to the Arabic name.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim FRM As New FrmTreeCampanys
        FRM.ShowDialog()
        TxtMainNo.Text = FRM.GroNo

        If TxtMainNo.Text.ToString() <> "0" Then
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            End If

            TxtUnitArb.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Opens the same tree for viewing only; nothing is read back from it.
    ''' </summary>
    Private Sub BtnBrowseTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseTree.Click
        Dim FRM As New FrmTreeCampanys
        FRM.ShowDialog()

    End Sub
End Class
