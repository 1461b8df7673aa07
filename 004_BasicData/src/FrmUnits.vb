' Maintains the MainData rows whose MFrmValue is 1 through a Windows form. A list box, filled by
' FillCom or by the search box, drives ShowBranches, which loads the selected row into the text
' boxes. The buttons, or their function keys in ProcessCmdKey, switch the form between a browsing
' state and an editing state. The field X records which edit path is open, so Save calls either
' the insert or the update stored procedure. Insert, update and delete each log through
' SaveAllTransfer once the command has run, and refill the list when rows changed. Because Option
' Compare Text is set, the currentLanguage string tests ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmUnits
    ' **********
    Dim Clsmain As New ClsClasses()
    '
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions()
    '
    Private Sub FrmUnits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            ' For English, each GroupBox's direct children are mirrored left to right.
            flipflop()
        End If
        ' Index 1 selects name search in TxtSearch_TextChanged. The Load steps that follow must
        ' keep their order: BTNENABLEDTRUE turns on every button, SetThisFormPermissions then
        ' turns some off, and ArchiveFiles overrides both. Last, the list handler is called by
        ' hand so the first selected row is shown.
        CmbSearch.SelectedIndex = 1
        '
        FillCom()
        '
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        '
        BTNENABLEDTRUE()
        '
        SetThisFormPermissions()
        '
        ArchiveFiles()
        '
        LisBSearch_SelectedIndexChanged(sender, e)
        '
    End Sub
    '
    Public Sub flipflop()
        Dim c As Control
        For Each c In Me.Controls
            If TypeOf c Is GroupBox Then
                For Each i As Control In c.Controls
                    With i
                        ' The mirrored Left is the group width minus the control's right edge. For
                        ' example, a group 400 wide with a control at Left 10, Width 100 gives a
                        ' new Left of 290. Controls nested deeper, or outside any GroupBox, keep
                        ' their places.
                        .Location = New Point(Val(c.Width - (i.Left + i.Width)), i.Top)
                    End With
                Next
            End If
        Next
    End Sub
    '
    Public Sub ArchiveFiles()
        ' When FYear is True, every editing button is disabled whatever the permissions say,
        ' because this runs after SetThisFormPermissions. Print and Exit keep their earlier state.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    '
    Private Sub SetThisFormPermissions()
        ' Each button is enabled only if PermissionString contains its code. Edit and Delete still
        ' make their own check of code 581 when clicked.
        BtnNew.Enabled = (ClsPer.HasPermission(PermissionString, 117))
        BtnEdit.Enabled = (ClsPer.HasPermission(PermissionString, 118))
        BtnDelete.Enabled = (ClsPer.HasPermission(PermissionString, 119))
        BtnPrint.Enabled = (ClsPer.HasPermission(PermissionString, 120))
    End Sub
    '
    Public Sub FillCom()
        ' Only the display column changes with language. Any other language value leaves the list
        ' as it was.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", LisBSearch)
        End If
    End Sub
    '
    Private Sub CLEARDATA()
        '
        For Each Ctrl As Object In Me.Controls
            ' Clears text boxes and combo boxes on the form and one level inside containers.
            ' Controls nested two or more levels deep keep their text.
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Then
                Ctrl.Text = ""
            End If
            For Each co As Control In Ctrl.Controls
                If TypeOf co Is TextBox Or TypeOf co Is ComboBox Then
                    co.Text = ""
                End If
            Next
        Next
    End Sub
    '
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    '
    Public Sub BTNADDRECORD()
        '
        X = False
        '
        CLEARDATA()
        '
        BtnEnableFalse()
        '
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        ' Both keys come from helper queries: the ID over the whole table, the number over the
        ' MFrmValue 1 rows only. SAVERECORD later sends them as MDCode and MDCodeID.
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 1)
        ' Focusing the Arabic box also switches the keyboard layout to Arabic through its GotFocus
        ' handler.
        TxtUnitArb.Focus()
    End Sub
    '
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses depth first through every descendant and disables text boxes, combo boxes and
        ' panels. The two search controls are re-enabled at the end of every call, so searching
        ' stays possible while browsing.
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is Panel Then
                CType(ctrl, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    '
    Public Sub EnableTrueTextBox(ByVal root As Control)
        ' Mirror of EnableFalseTextBox that enables the same kinds of control at every depth.
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf ctrl Is Panel Then
                CType(ctrl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    '
    Private Sub BTNENABLEDTRUE()
        '
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        ' Browse state: the list can change the selection, and the input fields are locked.
        LisBSearch.Enabled = True
        '
        EnableFalseTextBox(Me)
    End Sub
    '
    Private Sub BtnEnableFalse()
        '
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        ' The list is locked while editing, because a change of selection would run ShowBranches
        ' and overwrite the fields being edited. Exit is disabled too, so Escape cannot close the
        ' form mid-edit.
        LisBSearch.Enabled = False
        '
        EnableTrueTextBox(Me)
    End Sub
    '
    Private Sub BTNSAVEANDUPDATERECORD()
        '
        If Validations() = True Then
            ' New records, with X False, are inserted. Records opened with Edit, with X True, are
            ' updated.
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    '
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    '
    Public Sub TestLanguege()
        ' Copies the name in the UI language into the other-language box when that box is blank or
        ' whitespace. For example, in Arabic with an empty English box, the English name becomes
        ' the Arabic one before the checks and the save read it.
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    '
    Public Function Validations() As Boolean
        ' Each early Exit Function returns the function's default value, False. The name-duplicate
        ' checks at the end set FlagData instead, so both of their messages can show only one at a
        ' time, before False is returned.
        Dim FlagData As Boolean = True
        '
        '
        TestLanguege()
        '
        If TxtUnitNo.Text = "" Then
            ' The number is required for both add and edit.
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            FlagData = False
            Exit Function
        End If
        '
        If currentLanguage = "ar-Sa" Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                FlagData = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                FlagData = False
                Exit Function
            End If
        End If
        '
        If X = False Then
            ' Only for new records: the helper's count of rows with this MDCodeID among the
            ' MFrmValue 1 rows must come back as the string "0". Anything else rejects the number.
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", 1) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                FlagData = False
                Exit Function
            End If
        End If
        '
        If currentLanguage = "ar-Sa" Then
            ' The name is checked together with the current MDCodeID, and any result other than
            ' "0" rejects the name. Only the name box for the UI language is checked.
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", 1, "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                FlagData = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", 1, "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                FlagData = False
            End If
        End If
        '
        Return FlagData
    End Function
    '
    Public Sub SAVERECORD()
        '
        Dim ConnSave As SqlConnection
        Dim CommSave As SqlCommand
        '
        ConnSave = New SqlConnection

        ' The connection opens before the Try, so a failed Open leaves this method as an
        ' exception. Errors inside the Try are caught without a message, and the form stays in the
        ' editing state.
        ConnSave.ConnectionString = SqlConstring
        ConnSave.Open()

        CommSave = New SqlCommand
        CommSave.Connection = ConnSave
        CommSave.CommandType = CommandType.StoredProcedure

        Try
            '@MDCode, @MDCodeID, @MBranchID, @MName, @MNotes, @MFrmValue, @MAccID, @MNameEng
            CommSave.CommandText = "Insert_MainDataBasic"
            ' Parameters are read back by position below, so the order of these Add calls must
            ' match indexes 0 to 7.
            CommSave.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            '
            CommSave.Parameters(0).Value = TxtUnitID.Text
            ' Text values go into Int parameters and are converted when the command runs. The
            ' KeyPress filter on TxtUnitNo keeps that box to digits.
            CommSave.Parameters(1).Value = TxtUnitNo.Text
            CommSave.Parameters(2).Value = BranchID
            CommSave.Parameters(3).Value = TxtUnitArb.Text
            CommSave.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is always 1, which ties the row to this form's filters. MAccID is always
            ' 0.
            CommSave.Parameters(5).Value = 1
            CommSave.Parameters(6).Value = 0
            CommSave.Parameters(7).Value = TxtUnitEng.Text
            '
            Dim rowsAffected As Integer
            rowsAffected = CommSave.ExecuteNonQuery

            ' Logging runs whenever ExecuteNonQuery returns, even with zero rows. The third
            ' argument is 0 here, 1 in UPDATERECORD and 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("إضافة وحده", 3, 0, TxtUnitNo.Text, 0)

            ' Only a positive row count returns the form to browsing and refreshes the list.
            ' Otherwise the editing state remains.
            If rowsAffected > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                '
                FillCom()
            End If
        Catch ex As Exception
        End Try
        ' These run after the Try, so they also run when an exception was caught.
        CommSave.Dispose()
        ConnSave.Close()
    End Sub
    '
    Public Sub UPDATERECORD()
        '
        Dim ConnSave As SqlConnection
        Dim CommSave As SqlCommand
        '
        ConnSave = New SqlConnection
        '
        ConnSave.ConnectionString = SqlConstring
        ConnSave.Open()
        '
        CommSave = New SqlCommand
        CommSave.Connection = ConnSave
        CommSave.CommandType = CommandType.StoredProcedure
        '
        Try
            ' Sends the same eight values as the insert. Which row changes is up to the stored
            ' procedure's use of the keys.
            CommSave.CommandText = "Update_MainDataBasic"
            CommSave.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            CommSave.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            '
            CommSave.Parameters(0).Value = TxtUnitID.Text
            CommSave.Parameters(1).Value = TxtUnitNo.Text
            CommSave.Parameters(2).Value = BranchID
            CommSave.Parameters(3).Value = TxtUnitArb.Text
            CommSave.Parameters(4).Value = TxtUnitNotes.Text
            CommSave.Parameters(5).Value = 1
            CommSave.Parameters(6).Value = 0
            CommSave.Parameters(7).Value = TxtUnitEng.Text
            '
            Dim rowsAffected As Integer
            rowsAffected = CommSave.ExecuteNonQuery
            '
            Clsmain.SaveAllTransfer("تعديل وحدة", 3, 1, TxtUnitNo.Text, 0)
            '
            If rowsAffected > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' The index, not the value, is restored after the refill. Setting it raises
                ' SelectedIndexChanged, so ShowBranches reloads whatever row now sits at that
                ' position.
                Dim SelIndx As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = SelIndx
            End If
        Catch ex As Exception
        End Try
        CommSave.Dispose()
        ConnSave.Close()
    End Sub
    '
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    '
    Public Sub BTNUPDATERECORD()
        '
        If TxtUnitNo.Text = "" Then
            ' Editing needs a loaded record, and an empty number means none is shown.
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        '' Check Permision
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            ' Users without code 581 must pass the modal PIN dialog. A P of 0 cancels before X or
            ' the buttons change.
            Dim frm As New FrmConfimPasswordPIN
            frm.ShowDialog()
            If frm.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        '
        BtnEnableFalse()
    End Sub
    '
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    '
    Public Sub BTNUNDORECORD()
        '
        BTNENABLEDTRUE()
        '
        TxtUnitNo.ReadOnly = True
        ' Discards the edits by reloading the row behind the list's current value. After a
        ' cancelled New, this brings back the previously selected row.
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    '
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    '
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    '
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Enter moves focus like Tab. No value is ever assigned, so the function returns False,
        ' and every key also goes on to normal processing.
        If (keyData = Keys.Enter) Then
            '
            SendKeys.Send("{TAB}")
            '
        End If

        ' Each shortcut acts only while its button is enabled, so keys follow the same state and
        ' permission rules as the mouse.
        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            End If
        End If
        '
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        '
        If (keyData = Keys.F2) Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            End If
        End If
        '
        If (keyData = Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            End If
        End If
        '
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            End If
        End If
        '
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        '
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
        '
    End Function
    '
    Public Sub DELETEDRECORD()
        '
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            Dim MsgDel As String
            ' The dialog result is held in a String and compared with vbYes. Any other answer
            ' skips the delete.
            MsgDel = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If MsgDel = vbYes Then
                '' Check Permision
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    ' The same PIN rule as Edit applies after the user confirms.
                    Dim frm As New FrmConfimPasswordPIN
                    frm.ShowDialog()
                    If frm.P = 0 Then
                        Exit Sub
                    End If
                End If

                Dim ConnDelete As SqlConnection
                Dim CommDelete As SqlCommand
                '
                ConnDelete = New SqlConnection

                ConnDelete.ConnectionString = SqlConstring
                ConnDelete.Open()

                CommDelete = New SqlCommand
                CommDelete.Connection = ConnDelete
                CommDelete.CommandType = CommandType.Text
                Try
                    ' Removes every MFrmValue 1 row with this number, not only the row loaded by
                    ' MDCode.
                    CommDelete.CommandText = "Delete from dbo.MainData  " & _
                           " where  MDCodeID =@MDCodeID And MFrmValue=1"
                    CommDelete.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                    Dim rowsAffected As Integer
                    rowsAffected = CommDelete.ExecuteNonQuery()
                    '
                    Clsmain.SaveAllTransfer("حذف وحدة", 3, 2, TxtUnitNo.Text, 0)
                    '
                    If rowsAffected > 0 Then
                        '
                        CLEARDATA()
                        '
                        FillCom()
                    End If
                Catch ex As Exception
                    ' Any failure in the Try, including the log call, shows this message. After a
                    ' success, the fields are cleared and the list is refilled while the form
                    ' stays in browse state.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                CommDelete.Dispose()
                ConnDelete.Close()
            Else
            End If
        End If
    End Sub
    '
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        '
        Try
            ' This also fires while the list is being filled, and any error there is swallowed.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    '
    Public Function ShowBranches(ByVal ValueID As String)
        '
        Try
            Dim ConnFill As New SqlConnection
            ConnFill.ConnectionString = SqlConstring
            Dim CommFill As New SqlCommand
            CommFill.Connection = ConnFill

            ConnFill.Open()
            ' The lookup uses MDCode, the list's value member, not the visible number. Only the
            ' first row is read, and if none matches, the fields keep their old text.
            CommFill.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=1"
            CommFill.Parameters.AddWithValue("@MDCode", ValueID)
            Dim DReadFill As SqlDataReader
            DReadFill = CommFill.ExecuteReader
            If DReadFill.Read Then
                TxtUnitID.Text = DReadFill.Item("MDCode").ToString
                TxtUnitNo.Text = DReadFill.Item("MDCodeID").ToString
                TxtUnitArb.Text = DReadFill.Item("MName").ToString
                TxtUnitEng.Text = DReadFill.Item("MNameEng").ToString
                TxtUnitNotes.Text = DReadFill.Item("MNotes").ToString
            End If
            DReadFill.Close()
            ConnFill.Close()
        Catch ex As Exception
        End Try
    End Function
    '
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Index 0 searches the number column, and index 1 searches the name column for the UI
        ' language. Each refills LisBSearch with the matches.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 1, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 1, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 1, LisBSearch)
            End If
        End If
    End Sub
    '
    Private Sub TxtUnitNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through digits, Enter (13), NUL (0) and Backspace (8), and drops every other typed
        ' character.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    '
    Private Sub TxtUnitNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged
    End Sub
    '
    ' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%% P R I N T VOUCHAR %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    '
    Public Function BTNPRINTED()
        '
        Try
            ' The report query mirrors the current search: all rows when the search is empty,
            ' otherwise a prefix LIKE on the number or on the language's name.
            Dim SqlstringBilling As String = ""
            Dim Dsbilling As New Reports.DSReport
            '
            If TxtSearch.Text = "" Then
                SqlstringBilling = "Select * from ViewMainData where MFrmValue=1"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    ' Single quotes are doubled so they stay inside the literal. For example, ab'c
                    ' becomes LIKE N'ab''c%'.
                    SqlstringBilling = "Select * from ViewMainData where MFrmValue=1 and MDCodeID  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        SqlstringBilling = "Select * from ViewMainData where MFrmValue=1 and MName  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        SqlstringBilling = "Select * from ViewMainData where MFrmValue=1 and MNameEng  like N'" + TxtSearch.Text.Replace("'", "''") + "%'"
                    End If
                End If
            End If
            '
            Dim reportpath As String = ""

            ' The report file is picked by language from the application's startup folder.
            If currentLanguage = "ar-Sa" Then
                reportpath = Application.StartupPath & "\Units.rpt"
            ElseIf currentLanguage = "en-Us" Then
                reportpath = Application.StartupPath & "\UnitsEng.rpt"
            End If

            Dim Clsrep As New Reports.ClsReport
            ' The query, dataset, report path and table name are handed over before the report
            ' form is opened non-modally. Any error in this method closes nothing and shows no
            ' message.
            Clsrep.SetvaluesForReport(SqlstringBilling, Dsbilling, reportpath, "ViewMainData")
            Dim Frmrepbillno As New Reports.FrmMainReport
            Frmrepbillno.Show()
            '
        Catch ex As Exception
        End Try
    End Function
    '
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Each name box switches the keyboard layout to its own language on focus.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged
    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
    '
End Class
