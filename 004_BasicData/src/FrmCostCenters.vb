' Windows form that maintains cost-center rows in the MainData table, with every read, write and
' search limited to MFrmValue 5 and, in most queries, the current BranchID. The form switches
' between a browse mode, set by BTNENABLEDTRUE, where fields are locked and the list and action
' buttons are live, and an entry mode, set by BtnEnableFalse, where fields are open and only Save
' and Undo are active. New and Edit enter entry mode and set the X flag, which tells Save whether
' to insert or update. Choosing an entry in LisBSearch loads that row through ShowBranches, and
' TxtSearch refilters the list by number or by name. Inserts, updates and deletes run direct
' SqlClient commands, log through SaveAllTransfer, and rebuild the list with FillCom; Option
' Compare Text makes the currentLanguage string checks case-insensitive.
Option Compare Text

Public Class FrmCostCenters
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag: False while a new record is being typed (set in BTNADDRECORD), True once
    ''' BTNUPDATERECORD enters edit mode. It starts True. BTNSAVEANDUPDATERECORD uses it to choose
    ''' INSERT or UPDATE, and Validations uses it to run the duplicate-number check only for new
    ''' records.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions

    Private Sub FrmCostCenters_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The search mode is set before anything else, so TxtSearch_TextChanged and BTNPRINTED
        ' start by matching on the number (index 0).
        CmbSearch.SelectedIndex = 0
        FillCom()
        ' PermissionString has to be loaded here, before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The order of the next three calls matters: BTNENABLEDTRUE turns every action button on,
        ' SetThisFormPermissions then turns off the ones the user lacks, and ArchiveFiles turns
        ' off editing last. In any other order, a later call could switch a button back on.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the list handler directly fills the fields with the row for the list's current
        ' selection, so the form opens showing a record.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    Public Sub ArchiveFiles()
        ' When FYear is True the form becomes view-only: New, Edit, Delete, Save and Undo are all
        ' disabled, while search and print keep whatever state the earlier calls gave them.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button's enabled state comes from one numeric permission code checked against
        ' PermissionString.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 296)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 297)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 298)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 299)
    End Sub
    Public Sub FillCom()
        ' With Option Compare Text this comparison ignores case. If currentLanguage matches
        ' neither value, the list is left unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MBranchID", BranchID, "MFrmValue", "5", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MBranchID", BranchID, "MFrmValue", "5", LisBSearch)
        End If
    End Sub
    Private Sub CLEARDATA()
        ' Goes only two levels deep, the form's own controls and their direct children, so text
        ' boxes nested more deeply keep their text. The recursive enable helpers below do reach
        ' every level.
        For Each ctl In Controls
            If TypeOf (ctl) Is TextBox Or TypeOf (ctl) Is ComboBox Then ctl.Text = ""
            For Each ctl2 As Control In ctl.Controls
                If TypeOf (ctl2) Is TextBox Or TypeOf (ctl2) Is ComboBox Then ctl2.Text = ""
            Next
        Next
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' Setting X to False before anything else is what makes the next Save insert a row instead
        ' of updating one.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' TxtUnitID receives the MDCode key, and TxtUnitNo receives the visible number counted
        ' within MFrmValue 5. Both values come from the helper class.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 5)
        TxtUnitArb.Focus()
    End Sub
    Sub EnableFalseTextBox(root As Control)
        For Each control As Control In root.Controls
            ' The recursion runs before the type checks, so nested children are handled first. A
            ' disabled Panel also greys out everything inside it.
            EnableFalseTextBox(control)
            If TypeOf control Is TextBox Then
                CType(control, TextBox).Enabled = False
            End If
            If TypeOf control Is ComboBox Then
                CType(control, ComboBox).Enabled = False
            End If
            If TypeOf control Is Panel Then
                CType(control, Panel).Enabled = False
            End If
        Next
        ' These two lines run again at every level of recursion. The search boxes therefore stay
        ' usable in both modes.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Sub EnableTrueTextBox(root As Control)
        For Each control As Control In root.Controls
            EnableTrueTextBox(control)
            If TypeOf control Is TextBox Then
                CType(control, TextBox).Enabled = True
            End If
            If TypeOf control Is ComboBox Then
                CType(control, ComboBox).Enabled = True
            End If
            If TypeOf control Is Panel Then
                CType(control, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        TxtSearch.Enabled = True
        ' Locks every text box, combo box and panel, then re-opens only the search boxes.
        ' BtnBrowse stays off, so the parent center can be changed only in entry mode.
        EnableFalseTextBox(Me)
        BtnBrowse.Enabled = False
    End Sub
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        TxtSearch.Enabled = True
        ' Entry mode is the reverse of browse mode: fields open, LisBSearch locked so the loaded
        ' record can't change under the user, and only Save and Undo active among the actions.
        EnableTrueTextBox(Me)
        BtnBrowse.Enabled = True
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        ' Nothing is written unless Validations returns True. On failure the form stays in entry
        ' mode with focus on the field that failed.
        If Validations() Then
            If Not X Then
                SAVERECORD()
            ElseIf X Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Public Sub TestLanguege()
        ' Fills in the other-language name when it is blank. For example, with the Arabic UI and
        ' the English box empty, the Arabic text is copied into TxtUnitEng before it is saved.
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    Public Function Validations() As Boolean
        ' Runs first so the copied name is in place before the blank-name and duplicate-name
        ' checks below.
        Call TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Return False
        End If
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
        ' The number must be unused only for a new record. In edit mode the record already holds
        ' its own number, so this check is skipped.
        If X = False Then
            ' The empty Then branch means the check passes only when the count comes back as the
            ' string "0". Any other result rejects the save.
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "5") = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Return False
            End If
        End If

        If currentLanguage = "ar-Sa" Then
            ' The duplicate-name check runs only on the name field for the current UI language and
            ' also receives TxtUnitNo.Text, the record's own number.
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "5", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "5", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Return False
            End If
        End If
        ' TxtMainNo holds the parent's MDCode (saved as PerNo). A center can't be its own parent:
        ' with TxtUnitID 12 and TxtMainNo 12 the save is refused.
        If TxtUnitID.Text = TxtMainNo.Text Then
            MessageBox.Show(Clsmain.GetMsg("NotCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitArb.Focus()
            Return False
        Else

        End If
    End Function
    Public Sub SAVERECORD()
        Dim Con As New SqlClient.SqlConnection
        Con.ConnectionString = SqlConstring
        ' The connection opens before the Try block, so a failure to open escapes this method.
        ' Errors after this point are caught and dropped without a message.
        Con.Open()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Con
        Cmd.CommandType = 1
        Try
            Cmd.CommandText = "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PerNo],[MNameEng]) VALUES  (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@PerNo,@MNameEng)"
            Cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            ' Values are bound by position, so the index order must match the order of the Add
            ' calls above. The text box strings are converted to the declared SqlDbType when the
            ' command runs.
            Cmd.Parameters(0).Value = TxtUnitID.Text
            Cmd.Parameters(1).Value = TxtUnitNo.Text
            Cmd.Parameters(2).Value = BranchID
            Cmd.Parameters(3).Value = TxtUnitArb.Text
            Cmd.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is always 5 and MAccID always 0 for rows written by this form.
            Cmd.Parameters(5).Value = 5
            Cmd.Parameters(6).Value = 0
            ' Val turns an empty or non-numeric parent box into 0, for example "" → 0 and "7x" →
            ' 7.
            Cmd.Parameters(7).Value = Val(TxtMainNo.Text)
            Cmd.Parameters(8).Value = TxtUnitEng.Text
            Dim N1 As Integer = Cmd.ExecuteNonQuery()
            ' The log call runs whether or not a row was inserted. The third argument is 0 here, 1
            ' in UPDATERECORD and 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("إضافة مركز تكلفة", 50, 0, TxtUnitNo.Text, BranchID)
            ' The form returns to browse mode only when a row was written. Otherwise it stays in
            ' entry mode with the typed values.
            If N1 > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        Cmd.Dispose()
        Con.Close()
    End Sub
    Public Sub UPDATERECORD()
        Dim Con As New SqlClient.SqlConnection
        Con.ConnectionString = SqlConstring
        Con.Open()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Con
        Cmd.CommandType = 1
        Try
            ' The row is found by MDCode, the value in TxtUnitID, and the other columns are
            ' rewritten from the text boxes.
            Cmd.CommandText = "UPDATE [dbo].[MainData] SET [MDCode] = @MDCode,[MDCodeID] = @MDCodeID,[MBranchID] = @MBranchID,[MName] = @MName,[MNotes] = @MNotes,[MFrmValue] = @MFrmValue,[MAccID] = @MAccID,[PerNo]=@PerNo,[MNameEng] = @MNameEng WHERE MDCode= @MDCode"
            Cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            Cmd.Parameters(0).Value = TxtUnitID.Text
            Cmd.Parameters(1).Value = TxtUnitNo.Text
            Cmd.Parameters(2).Value = BranchID
            Cmd.Parameters(3).Value = TxtUnitArb.Text
            Cmd.Parameters(4).Value = TxtUnitNotes.Text
            Cmd.Parameters(5).Value = 5
            Cmd.Parameters(6).Value = 0
            Cmd.Parameters(7).Value = Val(TxtMainNo.Text)
            Cmd.Parameters(8).Value = TxtUnitEng.Text
            Dim N1 As Integer = Cmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مركز تكلفة", 50, 1, TxtUnitNo.Text, BranchID)
            If N1 > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the index is saved first and restored afterward.
                ' Restoring it fires SelectedIndexChanged, which reloads the edited row from the
                ' database.
                Dim Pos As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = Pos
            End If
        Catch ex As Exception

        End Try
        Cmd.Dispose()
        Con.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Public Sub BTNUPDATERECORD()
        ' An empty number means no record is loaded, so there is nothing to edit.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' A user without permission code 581 must pass the PIN dialog. If the dialog's P reads
            ' 0, the jump to lab1 skips edit mode and the form stays in browse mode.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim ObjFrmConfirm As New Classes.FrmConfimPasswordPIN
                ObjFrmConfirm.ShowDialog()
                If ObjFrmConfirm.P = 0 Then
                    GoTo lab1
                End If
            End If
            ' X must be True before entry mode opens, so the next Save runs UPDATERECORD.
            X = True
            BtnEnableFalse()
lab1:
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ' Discards any typed changes by reloading the row for the list's current selection. This
        ' also covers a New that was never saved.
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Maps function keys to the toolbar buttons: F2 New, F3 Edit, F4 Print, F5 Save, F6 Undo, F8
    ''' Delete, Esc Exit. Each key acts only when its button is enabled, so the mode and permission
    ''' rules also apply to the keyboard.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into Tab, so pressing Enter moves focus to the next field.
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
                Close()
            Else
            End If
        End If
    End Function
    Public Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        Dim Msg As String
        ' The dialog result is stored in a String and compared with 6, the numeric value of
        ' DialogResult.Yes, so only a Yes answer continues.
        Msg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If Msg = 6 Then
            ' Uses the same code 581 and PIN gate as editing. If P is 0, control jumps to lab1 and
            ' nothing is deleted.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim ObjFrmConfirm As New Classes.FrmConfimPasswordPIN
                ObjFrmConfirm.ShowDialog()
                If ObjFrmConfirm.P = 0 Then
                    GoTo lab1
                End If
            End If
            Dim Con As New SqlClient.SqlConnection
            Con.ConnectionString = SqlConstring
            Con.Open()
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = Con
            Cmd.CommandType = 1
            Try

                ' The row is chosen by the visible number, MDCodeID, within MFrmValue 5 and the
                ' current branch.
                Cmd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=5 and MBranchID=" & BranchID & ""
                Cmd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim N As Integer = Cmd.ExecuteNonQuery()
                ' The log call runs whether or not a row was removed.
                Clsmain.SaveAllTransfer("حذف مركز تكلفة", 50, 2, TxtUnitNo.Text, BranchID)
                If N > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                ' Any error during the delete, such as the database refusing it, shows this fixed
                ' message, and the connection is still closed below.
                MsgBox("لايمكن حذف هذا مركز التكلفه لانه له حركه")
            End Try
            Cmd.Dispose()
            Con.Close()
        End If
lab1:
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' Errors from loading the row are ignored, so a selection with no value leaves the
            ' fields unchanged.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads one row by its MDCode key into the fields. If no row matches, the fields keep their
    ''' old values. The function sets no return value.
    ''' </summary>
    Public Function ShowBranches(ValueID As String)
        Try
            Dim Str As String
            Dim ConBranch As New SqlClient.SqlConnection
            ConBranch.ConnectionString = SqlConstring
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = ConBranch
            ConBranch.Open()
            Cmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=5 and MBranchID=" & BranchID & ""
            Cmd.Parameters.AddWithValue("@MDCode", ValueID)
            Dim myReader As SqlClient.SqlDataReader
            myReader = Cmd.ExecuteReader
            If myReader.Read Then
                TxtUnitID.Text = myReader("MDCode").ToString
                TxtUnitNo.Text = myReader("MDCodeID").ToString
                TxtUnitArb.Text = myReader("MName").ToString
                TxtUnitEng.Text = myReader("MNameEng").ToString
                TxtUnitNotes.Text = myReader("MNotes").ToString
                ' Val turns a null or empty PerNo into 0. Assigning TxtMainNo fires
                ' TxtMainNo_TextChanged, which fills in the parent center's name.
                TxtMainNo.Text = Val(myReader("PerNo").ToString)
            End If
            myReader.Close()
            ConBranch.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Search mode 0 filters the list by number within the branch. Mode 1 filters by the name
        ' column for the current UI language.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo10("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 5, LisBSearch, "MBranchID", BranchID)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 5, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 5, LisBSearch)
            End If

        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUnitNo.KeyPress, TxtMainNo.KeyPress
        ' Accepts only Enter (13), code 0, Backspace (8) and characters that IsNumeric accepts.
        ' Everything else is dropped. The handler is shared by TxtUnitNo and TxtMainNo.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim Str As String = ""
            Dim R2 As New Reports.DSReport
            ' The report query follows the same rules as the list search: all rows for the branch
            ' when the search box is empty, otherwise a prefix match on number or name.
            If TxtSearch.Text = "" Then
                Str = "Select * from ViewMainData where MFrmValue=5 and MBranchID=" & BranchID & ""
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    ' Single quotes are doubled and the text is used as a Unicode prefix pattern.
                    ' For example, the input ab'c becomes like N'ab''c%'.
                    Str = "Select * from ViewMainData where MFrmValue=5 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & ""
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        Str = "Select * from ViewMainData where MFrmValue=5 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & " "
                    ElseIf currentLanguage = "en-Us" Then
                        Str = "Select * from ViewMainData where MFrmValue=5 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & " "
                    End If
                End If
            End If

            Dim RptName As String = ""
            ' The report layout file is chosen by UI language and read from the application's
            ' startup folder.
            If currentLanguage = "ar-Sa" Then
                RptName = Application.StartupPath & "\CostCenterData.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\CostCenterDataEng.rpt"
            End If
            Dim Obj As New Reports.ClsReport
            ' The query, dataset and layout are handed to the report helper before the viewer form
            ' is created and shown.
            Obj.SetvaluesForReport(Str, R2, RptName, "ViewMainData")
            Dim ObjFrm As New Reports.FrmMainReport
            ObjFrm.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the keyboard layout to match the field: Arabic for the Arabic name, English for
        ' the English name.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged
    End Sub
    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtMainNo_TextChanged(sender As Object, e As EventArgs) Handles TxtMainNo.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                ' Every change to the parent number looks up that center's name in the current
                ' language. The lookup matches MDCode within MFrmValue 5 and the branch.
                TxtMainCostCenter.Text = Clsmain.GetEnter8("MainData", "MName", "MFrmValue", "5", "MBranchID", BranchID, "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter8("MainData", "MNameEng", "MFrmValue", "5", "MBranchID", BranchID, "MDCode", TxtMainNo.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim Ob As New FrmTreeCostCenter
        ' The tree dialog is modal, so CostNo is read only after the user closes it.
        Ob.ShowDialog()
        ' Setting the text fires TxtMainNo_TextChanged first. When CostNo isn't "0", the lookup
        ' below then overwrites the name using the same lookup without the branch filter.
        TxtMainNo.Text = Ob.CostNo
        If TxtMainNo.Text.ToString <> "0" Then
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "5", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "5", "MDCode", TxtMainNo.Text)
            End If
            TxtUnitArb.Focus()
        End If
    End Sub

    Private Sub BtnBrowseTree_Click(sender As Object, e As EventArgs) Handles BtnBrowseTree.Click
        Dim Ob As New FrmTreeCostCenter
        ' Opens the same tree only for viewing. Nothing is read back from it.
        Ob.ShowDialog()
    End Sub

    Private Sub TxtMainCostCenter_TextChanged(sender As Object, e As EventArgs) Handles TxtMainCostCenter.TextChanged
    End Sub
End Class
