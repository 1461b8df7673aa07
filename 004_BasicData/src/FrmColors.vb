' Maintains the MainData rows tagged with MFrmValue 18: it lists them, shows one, and adds, edits,
' deletes and prints them in Arabic or English. On load the form mirrors its layout for English,
' fills the search list, loads the user's permission string, enters browse mode and shows the
' selected row. Two modes alternate: BTNENABLEDTRUE locks the fields and enables the toolbar, and
' BtnEnableFalse does the reverse. The shared flag X, set by New or Edit, decides whether Save
' inserts or updates. Option Compare Text makes every string comparison here case-insensitive, so
' a currentLanguage of "en-US" still matches "en-Us".
Option Compare Text

Imports System.Data.SqlClient

Public Class FrmColors
    Private Sub FrmColors_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the en-Us branch changes anything; under ar-Sa the designer layout is kept
        ' unchanged.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        ' Index 1 makes TxtSearch_TextChanged search by name in the current language; index 0
        ' searches by MDCodeID.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' The order matters. PermissionString must be loaded before SetThisFormPermissions.
        ' BTNENABLEDTRUE turns the toolbar on, permissions then switch buttons off, and
        ' ArchiveFiles has the last word. Swapping these steps would re-enable buttons the user is
        ' not allowed to use.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calls the selection handler directly so the fields show whatever item LisBSearch holds
        ' after FillCom.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every GroupBox: new Left = group width − (Left + Width). For
    ''' example, in a 400-wide group a control at Left 20 with Width 100 moves to Left 280. Only one
    ''' level is moved, and controls outside GroupBoxes stay where they are.
    ''' </summary>
    Public Sub flipflop()

        For Each c As Control In Me.Controls
            If TypeOf (c) Is GroupBox Then
                For Each x As Control In c.Controls
                    With x
                        .Location = New Point(Val(c.Width - (x.Left + x.Width)), x.Top)
                    End With
                Next
            End If

        Next

    End Sub
    ''' <summary>
    ''' When FYear is True the editing buttons stay off whatever the permissions say; Print and Exit
    ''' are not touched.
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

    Private ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Each button's Enabled value is overwritten with the permission result, so this must run
    ''' after BTNENABLEDTRUE. Undo and Save are left as they are.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 647)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 648)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 649)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 650)
    End Sub


    ''' <summary>
    ''' The list's value member is MDCode and its display column depends on the language; for any
    ''' other language the list is not refilled.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "18", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "18", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Reaches TextBox and ComboBox controls on the form and one level inside containers; controls
    ''' nested deeper keep their text. Clearing a TextBox fires its TextChanged handler.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each CTL In Controls
            With CTL
                If TypeOf CTL Is TextBox Or TypeOf CTL Is ComboBox Then
                    CTL.Text = ""
                End If
            End With
            For Each t As Control In CTL.Controls
                If TypeOf t Is TextBox Or TypeOf t Is ComboBox Then
                    With t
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
    ''' X = False makes the next Save insert. TxtUnitID gets a value computed over the whole
    ''' MainData table, while the TxtUnitNo request also passes MFrmValue and 18.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 18)
        TxtUnitArb.Focus()
    End Sub

    ''' <summary>
    ''' Recurses before testing each control, so the whole control tree is reached and a disabled
    ''' Panel also disables its contents. TxtSearch and CmbSearch are re-enabled at every recursion
    ''' level, so searching still works in browse mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)

        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                TryCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                TryCast(ctl, ComboBox).Enabled = False
            End If

            If TypeOf ctl Is Panel Then
                TryCast(ctl, Panel).Enabled = False

            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox that unlocks the whole tree for editing.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)

        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                TryCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                TryCast(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                TryCast(ctl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: fields locked, list usable, Save and Undo off.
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
    ''' Edit mode. LisBSearch is disabled because a selection change calls ShowBranches, which would
    ''' overwrite the fields being edited.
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
    ''' Nothing is written unless Validations passes; X then picks insert (after New) or update
    ''' (after Edit).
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
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Starts True. BTNADDRECORD sets it to False and BTNUPDATERECORD sets it to True.
    ''' </summary>
    Private X As Boolean = True

    ''' <summary>
    ''' Fills a blank name from the other language so both name columns get a value. For example,
    ''' under ar-Sa with the English box blank, the Arabic text is copied into it.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text

        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text

        End If

    End Sub

    ''' <summary>
    ''' Checks run in this order: number present; name in the current language present; on insert,
    ''' number not already used under MFrmValue 18; then a name clash. Each failure shows a message
    ''' and focuses the offending box. The counts come back as strings and are compared with "0".
    ''' </summary>
    Public Function Validations() As Boolean
        ' Runs first so the other-language name is already filled when the clash checks run.
        Call TestLanguege()
        Dim IsValid As Boolean = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            IsValid = False

        Else

            If currentLanguage = "ar-Sa" Then
                If TxtUnitArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    IsValid = False
                    Return IsValid
                End If
            ElseIf currentLanguage = "en-Us" Then

                If TxtUnitEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    IsValid = False
                    Return IsValid
                End If

            End If

            ' Only on insert; an update keeps the record's own number, which would otherwise count
            ' as taken.
            If X = False Then
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "18") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    IsValid = False
                    Return IsValid
                End If
            End If

            If currentLanguage = "ar-Sa" Then
                ' Besides the name, the call receives the MDCodeID column and TxtUnitNo; any
                ' result other than "0" is treated as a name clash.
                If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "18", "MDCodeID", TxtUnitNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    IsValid = False
                End If

            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "18", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    IsValid = False

                End If
            End If
        End If
        Return IsValid

    End Function

    ''' <summary>
    ''' The connection is opened before the Try. If Open fails, the exception leaves this method.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim con As New SqlConnection()
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = con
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

            ' Values are assigned by position, so they must stay in the same order as the Add
            ' calls above. Int parameters receive the text of TxtUnitID and TxtUnitNo.
            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            cmd.Parameters(5).Value = 18
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text
            ' If the procedure suppresses row counts, ExecuteNonQuery returns -1 and the form
            ' stays in edit mode.
            Dim MyInt As Integer = cmd.ExecuteNonQuery
            ' The log entry is written before MyInt is checked, with action code 0; the update
            ' uses 1 and the delete uses 2.
            Clsmain.SaveAllTransfer("إضافة لون الصنف", 214, 0, TxtUnitNo.Text, 0)
            ' Only a positive row count returns the form to browse mode and refreshes the list.
            ' Any exception is caught with no message, leaving the form in edit mode.
            If MyInt > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        con.Close()
    End Sub

    ''' <summary>
    ''' Same parameter list and value order as SAVERECORD, sent to the update procedure instead.
    ''' </summary>
    Public Sub UPDATERECORD()


        Dim con As New SqlConnection()
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = con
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
            cmd.Parameters(5).Value = 18
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text
            Dim MyInt As Integer = cmd.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل لون الصنف", 214, 1, TxtUnitNo.Text, 0)
            If MyInt > 0 Then
                TxtUnitNo.ReadOnly = True

                BTNENABLEDTRUE()
                ' FillCom resets the selection, so the old index is saved and put back. Putting it
                ' back fires SelectedIndexChanged and reloads the fields. The index is restored,
                ' not the MDCode, so the row shown depends on the list order after the refill.
                Dim WasIndex = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = WasIndex

            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        con.Close()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()

    End Sub
    ''' <summary>
    ''' Needs a loaded record. Without permission 581 the PIN dialog must end with P not equal to 0,
    ''' otherwise editing is cancelled.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))

        Else

            If ClsPer.HasPermission(PermissionString, 581) Then

            Else
                Dim FrmPass As New Classes.FrmConfimPasswordPIN
                FrmPass.ShowDialog()
                If FrmPass.P = 0 Then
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
    ''' Throws away the edits by reloading the selected record from the database.
    ''' </summary>
    Public Sub BTNUNDORECORD()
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
    ''' Each function key acts only while its toolbar button is enabled, so modes and permissions
    ''' apply to the shortcuts too. Enter is turned into Tab. The function returns Nothing, which is
    ''' False, so normal key processing still follows.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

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
    ''' Deletes by MDCodeID and MFrmValue 18, whereas records are loaded by MDCode. It uses the same
    ''' permission 581 or PIN gate as editing.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))

        Else
            Dim result As String
            result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            ' 6 is DialogResult.Yes; the result is held in a String and converted back for the
            ' comparison.
            If result = 6 Then
                If ClsPer.HasPermission(PermissionString, 581) Then

                Else
                    Dim FrmPass As New Classes.FrmConfimPasswordPIN
                    FrmPass.ShowDialog()
                    If FrmPass.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim con As New SqlConnection()
                con.ConnectionString = SqlConstring
                con.Open()
                Dim cmd As New SqlCommand()
                cmd.Connection = con
                cmd.CommandType = CommandType.Text
                Try


                    cmd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=18"
                    cmd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                    Dim MyInt2 As Integer = cmd.ExecuteNonQuery
                    Clsmain.SaveAllTransfer("حذف لون الصنف", 214, 2, TxtUnitNo.Text, 0)
                    ' On success the fields are cleared and the list refilled; a failure shows the
                    ' NotDeleteN message instead.
                    If MyInt2 > 0 Then
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                con.Close()
            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Exceptions are caught silently, for example when the list has no selection.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try

            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads only the first matching row. If none is found, the fields keep their previous text.
    ''' The reader is closed before the connection.
    ''' </summary>
    Function ShowBranches(ValueID As String)
        Try
            Dim sqlcon As New SqlConnection
            sqlcon.ConnectionString = SqlConstring
            Dim sqlCmd As New SqlCommand
            sqlCmd.Connection = sqlcon
            sqlcon.Open()
            sqlCmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=18"
            sqlCmd.Parameters.AddWithValue("@MDCode", ValueID)
            Dim Reader As SqlDataReader
            Reader = sqlCmd.ExecuteReader
            If Reader.Read Then
                TxtUnitID.Text = Reader.Item("MDCode").ToString
                TxtUnitNo.Text = Reader.Item("MDCodeID").ToString
                TxtUnitArb.Text = Reader.Item("MName").ToString
                TxtUnitEng.Text = Reader.Item("MNameEng").ToString
                TxtUnitNotes.Text = Reader.Item("MNotes").ToString

            End If
            Reader.Close()
            sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Re-queries the list on every keystroke, using the same field choice as the print query.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 18, LisBSearch)

        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 18, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 18, LisBSearch)

            End If
        End If


    End Sub
    ''' <summary>
    ''' Allows digits plus NUL (0), Backspace (8) and Enter (13); any other key press is discarded.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUnitNo.KeyPress

        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 _
        AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True

        End If


    End Sub

    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds the report query with the same filters as the live search, against ViewMainData.
    ''' Apostrophes are doubled, so a search for O'Neil becomes O''Neil inside the N'...%' literal.
    ''' An empty search box prints every MFrmValue 18 row.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim sqlStr As String = ""
            Dim rptDoc As New Reports.DSReport
            Dim SearchText As String = TxtSearch.Text.Replace("'", "''")

            If TxtSearch.Text = "" Then
                sqlStr = "Select * from ViewMainData where MFrmValue=18"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    sqlStr = "Select * from ViewMainData where MFrmValue=18 and MDCodeID  like N'" & SearchText & "%'"

                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        sqlStr = "Select * from ViewMainData where MFrmValue=18 and MName  like N'" & SearchText & "%'"

                    ElseIf currentLanguage = "en-Us" Then
                        sqlStr = "Select * from ViewMainData where MFrmValue=18 and MNameEng  like N'" & SearchText & "%'"

                    End If
                End If
            End If

            ' The report file is taken from the application folder and chosen by language; under
            ' any other language IPath stays empty.
            Dim IPath As String = ""

            If currentLanguage = "ar-Sa" Then
                IPath = Application.StartupPath & "\ColorData.rpt"
            ElseIf currentLanguage = "en-Us" Then
                IPath = Application.StartupPath & "\ColorDataEng.rpt"
            End If
            ' This local variable hides the form's Clsmain field for the rest of the method.
            Dim Clsmain As New Reports.ClsReport

            Call Clsmain.SetvaluesForReport(sqlStr, rptDoc, IPath, "ViewMainData")
            Dim FrmPrvS As New Reports.FrmMainReport
            FrmPrvS.Show()
        Catch ex As Exception


        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard to Arabic input while the Arabic name has focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")

    End Sub

    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard to English input while the English name has focus.
    ''' </summary>
    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")

    End Sub

    Private Sub TxtUnitEng_TextChanged_1(sender As Object, e As EventArgs) Handles TxtUnitEng.TextChanged

    End Sub
End Class
