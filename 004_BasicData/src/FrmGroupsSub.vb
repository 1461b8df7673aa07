' Maintains the MainData rows whose MFrmValue is 17 through a search list, a set of input boxes
' and New, Edit, Save, Undo, Delete and Print buttons. The list is filled on load and refilled as
' the user types in the search box; picking an entry loads that row into the boxes through
' ShowBranches. The buttons, and F2, F3, F5, F6, F8 and F4, switch the form between a browse state
' with inputs disabled and an editing state with inputs enabled. The field X tells Save whether to
' insert or update. Inserts and updates run stored procedures, deletes run a parameterised
' statement, and each one is logged through Clsmain.SaveAllTransfer. Option Compare Text makes the
' = string tests here, including the currentLanguage checks, ignore case.
Option Compare Text
Imports Classes

Public Class FrmGroupsSub

    Dim Clsmain As New ClsClasses '// This is for add the class 
    ''' <summary>
    ''' Save mode flag: BTNADDRECORD sets it to False so Save inserts, and BTNUPDATERECORD sets it
    ''' to True so Save updates. It starts as True, so a Save before New ever runs goes to
    ''' UPDATERECORD.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions

    ''' <summary>
    ''' The order matters. BTNENABLEDTRUE turns every button on first, then SetThisFormPermissions
    ''' turns some off again, and ArchiveFiles turns more off when FYear is True. Running
    ''' BTNENABLEDTRUE last would undo both restrictions. The final call loads whichever entry
    ''' FillCom left selected.
    ''' </summary>
    Private Sub FrmGroupsSub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            Call flipflop()
        End If
        ' Index 1 makes the search box match names rather than numbers.
        CmbSearch.SelectedIndex = 1
        Call FillCom()
        ' The permission string must be loaded before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        Call SetThisFormPermissions()
        Call ArchiveFiles()
        Call LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the horizontal layout of the direct children of each top-level GroupBox. New Left =
    ''' box width - (Left + Width); for example, in a 400-wide box a 100-wide control at Left 10
    ''' moves to 290. Deeper controls and controls outside GroupBoxes keep their position. Load runs
    ''' this only for the en-Us language.
    ''' </summary>
    Public Sub flipflop()
        For Each MyControl As Control In Me.Controls
            If TypeOf MyControl Is GroupBox Then
                For Each Mycontrol2 As Control In (MyControl.Controls)
                    With Mycontrol2
                        .Location = New Point(Val(MyControl.Width - (Mycontrol2.Left + Mycontrol2.Width)), .Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Locks out every editing button when FYear is True, leaving only Print, Exit and search
    ''' usable.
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
    ''' Button availability follows HasPermission on four fixed permission numbers, one for each
    ''' button.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 291)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 292)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 293)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 294)
    End Sub

    ''' <summary>
    ''' Rebinds LisBSearch to the group-17 rows, showing the Arabic or the English name column
    ''' depending on the language. Rebinding can change the selected entry, so callers that need the
    ''' selection restore it themselves.
    ''' </summary>
    Sub FillCom()

        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "17", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "17", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears the TextBoxes and ComboBoxes on the form and those one level down, inside each
    ''' top-level container. Controls nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each MyControl As Object In Me.Controls
            If TypeOf MyControl Is TextBox Or TypeOf MyControl Is ComboBox Then
                MyControl.Text = ""
            End If
            For Each MCon As Control In MyControl.Controls
                If TypeOf MCon Is TextBox Or TypeOf MCon Is ComboBox Then
                    With MCon
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Enters add mode: X = False routes the next Save to SAVERECORD. The boxes are cleared, then
    ''' ID and number are pre-filled from MaxRecord2 over MDCode and MaxRecord4 over MDCodeID within
    ''' MFrmValue 17.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()
        Call BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 17)

        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first and disables every TextBox, ComboBox and Panel. The
    ''' two search controls are then re-enabled so searching still works in browse mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf (ctrl) Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf (ctrl) Is Panel Then
                DirectCast(ctrl, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Same walk as EnableFalseTextBox, but it enables every TextBox, ComboBox and Panel for
    ''' editing.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf (ctrl) Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf (ctrl) Is Panel Then
                DirectCast(ctrl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state: Save and Undo off, navigation and action buttons on, inputs disabled. This
    ''' turns buttons on without consulting permissions.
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
        Call EnableFalseTextBox(Me)

    End Sub
    ''' <summary>
    ''' Editing state: only Save and Undo stay usable, the list is locked so the selection can't
    ''' change mid-edit, and the inputs are enabled.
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
        Call EnableTrueTextBox(Me)

    End Sub

    ''' <summary>
    ''' Nothing is written unless Validations passes. X then picks insert or update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                Call SAVERECORD()
            ElseIf X = True Then
                Call UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Fills an empty name in the other language with the name typed in the current one, so both
    ''' name columns get a value.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the
    ''' offending box. The duplicate-name check at the end sets False without exiting, but it is the
    ''' last step anyway. TestLanguege runs first, so the name checks see any copied name.
    ''' </summary>
    Public Function Validations() As Boolean
        Call TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))

            TxtUnitNo.Focus()
            Validations = False
            Exit Function
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' Only in add mode: GetCount5 must return the string "0" for this MDCodeID within group
        ' 17, otherwise the number is rejected.
        If X = False Then
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "17") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' The name lookup also receives the current MDCodeID, so an edit that keeps its own name
        ' is compared together with its number.
        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "17", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitArb.Focus()
                Validations = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "17", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitEng.Focus()
                Validations = False
            End If
        End If
    End Function
    ''' <summary>
    ''' The parameters are added in a fixed order and then assigned by position 0 to 7, so any new
    ''' parameter must keep Add order and index in step. The text box values go into Int parameters
    ''' and are converted when the command runs; non-numeric text throws. Any exception lands in the
    ''' empty Catch and leaves the form in editing state with no message.
    ''' </summary>
    Sub SAVERECORD()
        Dim mcn As New SqlClient.SqlConnection
        mcn.ConnectionString = SqlConstring
        mcn.Open()
        Dim SQLComd As New SqlClient.SqlCommand
        SQLComd.Connection = mcn
        SQLComd.CommandType = CommandType.StoredProcedure
        Try
            SQLComd.CommandText = "Insert_MainDataBasic"
            Dim rdParam As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MDCode", SqlDbType.Int)
            rdParam.Direction = ParameterDirection.Input
            Dim rdParam2 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MDCodeID", SqlDbType.Int)
            rdParam2.Direction = ParameterDirection.Input
            Dim rdParam3 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MBranchID", SqlDbType.Int)
            rdParam3.Direction = ParameterDirection.Input
            Dim rdParam4 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MName", SqlDbType.NVarChar, 100)
            rdParam4.Direction = ParameterDirection.Input
            Dim rdParam5 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MNotes", SqlDbType.NText)
            rdParam5.Direction = ParameterDirection.Input
            Dim rdParam6 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50)
            rdParam6.Direction = ParameterDirection.Input
            Dim rdParam7 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MAccID", SqlDbType.Int)
            rdParam7.Direction = ParameterDirection.Input
            Dim rdParam8 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100)
            rdParam8.Direction = ParameterDirection.Input


            SQLComd.Parameters(0).Value = TxtUnitID.Text
            SQLComd.Parameters(1).Value = TxtUnitNo.Text
            SQLComd.Parameters(2).Value = BranchID
            SQLComd.Parameters(3).Value = TxtUnitArb.Text
            SQLComd.Parameters(4).Value = TxtUnitNotes.Text
            ' The group value 17 and account 0 are fixed, not read from the form.
            SQLComd.Parameters(5).Value = 17
            SQLComd.Parameters(6).Value = 0
            SQLComd.Parameters(7).Value = TxtUnitEng.Text

            Dim ra As Integer = SQLComd.ExecuteNonQuery
            ' The log call runs before the row count is checked, so it is written even when ra is
            ' 0. Its third argument is 0 here, 1 in UPDATERECORD and 2 in DELETEDRECORD.
            Call Clsmain.SaveAllTransfer("إضافة مجموعة", 221, 0, TxtUnitNo.Text, 0)
            If ra > 0 Then
                ' Once saved, the number is locked and the form returns to browse state with a
                ' refreshed list.
                TxtUnitNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        SQLComd.Dispose()
        mcn.Close()
    End Sub
    ''' <summary>
    ''' Mirrors SAVERECORD with the same eight parameters in the same positions, but calls the
    ''' update procedure.
    ''' </summary>
    Sub UPDATERECORD()
        Dim mcn As New SqlClient.SqlConnection
        mcn.ConnectionString = SqlConstring
        mcn.Open()
        Dim SQLComd As New SqlClient.SqlCommand
        SQLComd.Connection = mcn
        SQLComd.CommandType = CommandType.StoredProcedure
        Try
            SQLComd.CommandText = "Update_MainDataBasic"
            Dim rdParam As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MDCode", SqlDbType.Int)
            rdParam.Direction = ParameterDirection.Input
            Dim rdParam2 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MDCodeID", SqlDbType.Int)
            rdParam2.Direction = ParameterDirection.Input
            Dim rdParam3 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MBranchID", SqlDbType.Int)
            rdParam3.Direction = ParameterDirection.Input
            Dim rdParam4 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MName", SqlDbType.NVarChar, 100)
            rdParam4.Direction = ParameterDirection.Input
            Dim rdParam5 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MNotes", SqlDbType.NText)
            rdParam5.Direction = ParameterDirection.Input
            Dim rdParam6 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50)
            rdParam6.Direction = ParameterDirection.Input
            Dim rdParam7 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MAccID", SqlDbType.Int)
            rdParam7.Direction = ParameterDirection.Input
            Dim rdParam8 As SqlClient.SqlParameter = SQLComd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100)
            rdParam8.Direction = ParameterDirection.Input


            SQLComd.Parameters(0).Value = TxtUnitID.Text
            SQLComd.Parameters(1).Value = TxtUnitNo.Text
            SQLComd.Parameters(2).Value = BranchID
            SQLComd.Parameters(3).Value = TxtUnitArb.Text
            SQLComd.Parameters(4).Value = TxtUnitNotes.Text
            SQLComd.Parameters(5).Value = 17
            SQLComd.Parameters(6).Value = 0
            SQLComd.Parameters(7).Value = TxtUnitEng.Text

            Dim ra As Integer = SQLComd.ExecuteNonQuery
            Call Clsmain.SaveAllTransfer("تعديل مجموعة", 221, 1, TxtUnitNo.Text, 0)
            If ra > 0 Then
                TxtUnitNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' FillCom rebinds the list, so the selected index is saved and put back to keep
                ' the edited entry highlighted. Putting it back raises SelectedIndexChanged, which
                ' reloads the boxes from the database.
                Dim SelIndex As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = SelIndex
            End If
        Catch ex As Exception
        End Try
        SQLComd.Dispose()
        mcn.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Editing needs a loaded record. Without permission 581, the PIN dialog opens modally, and a P
    ''' of 0 after it closes cancels the edit.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim Pass As New FrmConfimPasswordPIN
            Pass.ShowDialog()
            If Pass.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        Call BtnEnableFalse()
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Discards unsaved input by reloading the currently selected list entry from the database. If
    ''' no row matches, the boxes keep what was typed.
    ''' </summary>
    Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        Call ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Each shortcut only acts when its button is enabled, so keys follow the same state and
    ''' permission rules as the buttons. Enter is turned into Tab to move focus. No value is
    ''' returned, so the Function gives the default False and the key continues to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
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
    End Function


    ''' <summary>
    ''' The delete goes ahead only after a Yes answer and, without permission 581, a PIN dialog
    ''' whose P is not 0. The row is matched on MDCodeID within group 17, while ShowBranches loads
    ''' rows by MDCode. Unlike save and update, a failure here shows the NotDeleteN message.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        Dim msgWindow As String
        msgWindow = MessageBox.Show(Clsmain.GetMsg("DeleteN"), _
          Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
          MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If msgWindow = MsgBoxResult.Yes Then

            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim Pass As New FrmConfimPasswordPIN
                Pass.ShowDialog()
                If Pass.P = 0 Then
                    Exit Sub
                End If
            End If
            Dim mcn As New SqlClient.SqlConnection
            mcn.ConnectionString = SqlConstring
            mcn.Open()
            Dim SQLComd As New SqlClient.SqlCommand
            SQLComd.Connection = mcn
            SQLComd.CommandType = CommandType.Text
            Try
                SQLComd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=17"
                SQLComd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim ra As Integer = SQLComd.ExecuteNonQuery
                Call Clsmain.SaveAllTransfer("حذف مجموعة", 221, 2, TxtUnitNo.Text, 0)
                If ra > 0 Then
                    ' After a delete, the boxes are cleared and the list is rebound so the removed
                    ' entry disappears.
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            SQLComd.Dispose()
            mcn.Close()

        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Any exception from ShowBranches is discarded here.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            Call ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the row whose MDCode equals the list's SelectedValue, restricted to group 17, into the
    ''' five boxes. With no matching row the boxes keep their contents. The Function returns nothing
    ''' that callers use.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            dim mcn as New SqlClient.SqlConnection
            mcn.ConnectionString = SqlConstring
            Dim mcmd As New SqlClient.SqlCommand
            mcmd.Connection = mcn
            mcn.Open()
            mcmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=17"
            mcmd.Parameters.AddWithValue("@MDCode", ValueID)
            Dim MyDR As SqlClient.SqlDataReader = mcmd.ExecuteReader
            If MyDR.Read Then
                TxtUnitID.Text = MyDR("MDCode").ToString
                TxtUnitNo.Text = MyDR("MDCodeID").ToString
                TxtUnitArb.Text = MyDR("MName").ToString
                TxtUnitEng.Text = MyDR("MNameEng").ToString
                TxtUnitNotes.Text = MyDR("MNotes").ToString
            End If
            MyDR.Close()
            mcn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Rebinds the list on every keystroke. Index 0 matches MDCodeID and shows Arabic names; index
    ''' 1 matches the name column of the current language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 17, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 17, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 17, LisBSearch)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rejects every key except digits, Enter (13), NUL (0) and Backspace (8), so typed input in
    ''' the number box stays numeric.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then

            e.Handled = True
        End If

    End Sub

    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query from the same filter as the search box, as a prefix LIKE match.
    ''' Quotes are doubled so the text stays inside the N'...' literal; for example, a'b becomes
    ''' LIKE N'a''b%'. An empty search box prints all group-17 rows. The report file comes from the
    ''' program folder and depends on the language.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Str As String = ""
            Dim MyDs As New Reports.DSReport
            If TxtSearch.Text = "" Then
                Str = "Select * from ViewMainData where MFrmValue=17"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    Str = "Select * from ViewMainData where MFrmValue=17 and MDCodeID  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        Str = "Select * from ViewMainData where MFrmValue=17 and MName  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        Str = "Select * from ViewMainData where MFrmValue=17 and MNameEng  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                    End If
                End If
            End If
            Dim formrpt As String = ""
            If currentLanguage = "ar-Sa" Then
                formrpt = Application.StartupPath & "\Groups.rpt"
            ElseIf currentLanguage = "en-Us" Then
                formrpt = Application.StartupPath & "\GroupsEng.rpt"
            End If
            Dim myClsReport_Frm_Control As New Reports.ClsReport
            myClsReport_Frm_Control.SetvaluesForReport(Str, MyDs, formrpt, "ViewMainData")
            Dim frmview As New Reports.FrmMainReport
            frmview.Show()
        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Switches the keyboard layout to match the language of the box that gets focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged
    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

End Class
