' Maintains the records of table MainData whose MFrmValue is 7: a list box shows them, the
' selected one is loaded into text boxes, and the user can add, edit, delete, search or print
' them. The form moves between a browse mode (BTNENABLEDTRUE) and an editing mode
' (BtnEnableFalse). Field X records whether Save should insert (after New) or update (after Edit).
' Saving runs Validations first and then calls the Insert_MainDataBasic or Update_MainDataBasic
' stored procedure, while Delete runs a parameterized DELETE. ProcessCmdKey maps function keys
' onto the same routines, and each key works only when its button is enabled.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes

Public Class FrmGroupsCustomer
    ''' <summary>
    ''' All list filling, lookups, counts, message text and SaveAllTransfer logging on this form go
    ''' through this one instance.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Set to False by BTNADDRECORD and to True by BTNUPDATERECORD. BTNSAVEANDUPDATERECORD and the
    ''' duplicate-number check in Validations branch on it, so it must be set before Save is
    ''' enabled.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Order matters. BTNENABLEDTRUE switches every button on, SetThisFormPermissions then narrows
    ''' New/Edit/Delete/Print, and ArchiveFiles disables editing when FYear is set. Running
    ''' BTNENABLEDTRUE last would undo both.
    ''' </summary>
    Private Sub FrmGroupsCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Option Compare Text makes these comparisons case-insensitive, so "ar-SA" also matches.
        ' The Arabic branch keeps the designed layout, and any other language value neither
        ' mirrors nor fails.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 makes TxtSearch_TextChanged search by name rather than by number.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be loaded here, before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the handler directly loads the row for whatever item FillCom left selected, so
        ' the fields are filled on open.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub


    ''' <summary>
    ''' Mirrors controls horizontally inside each GroupBox for left-to-right layout. For example,
    ''' with a box 400 wide and a control at Left 20, Width 100, the new Left is 400 - (20 + 100) =
    ''' 280.
    ''' </summary>
    Sub flipflop()
        ' Only direct children of GroupBoxes placed directly on the form are moved. Controls on
        ' the form itself, or nested deeper, keep their positions.
        For Each GBox As Control In Me.Controls
            If TypeOf GBox Is GroupBox Then
                For Each cnt As Control In GBox.Controls
                    With cnt
                        .Location = New Point(Val(GBox.Width - (cnt.Left + cnt.Width)), cnt.Top)
                    End With
                Next cnt
            End If
        Next GBox
    End Sub


    ''' <summary>
    ''' When the global FYear is True, this turns off every editing button whatever the permissions
    ''' allowed. Print and Exit stay as they were.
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
    ''' Each button's state comes straight from HasPermission for its code. This overrides the True
    ''' values set by BTNENABLEDTRUE, and Save, Undo and Exit are left alone.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 362)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 363)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 364)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 365)

    End Sub
    ''' <summary>
    ''' Fills LisBSearch with the MFrmValue 7 rows, showing the Arabic or English name column.
    ''' MDCode is passed as the key column, and ShowBranches later looks it up through
    ''' SelectedValue.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "7", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "7", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Empties TextBoxes and ComboBoxes directly on the form and one level inside each container.
    ''' Controls nested two or more levels deep keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim TXT As Object
        Dim XTXT As Object
        For Each TXT In Me.Controls
            XTXT = TXT
            If TypeOf TXT Is TextBox Or TypeOf TXT Is ComboBox Then
                TXT.Text = ""
            End If
            With XTXT
                For Each cnt As Control In TXT.Controls
                    If TypeOf cnt Is TextBox Or TypeOf cnt Is ComboBox Then
                        With cnt
                            .Text = ""
                        End With
                    End If
                Next cnt
            End With
        Next TXT
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Clearing must come before the numbers are generated, otherwise CLEARDATA would wipe them.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' TxtUnitID is filled from MaxRecord2 over MDCode with no filter. TxtUnitNo uses
        ' MaxRecord4 limited by MFrmValue 7, so the two numbers are computed over different row
        ' sets.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 7)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses before testing each control, so inputs at any depth are locked. The two search
    ''' controls are re-enabled afterwards so searching still works in browse mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then
                TryCast(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                TryCast(c, ComboBox).Enabled = False
            End If
            If TypeOf c Is Panel Then
                TryCast(c, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox that unlocks every TextBox, ComboBox and Panel at any depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls

            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then
                TryCast(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                TryCast(c, ComboBox).Enabled = True
            End If
            If TypeOf c Is Panel Then
                TryCast(c, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: Save and Undo are off, and every other action button is switched on without
    ''' consulting permissions. Inputs are locked so a loaded record can only be viewed.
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
    ''' Editing mode: the list is disabled so a selection change cannot run ShowBranches over
    ''' unsaved input. Exit is disabled so the form cannot be closed mid-edit with the buttons.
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
    ''' Nothing is written unless Validations returns True.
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
    ''' Copies the name in the current language into the other language's field when that field is
    ''' blank. For example, under ar-Sa with TxtUnitEng empty, TxtUnitEng receives TxtUnitArb's text
    ''' before saving.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: number present, name in the current language present, number unused
    ''' (insert only), then name unused, passing TxtUnitNo alongside the name. The first failure
    ''' shows a message, focuses the field and returns False, and otherwise the initial True stands.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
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
                ' The count comes back as a string, and any value other than "0" rejects the new
                ' number.
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "7") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Return False
                End If
            End If
            If currentLanguage = "ar-Sa" Then
                ' This name check runs for both insert and update.
                If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "7", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "7", "MDCodeID", TxtUnitNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Return False
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Values are assigned by position, so the Add order of the eight parameters must match the
    ''' indexes 0 to 7 below. MFrmValue is fixed at 7 and MAccID at 0. The form returns to browse
    ''' mode only when at least one row was affected.
    ''' </summary>
    Sub SAVERECORD()
        Dim SQLConn2 As New SqlConnection
        SQLConn2.ConnectionString = SqlConstring
        SQLConn2.Open()
        Dim SQLCommand As New SqlCommand
        SQLCommand.Connection = SQLConn2
        SQLCommand.CommandType = CommandType.StoredProcedure
        Try
            SQLCommand.CommandText = "Insert_MainDataBasic"
            SQLCommand.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCommand.Parameters(0).Value() = TxtUnitID.Text
            SQLCommand.Parameters(1).Value() = TxtUnitNo.Text
            SQLCommand.Parameters(2).Value() = BranchID
            SQLCommand.Parameters(3).Value() = TxtUnitArb.Text
            SQLCommand.Parameters(4).Value() = TxtUnitNotes.Text
            SQLCommand.Parameters(5).Value() = 7
            SQLCommand.Parameters(6).Value() = 0
            SQLCommand.Parameters(7).Value() = TxtUnitEng.Text
            Dim rowAffect As Integer = SQLCommand.ExecuteNonQuery()
            ' The third argument is 0 here, 1 in UPDATERECORD and 2 in DELETEDRECORD, with the
            ' same 62 and record number. The call is made before rowAffect is checked.
            Clsmain.SaveAllTransfer("إضافة مجموعة عميل", 62, 0, TxtUnitNo.Text, 0)
            If rowAffect > 0 Then
                ' Locks the number field after a successful write.
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()

            End If
        Catch ex As Exception
        End Try
        SQLCommand.Dispose()
        SQLConn2.Close()

    End Sub
    ''' <summary>
    ''' Sends the same eight parameters as SAVERECORD, keyed by the MDCode and MDCodeID that
    ''' ShowBranches loaded into TxtUnitID and TxtUnitNo.
    ''' </summary>
    Sub UPDATERECORD()

        Dim SQLConn2 As New SqlConnection
        SQLConn2.ConnectionString = SqlConstring
        SQLConn2.Open()
        Dim SQLCommand As New SqlCommand
        SQLCommand.Connection = SQLConn2
        SQLCommand.CommandType = CommandType.StoredProcedure
        Try
            SQLCommand.CommandText = "Update_MainDataBasic"
            SQLCommand.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCommand.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCommand.Parameters(0).Value() = TxtUnitID.Text
            SQLCommand.Parameters(1).Value() = TxtUnitNo.Text
            SQLCommand.Parameters(2).Value() = BranchID
            SQLCommand.Parameters(3).Value() = TxtUnitArb.Text
            SQLCommand.Parameters(4).Value() = TxtUnitNotes.Text
            SQLCommand.Parameters(5).Value() = 7
            SQLCommand.Parameters(6).Value() = 0
            SQLCommand.Parameters(7).Value() = TxtUnitEng.Text

            Dim rowAffect As Integer = SQLCommand.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مجموعة عميل", 62, 1, TxtUnitNo.Text, 0)
            If rowAffect > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom repopulates the list, so the index is captured first and reapplied.
                ' Reassigning it can raise SelectedIndexChanged, which reloads the saved row
                ' through ShowBranches.
                Dim IndexList As Integer = LisBSearch.SelectedIndex


                FillCom()
                LisBSearch.SelectedIndex = IndexList
            End If
        Catch ex As Exception
        End Try
        SQLCommand.Dispose()
        SQLConn2.Close()

    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Needs a loaded record number. Without permission 581, the PIN dialog is shown modally, and a
    ''' P of 0 leaves the form in browse mode.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        'check Permession
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim Frmconfirm As New FrmConfimPasswordPIN
            Frmconfirm.ShowDialog()
            If Frmconfirm.P = 0 Then
                Exit Sub
            End If
        End If

        X = True
        BtnEnableFalse()
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Returns to browse mode and discards unsaved input by reloading the list's selected row from
    ''' the database, including after New.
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
    ''' Enter is turned into Tab so it moves focus between fields. Each function key runs its
    ''' routine only when the matching button is enabled, so shortcuts follow the same mode and
    ''' permission state. No value is assigned, so the Boolean result is False.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = (Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = (Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = (Keys.F2) Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If
        If keyData = (Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = (Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = (Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = (Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If

    End Function

    ''' <summary>
    ''' Asks for confirmation first, then applies the permission 581 / PIN check, then deletes by
    ''' MDCodeID limited to MFrmValue 7. If the number field is empty, nothing is asked.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim A As String
        A = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If A = vbYes Then

            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim Frmconfirm As New FrmConfimPasswordPIN
                Frmconfirm.ShowDialog()
                If Frmconfirm.P = 0 Then
                    Exit Sub
                End If
            End If


            Dim SQLConn2 As New SqlClient.SqlConnection
            SQLConn2.ConnectionString = SqlConstring
            SQLConn2.Open()
            Dim SQLCommand As New SqlClient.SqlCommand
            SQLCommand.Connection = SQLConn2
            SQLCommand.CommandType = CommandType.Text
            Try

                ' The record number is passed as a parameter, while the MFrmValue filter is a
                ' literal, matching the 7 used everywhere else on the form.
                SQLCommand.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=7"
                SQLCommand.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim rowaffect As Integer = SQLCommand.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف مجموعة عميل", 62, 2, TxtUnitNo.Text, 0)
                ' Only a real deletion clears the fields and refreshes the list. A zero-row result
                ' leaves the screen unchanged.
                If rowaffect > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                ' Any failure while deleting, including the database refusing the row, ends up
                ' here as one generic message.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            SQLCommand.Dispose()
            SQLConn2.Close()
        Else
        End If

    End Sub
    'Show Details

    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        ' Errors from loading the selection are ignored, so a selection whose row cannot be read
        ' leaves the previous field values on screen.
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Reads only the first row matching MDCode with MFrmValue 7. If none matches, the text boxes
    ''' keep their current contents. No value is returned, so callers use it only for its effect on
    ''' the fields.
    ''' </summary>
    Function ShowBranches(ValueID As String)
        Try
            Dim Sqlconnect As New SqlClient.SqlConnection
            Sqlconnect.ConnectionString = SqlConstring
            Dim cmd2 As New SqlClient.SqlCommand
            Dim RDReder As SqlClient.SqlDataReader
            cmd2.Connection = Sqlconnect
            Sqlconnect.Open()
            cmd2.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=7"
            cmd2.Parameters.AddWithValue("@MDCode", ValueID)
            RDReder = cmd2.ExecuteReader
            If RDReder.Read Then
                TxtUnitID.Text = RDReder.Item("MDCode").ToString
                TxtUnitNo.Text = RDReder.Item("MDCodeID").ToString
                TxtUnitArb.Text = RDReder.Item("MName").ToString
                TxtUnitEng.Text = RDReder.Item("MNameEng").ToString
                TxtUnitNotes.Text = RDReder.Item("MNotes").ToString
            End If
            RDReder.Close()
            Sqlconnect.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Search mode 0 matches on MDCodeID and mode 1 on the name column for the current language.
    ''' Either way the results replace the contents of LisBSearch, keyed by MDCode as in FillCom.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 7, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 7, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 7, LisBSearch)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Allows digits plus codes 13 (Enter), 8 (Backspace) and 0. For example, "5" is accepted while
    ''' "a" or "-" is swallowed.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a report query that mirrors the current search. Quotes are doubled and the text is
    ''' prefixed with N' and followed by %, so "ab'c" becomes LIKE N'ab''c%'. An empty search prints
    ''' every MFrmValue 7 row.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SqlSearch As String = ""
            Dim ReportSet As New Reports.DSReport
            If TxtSearch.Text = "" Then
                SqlSearch = "Select * from ViewMainData where MFrmValue=7"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    SqlSearch = "Select * from ViewMainData where MFrmValue=7 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        SqlSearch = "Select * from ViewMainData where MFrmValue=7 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        SqlSearch = "Select * from ViewMainData where MFrmValue=7 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If
            Dim Path As String = ""
            ' The report file depends on the language, and for any other language Path stays
            ' empty.
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\GroupsCustomer.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\GroupsCustomerEng.rpt"

            End If
            Dim ObjReport As New Reports.ClsReport
            ObjReport.SetvaluesForReport(SqlSearch, ReportSet, Path, "ViewMainData")
            ' The report form is opened non-modally after SetvaluesForReport receives the query,
            ' dataset, file and view name.
            Dim FrmShow As New Reports.FrmMainReport
            FrmShow.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub


    ''' <summary>
    ''' Switches the keyboard layout to Arabic when the Arabic name field is entered, and the
    ''' English field does the same for English.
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
