' Maintains the CategoriesVat table (ID, code, Arabic and English names, rate) through a Windows
' Forms screen that switches between a browse mode and an edit mode. Load fills the LisBSearch
' list, reads the user's permission string, enters browse mode, narrows the buttons by permission
' and fiscal-year state, then shows the selected record through ShowBranches. New and Edit switch
' to edit mode and set X to choose between insert and update; Save runs Validations and then
' SAVERECORD or UPDATERECORD, which return to browse mode and refill the list on success. Delete,
' print, search and function-key shortcuts reuse the same routines. Option Compare Text makes
' every string comparison here, including the currentLanguage checks, case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class FrmCategoriesVat
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Save mode flag: False makes the next save an INSERT (set by BTNADDRECORD), True makes it an
    ''' UPDATE of the shown VatID (set by BTNUPDATERECORD).
    ''' </summary>
    Dim X As Boolean = True
    Private Sub FrmCategoriesVat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Arabic layout is used as designed; only the English language mirrors the controls.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 searches by name in the current language; index 0 searches by VatCode.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be loaded before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Order matters: BTNENABLEDTRUE enables every button, SetThisFormPermissions then disables
        ' those the user lacks, and ArchiveFiles disables editing last; swapping them would
        ' re-enable buttons that should stay off.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Shows the record that FillCom left selected without waiting for the user to pick one.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every top-level GroupBox horizontally: new Left = group width −
    ''' (Left + Width). Example: group width 400, child at Left 20 with width 100 moves to Left 280.
    ''' Controls outside GroupBoxes, and deeper nested ones, keep their place.
    ''' </summary>
    Sub flipflop()
        Dim ctl As Control
        Dim grp As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is GroupBox Then
                For Each grp In ctl.Controls
                    With grp
                        .Location = New Point(Val(ctl.Width - (grp.Left + grp.Width)), grp.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Sub ArchiveFiles()
        ' When FYear is True all editing buttons are disabled, so the screen becomes read-only
        ' regardless of permissions; Print and Exit stay as they were.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Each button is enabled only if HasPermission finds its code in PermissionString; Save, Undo
    ''' and Exit are not governed here.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 852)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 853)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 854)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 855)
    End Sub
    Sub FillCom()
        ' Binds VatID as the value and the current-language name as the display text; for any
        ' other language the list is left unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameArb", "VatID", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameEng", "VatID", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Blanks every TextBox and ComboBox at the top level and one level below it (the children of
    ''' each top-level control); controls nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctlss As Object
        For Each ctlss In Me.Controls
            If TypeOf ctlss Is TextBox Or TypeOf ctlss Is ComboBox Then
                ctlss.Text = ""
            End If
            For Each grp As Control In ctlss.Controls
                If TypeOf grp Is TextBox Or TypeOf grp Is ComboBox Then
                    With grp
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        ' Marks the coming save as an insert before the fields are cleared and unlocked.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The ID from MaxRecord2 is shown in TxtID and is the value SAVERECORD inserts as VatID.
        TxtID.Text = Clsmain.MaxRecord2("CategoriesVat", "VatID")
        TxtGroupCode.Focus()
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first and disables every TextBox, ComboBox and Panel at
    ''' any depth, then re-enables TxtSearch and CmbSearch so searching stays possible in browse
    ''' mode.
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
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Inverse of EnableFalseTextBox: enables every TextBox, ComboBox and Panel at any depth for
    ''' edit mode.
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
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: record navigation and actions on, Save/Undo off, inputs locked.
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
    ''' Edit mode: only Save and Undo are usable; Exit is disabled too, and ProcessCmdKey checks
    ''' BtnExit.Enabled, so Escape cannot close the form mid-edit either.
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

    Private Sub BTNSAVEANDUPDATERECORD()

        ' Nothing is written unless Validations passes; X then decides insert versus update.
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
    ''' Copies the name typed in the current language into the other-language box when that box is
    ''' empty. Example: an Arabic user fills only TxtGroupArb, so VatNameEng is saved with the same
    ''' text.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtGroupEng.Text.Trim = "" Then
            TxtGroupEng.Text = TxtGroupArb.Text

        ElseIf currentLanguage = "en-Us" And TxtGroupArb.Text.Trim = "" Then
            TxtGroupArb.Text = TxtGroupEng.Text
        End If
    End Sub
    Function Validations() As Boolean
        ' Runs first so the copied name is present both for the checks below and for the save.
        TestLanguege()

        ' Returns True only when the code is filled, the current-language name is filled, and the
        ' duplicate-name check returns "0"; the first failing check shows its message and focuses
        ' its field.
        Validations = True
        If TxtGroupCode.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtGroupCode.Focus()
            Validations = False
            Exit Function
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtGroupArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtGroupArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtGroupEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtGroupEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' GetCountNot5 is given the current VatID alongside the name; the name is accepted
            ' only when it returns the string "0".
            If Clsmain.GetCountNot5("CategoriesVat", "VatNameArb", TxtGroupArb.Text, "VatID", TxtID.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtGroupArb.Focus()
                Validations = False
            End If

        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot5("CategoriesVat", "VatNameEng", TxtGroupEng.Text, "VatID", TxtID.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtGroupEng.Focus()
                Validations = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Inserts a new row from the form fields. VatRate goes through Val, so an empty box stores 0
    ''' and "15.5" stores 15.5; TxtID text is converted to Int by the parameter.
    ''' </summary>
    Sub SAVERECORD()
        Dim sqlconn As New SqlConnection
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()
        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = sqlconn
        sqlcomm.CommandType = CommandType.Text
        Try
            sqlcomm.CommandText = "INSERT INTO [dbo].[CategoriesVat](VatID,VatCode,VatNameArb,VatNameEng,VatRate)" & _
            "VALUES(@VatID,@VatCode,@VatNameArb,@VatNameEng,@VatRate)"
            sqlcomm.Parameters.Add("@VatID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatNameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatRate", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcomm.Parameters(0).Value = TxtID.Text
            sqlcomm.Parameters(1).Value = TxtGroupCode.Text
            sqlcomm.Parameters(2).Value = TxtGroupArb.Text
            sqlcomm.Parameters(3).Value = TxtGroupEng.Text
            sqlcomm.Parameters(4).Value = Val(TxtPerVat.Text)
            Dim numrowefect As Integer
            numrowefect = sqlcomm.ExecuteNonQuery
            ' Logged after the INSERT runs, whatever the row count; the third argument is 0 here,
            ' 1 in UPDATERECORD and 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("إضافة مجموعة الضريبة", 232, 0, TxtID.Text, 0)
            ' Only a successful insert returns to browse mode and refills the list; if the command
            ' throws, the empty Catch leaves the form in edit mode with the typed values.
            If numrowefect > 0 Then
                TxtGroupCode.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        sqlcomm.Dispose()
        sqlconn.Close()
    End Sub

    ''' <summary>
    ''' Same parameters as SAVERECORD, but rewrites the code, names and rate of the row whose VatID
    ''' is in TxtID.
    ''' </summary>
    Sub UPDATERECORD()
        Dim sqlconn As New SqlConnection
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()
        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = sqlconn
        sqlcomm.CommandType = CommandType.Text
        Try
            sqlcomm.CommandText = "UPDATE [dbo].[CategoriesVat]  SET VatCode=@VatCode,VatNameArb=@VatNameArb,VatNameEng=@VatNameEng,VatRate=@VatRate Where VatID=@VatID"
            sqlcomm.Parameters.Add("@VatID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatNameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@VatRate", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcomm.Parameters(0).Value = TxtID.Text
            sqlcomm.Parameters(1).Value = TxtGroupCode.Text
            sqlcomm.Parameters(2).Value = TxtGroupArb.Text
            sqlcomm.Parameters(3).Value = TxtGroupEng.Text
            sqlcomm.Parameters(4).Value = Val(TxtPerVat.Text)
            Dim numrowefect As Integer
            numrowefect = sqlcomm.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل مجموعة الضريبة", 232, 1, TxtID.Text, 0)
            If numrowefect > 0 Then
                TxtGroupCode.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the selected index is saved and reapplied to keep
                ' the same list position after the refresh.
                Dim Dm As Integer
                Dm = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = Dm
            End If
        Catch ex As Exception
        End Try
        sqlcomm.Dispose()
        sqlconn.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit needs a loaded record (non-empty code). Users without permission 581 must pass the PIN
    ''' dialog, and a result of P = 0 cancels; only then is X set to update and edit mode entered.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtGroupCode.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim D As New Classes.FrmConfimPasswordPIN
                D.ShowDialog()
                If D.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards edits by reloading the selected record from the database; if that VatID returns no
    ''' row, the fields keep their current text.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtGroupCode.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields. Each function key runs its action only
    ''' while the matching button is enabled, so shortcuts obey the same mode and permission rules:
    ''' F2 New, F3 Edit, F5 Save, F6 Undo, F8 Delete, F4 Print, Escape close.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Windows.Forms.Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Requires a loaded record, asks for confirmation, applies the same PIN rule as editing, then
    ''' deletes by VatID.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtGroupCode.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        ' ResultAns holds the DialogResult as its numeric text, which compares equal to
        ' MsgBoxResult.Yes because both enums give Yes the value 6.
        Dim ResultAns As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        Select Case ResultAns
            Case MsgBoxResult.Yes
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim D As New Classes.FrmConfimPasswordPIN
                    D.ShowDialog()
                    If D.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim sqlconn As New SqlConnection
                sqlconn.ConnectionString = SqlConstring
                sqlconn.Open()
                Dim sqlcomm As New SqlCommand
                sqlcomm.Connection = sqlconn
                sqlcomm.CommandType = CommandType.Text
                Try
                    sqlcomm.CommandText = "Delete from dbo.CategoriesVat  Where  VatID =@VatID"
                    sqlcomm.Parameters.Add("@VatID", SqlDbType.Int).Value = TxtID.Text
                    Dim numrowefect As Integer
                    numrowefect = sqlcomm.ExecuteNonQuery
                    Clsmain.SaveAllTransfer("حذف مجموعة الضريبة", 232, 2, TxtID.Text, 0)
                    ' On success the inputs are cleared and the list refilled; the form stays in
                    ' browse mode.
                    If numrowefect > 0 Then
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    ' Any exception from the delete or the log call shows NotDeleteN and leaves
                    ' the fields as they are.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                sqlcomm.Dispose()
                sqlconn.Close()
            Case MsgBoxResult.No
        End Select
    End Sub

    ''' <summary>
    ''' Also fires when FillCom refills the list or UPDATERECORD restores the index; any exception
    ''' from loading is ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try

            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the one row with the given VatID into the fields. VatRate passes through Val, so a
    ''' stored 15 shows as "15". If no row matches, or ValueID cannot be converted to Int, the
    ''' fields are left unchanged.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim sqlconn As New SqlConnection
            sqlconn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand

            cmd.Connection = sqlconn
            sqlconn.Open()
            cmd.CommandText = ("Select * from CategoriesVat where VatID =@VatID")
            cmd.Parameters.Add("@VatID", SqlDbType.Int).Value = ValueID
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader
            If reader.Read Then
                TxtID.Text = reader("VatID").ToString
                TxtGroupCode.Text = reader("VatCode").ToString
                TxtGroupArb.Text = reader("VatNameArb").ToString
                TxtGroupEng.Text = reader("VatNameEng").ToString
                TxtPerVat.Text = Val(reader("VatRate").ToString)
            End If
            reader.Close()
            sqlconn.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Refilters LisBSearch on each keystroke: index 0 passes VatCode as the search column, index 1
    ''' the current-language name column, matching the filter BTNPRINTED builds.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo6("CategoriesVat", "VatNameArb", "VatID", "VatCode", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("CategoriesVat", "VatNameArb", "VatID", "VatNameArb", TxtSearch.Text, LisBSearch)

            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo6("CategoriesVat", "VatNameEng", "VatID", "VatNameEng", TxtSearch.Text, LisBSearch)
            End If
        End If
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a query matching the current search. An empty box selects all rows; otherwise it is a
    ''' prefix LIKE on VatCode or the current-language name, with apostrophes doubled so they stay
    ''' inside the literal. Example: index 0 and "10" gives where VatCode like N'10%'. The report
    ''' file is chosen by language from the startup folder.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim str001 As String = ""
            Dim DsRpt As Reports.DSReport = New Reports.DSReport
            If TxtSearch.Text = "" Then
                str001 = "Select * from CategoriesVat"
            Else

                If CmbSearch.SelectedIndex = 0 Then
                    str001 = "Select * from CategoriesVat where VatCode  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"

                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        str001 = "Select * from CategoriesVat where VatNameArb  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        str001 = "Select * from CategoriesVat where VatNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"

                    End If
                End If
            End If
            Dim RptName As String = ""
            If currentLanguage = "ar-Sa" Then
                RptName = Application.StartupPath & "\CategoriesVat.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\CategoriesVatEng.rpt"
            End If


            Dim objRpt As New Reports.ClsReport
            ' The query, dataset, report path and table name are handed to ClsReport before the
            ' viewer form is opened.
            objRpt.SetvaluesForReport(str001, DsRpt, RptName, "CategoriesVat")


            Dim frm As Reports.FrmMainReport = New Reports.FrmMainReport

            frm.Show()


        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Switches the keyboard layout to match the field's language when it gains focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGroupArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtGroupEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtPerVat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPerVat.TextChanged
        ' Caps the rate at 100: typing 150 sets the text to 100. Setting Text raises this event
        ' again, but 100 is not above 100, so it stops.
        If Val(TxtPerVat.Text) > 100 Then
            TxtPerVat.Text = 100
        End If
    End Sub
    ''' <summary>
    ''' Allows only digits, '.' and Backspace, so a minus sign cannot be typed. Several dots are
    ''' accepted; Val later reads only the leading number, so "1.2.3" is saved as 1.2.
    ''' </summary>
    Private Sub TxtPerVat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPerVat.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub
End Class
