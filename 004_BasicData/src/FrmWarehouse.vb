' Maintains warehouse records, the rows of BranchsAndWarehouse whose BWType is 1, through a form
' that switches between a browse mode and an edit mode. Load fills the list, reads the user's
' permission string and shows the selected record; picking in the list or typing a search reloads
' the fields through ShowBranches. New or Edit sets the flag X and unlocks the inputs, and Save
' runs Validations before the insert or update stored procedure. Validations also writes the
' linked account in TreeAccount, so the account changes before the warehouse row does. Keyboard
' shortcuts run the same routines as the buttons, gated by whether each button is enabled.
Option Compare Text
Imports Classes
Imports Reports
Imports System.Data.SqlClient
Public Class FrmWarehouse
    ''' <summary>
    ''' Shared helper for database lookups, list filling, messages, audit logging and account writes
    ''' used throughout the form.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag read by Validations and BTNSAVEANDUPDATERECORD: False while a new record is being
    ''' entered, True while browsing or editing an existing one. It starts True, and only
    ''' BTNADDRECORD sets it to False.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Checks numeric permission codes against PermissionString; codes 101 to 104 and 581 are used
    ''' below.
    ''' </summary>
    Dim ClsPer As New ClsPermissions
    Private Sub FrmWarehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Arabic layout is the designed default, so only English mirrors the group boxes.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            Me.flipflop()

        End If
        ' Index 1 is search by name; index 0 is search by branch number, as TxtSearch_TextChanged
        ' shows.
        CmbSearch.SelectedIndex = 1
        FillCom()

        ' PermissionString must be set before SetThisFormPermissions and the Edit and Delete
        ' checks read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The order matters: BTNENABLEDTRUE turns every button on, SetThisFormPermissions then
        ' narrows New, Edit, Delete and Print, and ArchiveFiles turns the editing buttons off for
        ' an archived year. Reversing the calls would let the broad enable undo the restrictions.
        BTNENABLEDTRUE()

        Me.SetThisFormPermissions()
        ArchiveFiles()
        ' Loads the record that is selected after FillCom bound the list, so the fields are not
        ' blank on first display.
        Me.LisBSearch_SelectedIndexChanged(sender, e)


    End Sub

    ''' <summary>
    ''' Mirrors children of top-level GroupBoxes horizontally for the left-to-right layout. Example:
    ''' in a group 400 wide, a child with Left 20 and Width 100 moves to Left 400 - 120 = 280.
    ''' Controls outside a GroupBox, or nested deeper inside one, keep their place.
    ''' </summary>
    Public Sub flipflop()

        For Each Ctrl As Control In Me.Controls
            If TypeOf (Ctrl) Is GroupBox Then
                For Each cChill As Control In Ctrl.Controls
                    With cChill
                        .Location = New Point(Val(Ctrl.Width - (cChill.Left + cChill.Width)), cChill.Top)
                    End With
                Next
            End If

        Next

    End Sub
    ''' <summary>
    ''' Called after the permission setup, so in an archived year it overrides any permission that
    ''' would have enabled editing.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Codes 101 to 104 map to New, Edit, Delete and Print. Undo, Save and Exit are left as the
    ''' mode routines set them.
    ''' </summary>
    Private Sub SetThisFormPermissions()


        Me.BtnNew.Enabled = Me.ClsPer.HasPermission(PermissionString, 101)
        Me.BtnEdit.Enabled = Me.ClsPer.HasPermission(PermissionString, 102)
        Me.BtnDelete.Enabled = Me.ClsPer.HasPermission(PermissionString, 103)

        Me.BtnPrint.Enabled = Me.ClsPer.HasPermission(PermissionString, 104)

    End Sub

    ''' <summary>
    ''' Binds LisBSearch to warehouse rows (BWType 1), showing the name column of the current
    ''' language with BWCode as the value that ShowBranches receives.
    ''' </summary>
    Public Sub FillCom()

        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "1", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "1", LisBSearch)

        End If

    End Sub


    ''' <summary>
    ''' Clears TextBox and ComboBox text at the form level and one level down, such as inside a
    ''' GroupBox. Controls nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()

        For Each CTRL As Object In Me.Controls

            If TypeOf CTRL Is TextBox Or TypeOf CTRL Is ComboBox Then
                CTRL.Text = ""
            End If

            ' The iteration variable is Object, so CTRL.Controls is a late-bound call that works
            ' because every form child is a Control.
            For Each CTRLH As Control In CTRL.Controls

                If TypeOf CTRLH Is TextBox Or TypeOf CTRLH Is ComboBox Then CTRLH.Text = ""
            Next

        Next

    End Sub


    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click

        BTNADDRECORD()


    End Sub
    ''' <summary>
    ''' Starts add mode. X is set to False first so a later Save takes the insert path and
    ''' Validations runs the duplicate number check.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()

        BtnEnableFalse()

        ' BWCode is the internal key that ShowBranches and the list use, separate from the visible
        ' branch number.
        TxtBranchID.Text = Clsmain.MaxRecord2("BranchsAndWarehouse", "BWCode")

        ' Next visible number is the highest numeric BwCodeID among warehouses plus one: with
        ' existing numbers 3 and 7 the new one is 8. With no warehouses the result depends on what
        ' MaxAccount returns for a null maximum.
        TxtBranchNo.Text = Clsmain.MaxAccount("Select max(CAST(BwCodeID AS  Int)) as D from BranchsAndWarehouse where BWType=1") + 1

        ' Finds the parent account of a warehouse account. When that lookup yields 0 the account
        ' number is left blank, and Validations later turns the blank into "0", which skips
        ' account creation.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =1)") = 0 Then
        Else
            ' Otherwise the new account number is the highest AccID under that same parent plus
            ' one, e.g. siblings up to 12045 give 12046.
            TxtAccountNo.Text = Clsmain.MaxAccount(" Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =1))") + 1
        End If

        ' Focus on the Arabic name box also switches the keyboard to Arabic through its GotFocus
        ' handler.
        TxtBranchNameArb.Focus()


    End Sub

    ''' <summary>
    ''' Recurses before checking each control, so text boxes, combo boxes and panels at any depth
    ''' are disabled. Disabling a Panel also blocks whatever sits inside it.
    ''' </summary>
    Sub EnableFalseTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is Panel Then
                DirectCast(ctrl, Panel).Enabled = False
            End If
        Next
        ' The search inputs must stay usable in browse mode, so they are turned back on after the
        ' sweep; the recursion repeats this at every level.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox that unlocks every text box, combo box and panel at any depth
    ''' for editing.
    ''' </summary>
    Sub EnableTrueTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf ctrl Is Panel Then
                DirectCast(ctrl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: record navigation, New, Edit, Delete and Print are on, Save and Undo off, and
    ''' every input field is locked.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        Me.BtnUndo.Enabled = False
        Me.BtnSave.Enabled = False
        Me.BtnNew.Enabled = True
        Me.BtnEdit.Enabled = True
        Me.BtnExit.Enabled = True
        Me.BtnDelete.Enabled = True
        Me.BtnPrint.Enabled = True

        Me.EnableFalseTextBox(Me)

        Me.LisBSearch.Enabled = True
        TxtSearch.Enabled = True

    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo act. The list is disabled so the selection cannot change and
    ''' reload fields over unsaved edits; Exit is off so the form cannot close mid-edit.
    ''' </summary>
    Private Sub BtnEnableFalse()
        Me.BtnSave.Enabled = True
        Me.BtnUndo.Enabled = True
        Me.BtnNew.Enabled = False
        Me.BtnEdit.Enabled = False
        Me.BtnExit.Enabled = False
        Me.BtnDelete.Enabled = False
        Me.BtnPrint.Enabled = False
        Me.EnableTrueTextBox(Me)
        TxtSearch.Enabled = True
        Me.LisBSearch.Enabled = False


    End Sub
    ''' <summary>
    ''' Validations may write to TreeAccount itself, so it must run before the insert or update;
    ''' when it returns False nothing is saved.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then

            If X = False Then
                Me.SAVERECORD()

            ElseIf X = True Then
                UPDATERECORD()

            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Me.BTNSAVEANDUPDATERECORD()


    End Sub
    '---------------------- Test Two Language -------------------------------
    Sub TestLanguege()
        ' Copies the name of the current language into the other language when that one is blank,
        ' so both name columns get a value. A name of only spaces counts as blank here.
        If currentLanguage = "ar-Sa" And Me.TxtBranchNameEng.Text.Trim = "" Then
            Me.TxtBranchNameEng.Text = Me.TxtBranchNameArb.Text
        ElseIf currentLanguage = "en-Us" And Me.TxtBranchNameArb.Text.Trim = "" Then
            TxtBranchNameArb.Text = TxtBranchNameEng.Text
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure with a message and focus on the
    ''' field. Exit Function leaves the Boolean result at its default, False, the same as returning
    ''' REVAL.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Dim REVAL As Boolean = True
        ' The branch number is filled by BTNADDRECORD or ShowBranches and is digit-only through
        ' TxtBranchNo_KeyPress.
        If Me.TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            Me.TxtBranchNo.Focus()
            REVAL = False
            Exit Function
        End If

        If currentLanguage = "ar-Sa" Then
            If Me.TxtBranchNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtBranchNameArb.Focus()
                REVAL = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Me.TxtBranchNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtBranchNameEng.Focus()
                REVAL = False
                Exit Function
            End If
        End If

        ' A blank account number becomes "0", which all later account checks treat as no linked
        ' account.
        If Me.TxtAccountNo.Text.ToString = "" Then
            Me.TxtAccountNo.Text = "0"
        End If

        ' The duplicate number check runs only when adding; an edit keeps its existing number.
        If X = False Then
            If Clsmain.GetCount5("BranchsAndWarehouse", "BwCodeID", Me.TxtBranchNo.Text, "BWType", "1") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtBranchNo.Focus()
                REVAL = False
                Exit Function
            End If
        End If

        If currentLanguage = "ar-Sa" Then
            ' GetCountNot7 also gets the current branch number; any count other than "0" means the
            ' name clashes and the save is refused.
            If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaName", Me.TxtBranchNameArb.Text, "BWType", "1", "BwCodeID", Me.TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtBranchNameArb.Focus()
                REVAL = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaNameEng", Me.TxtBranchNameEng.Text, "BWType", "1", "BwCodeID", Me.TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtBranchNameEng.Focus()
                REVAL = False
                Exit Function
            End If
        End If

        ' An account number other than "0" must not be linked to a different warehouse. The block
        ' below runs the same query again before writing the account.
        If Me.TxtAccountNo.Text <> "" Then

            If Me.TxtAccountNo.Text <> "0" Then

                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", Me.TxtAccountNo.Text, "BWType", "1", "BwCodeID", Me.TxtBranchNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    Me.TxtBranchNameArb.Focus()
                    REVAL = False
                    Exit Function
                End If
            End If
        End If

        If Me.TxtAccountNo.Text <> "0" Then
            If Me.TxtAccountNo.Text.ToString <> "" Then
                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", Me.TxtAccountNo.Text, "BWType", "1", "BwCodeID", Me.TxtBranchNo.Text) = "0" Then
                    ' Add mode creates the account under the parent of the account of the highest
                    ' BWAccID among warehouses. Edit mode renames the existing account. These
                    ' writes happen before the warehouse row is saved.
                    If Not X Then
                        Clsmain.SaveAcc(Me.TxtAccountNo.Text, Me.TxtBranchNameArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select Max(BWAccID) as Max from BranchsAndWarehouse where BWType =1)"), "True", "", Me.TxtBranchNameEng.Text, 0, 0)
                    Else
                        Clsmain.UpdateAcc(Me.TxtAccountNo.Text, Me.TxtBranchNameArb.Text, "", Me.TxtBranchNameEng.Text)
                    End If

                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    Me.TxtBranchNameArb.Focus()
                    REVAL = False
                    Exit Function
                End If
            End If
        End If

        Return REVAL
    End Function

    ''' <summary>
    ''' Inserts the warehouse through the Insert_Branches stored procedure using the form fields.
    ''' Exceptions are caught and ignored, so a failed insert leaves the form in edit mode with no
    ''' message.
    ''' </summary>
    Sub SAVERECORD()

        Dim ConSave As New SqlClient.SqlConnection

        ConSave.ConnectionString = SqlConstring
        ConSave.Open()

        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = ConSave
        CMD.CommandType = Data.CommandType.StoredProcedure
        Try


            CMD.CommandText = "Insert_Branches"
            ' Parameters are filled by position below, so the order of these Add calls must match
            ' the index used for each value.
            CMD.Parameters.Add("@BWCode", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BwCodeID", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWAccID", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaName", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWPerson", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWPhone", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWFax", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWAddress", Data.SqlDbType.NVarChar, 250).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWType", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWMobile", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@NotIm ", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWImage", Data.SqlDbType.Image).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWVatNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaNameEng", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWIdnitityNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWStatus", Data.SqlDbType.Bit).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWAddressEng", Data.SqlDbType.NVarChar, 250).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWZip", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWIDistrict", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWBulidNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWExtraNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@CountryID", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@CityID", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters(0).Value = Me.TxtBranchID.Text
            CMD.Parameters(1).Value = Me.TxtBranchNo.Text
            CMD.Parameters(2).Value = Me.TxtAccountNo.Text
            CMD.Parameters(3).Value = Me.TxtBranchNameArb.Text
            CMD.Parameters(4).Value = Me.TxtBranchContactArb.Text
            CMD.Parameters(5).Value = Me.TxtBranchPhone.Text
            CMD.Parameters(6).Value = Me.TxtBranchFax.Text
            CMD.Parameters(7).Value = Me.TxtBranchAddressArb.Text
            ' Fixed values: type 1 marks a warehouse, status is active, and the image, country and
            ' city are stored as database nulls. The remaining text columns are saved empty.
            CMD.Parameters(8).Value = 1
            CMD.Parameters(9).Value = Me.TxtMobile.Text
            CMD.Parameters(10).Value = 1
            CMD.Parameters(11).Value = System.DBNull.Value
            CMD.Parameters(12).Value = ""
            CMD.Parameters(13).Value = TxtBranchNameEng.Text
            CMD.Parameters(14).Value = ""
            CMD.Parameters(15).Value = "True"
            CMD.Parameters(16).Value = ""
            CMD.Parameters(17).Value = ""
            CMD.Parameters(18).Value = ""
            CMD.Parameters(19).Value = ""
            CMD.Parameters(20).Value = ""
            CMD.Parameters(21).Value = System.DBNull.Value
            CMD.Parameters(22).Value = System.DBNull.Value


            Dim Result As Integer = CMD.ExecuteNonQuery
            ' The audit entry is written whenever ExecuteNonQuery returns without an exception,
            ' before the row count is checked; action code 1 is for add.
            Clsmain.SaveAllTransfer("إضافه مستودع", 1, 0, TxtBranchNo.Text, 0)

            ' On success the form returns to browse mode and the list is rebound so the new
            ' warehouse appears.
            If Result > 0 Then

                Me.TxtBranchNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If

        Catch ex As Exception

        End Try
        CMD.Dispose()
        ConSave.Close()
    End Sub

    ''' <summary>
    ''' Updates the row through Update_Branches with the same 23 parameters, in the same order, as
    ''' SAVERECORD; as there, exceptions are ignored and leave the form in edit mode.
    ''' </summary>
    Sub UPDATERECORD()
        Dim CONSAVE As New SqlClient.SqlConnection
        CONSAVE.ConnectionString = SqlConstring
        CONSAVE.Open()
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = CONSAVE
        CMD.CommandType = Data.CommandType.StoredProcedure

        Try

            CMD.CommandText = "Update_Branches"
            CMD.Parameters.Add("@BWCode", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BwCodeID", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWAccID", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaName", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWPerson", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWPhone", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWFax", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWAddress", Data.SqlDbType.NVarChar, 250).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWType", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWMobile", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@NotIm ", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWImage", Data.SqlDbType.Image).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWVatNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaNameEng", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWIdnitityNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWStatus", Data.SqlDbType.Bit).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWAddressEng", Data.SqlDbType.NVarChar, 250).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWZip", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWIDistrict", Data.SqlDbType.NVarChar, 100).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWBulidNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@BWExtraNo", Data.SqlDbType.NVarChar, 50).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@CountryID", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters.Add("@CityID", Data.SqlDbType.Int).Direction = Data.ParameterDirection.Input
            CMD.Parameters(0).Value = Me.TxtBranchID.Text
            CMD.Parameters(1).Value = Me.TxtBranchNo.Text
            CMD.Parameters(2).Value = Me.TxtAccountNo.Text
            CMD.Parameters(3).Value = Me.TxtBranchNameArb.Text
            CMD.Parameters(4).Value = Me.TxtBranchContactArb.Text
            CMD.Parameters(5).Value = Me.TxtBranchPhone.Text
            CMD.Parameters(6).Value = Me.TxtBranchFax.Text
            CMD.Parameters(7).Value = Me.TxtBranchAddressArb.Text
            CMD.Parameters(8).Value = 1
            CMD.Parameters(9).Value = Me.TxtMobile.Text
            CMD.Parameters(10).Value = 1
            CMD.Parameters(11).Value = System.DBNull.Value
            CMD.Parameters(12).Value = ""
            CMD.Parameters(13).Value = TxtBranchNameEng.Text
            CMD.Parameters(14).Value = ""
            CMD.Parameters(15).Value = "True"
            CMD.Parameters(16).Value = ""
            CMD.Parameters(17).Value = ""
            CMD.Parameters(18).Value = ""
            CMD.Parameters(19).Value = ""
            CMD.Parameters(20).Value = ""
            CMD.Parameters(21).Value = System.DBNull.Value
            CMD.Parameters(22).Value = System.DBNull.Value
            Dim Result As Integer = CMD.ExecuteNonQuery
            ' Logged with action code 1 in the third argument, against 0 for add and 2 for delete.
            Clsmain.SaveAllTransfer("تعديل مستودع", 1, 1, TxtBranchNo.Text, 0)
            If Result > 0 Then

                Me.TxtBranchNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebinds the list, which resets the selection, so the previous index is
                ' saved and restored. If an edited name changes its sort position, the restored
                ' index may land on a different row.
                Dim SelIndex As Integer = Me.LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = SelIndex
            End If

        Catch ex As Exception
        End Try

        CMD.Dispose()
        CONSAVE.Close()

    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Needs a loaded record. Without permission 581 the user must confirm with a PIN; a P of 0
    ''' from that dialog cancels the edit.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If Me.TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else


            If ClsPer.HasPermission(PermissionString, 581) = True Then

            Else
                Dim Frm As New FrmConfimPasswordPIN
                Frm.ShowDialog()
                If Frm.P = 0 Then
                    Return
                End If
            End If

            ' X = True makes Save take the update path and skip the duplicate number check.
            X = True
            BtnEnableFalse()

        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Cancels add or edit by locking the form and reloading the record still selected in the list,
    ''' which discards any typed changes.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        Me.TxtBranchNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click


        Me.DELETEDRECORD()


    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab. Each function key runs its button's routine only when that
    ''' button is enabled, so the permission and mode rules also apply to shortcuts: F2 New, F3
    ''' Edit, F4 Print, F5 Save, F6 Undo, F8 Delete, Escape Exit. With no Return the function yields
    ''' False, so the key still reaches the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If Me.BtnDelete.Enabled Then
                Call DELETEDRECORD()
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled Then
                Call BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.F2 Then
            If Me.BtnNew.Enabled Then
                BTNADDRECORD()
            Else
            End If
        End If

        If keyData = Keys.F6 Then
            If Me.BtnUndo.Enabled Then
                Call BTNUNDORECORD()
            Else

            End If
        End If

        If keyData = Keys.F3 Then
            If Me.BtnEdit.Enabled Then
                Call BTNUPDATERECORD()
            Else

            End If
        End If

        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled Then
                Call BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If


        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If

    End Function

    ''' <summary>
    ''' Deletes the shown warehouse after a Yes confirmation and, without permission 581, a PIN
    ''' check.
    ''' </summary>
    Public Sub DELETEDRECORD()

        If Me.TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim Result As String
            Result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If Result = DialogResult.Yes Then


                If ClsPer.HasPermission(PermissionString, 581) = True Then

                Else
                    Dim Frm As New FrmConfimPasswordPIN
                    Frm.ShowDialog()
                    If Frm.P = 0 Then
                        Return
                    End If
                End If

                Dim ConDelete As New SqlClient.SqlConnection
                ConDelete.ConnectionString = SqlConstring
                ConDelete.Open()
                Dim CMd As New SqlClient.SqlCommand
                CMd.Connection = ConDelete
                CMd.CommandType = Data.CommandType.Text
                Try

                    ' Rows are matched by visible branch number and type 1, not by BWCode as
                    ' ShowBranches does.
                    CMd.CommandText = "Delete from dbo.BranchsAndWarehouse   where  BwCodeID =@BwCodeID And BWType=1"
                    CMd.Parameters.AddWithValue("@BwCodeID", Me.TxtBranchNo.Text)
                    Dim Result1 As Integer = CMd.ExecuteNonQuery


                    ' Only when a row was actually removed are the audit entry, the linked account
                    ' deletion and the refresh done.
                    If Result1 > 0 Then
                        Clsmain.SaveAllTransfer("حذف مستودع", 1, 2, TxtBranchNo.Text, 0)
                        Clsmain.DeleteAccountNo(TxtAccountNo.Text)
                        CLEARDATA()
                        FillCom()

                    End If

                Catch ex As Exception

                    ' Any database error, such as a row still referenced elsewhere, shows this
                    ' message; the connection is still closed afterward.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try

                CMd.Dispose()
                ConDelete.Close()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Errors while loading are ignored, for example while the list is being rebound and
    ''' SelectedValue is not yet usable.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' FrmTreeAccount reports the chosen account through the shared AccNoR. A nonzero choice also
    ''' fills both names from the account; AccNoR is reset to 0 afterward so a later cancelled
    ''' dialog does not reuse the old choice.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click

        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
        TxtAccountNo.Text = AccNoR

        If TxtAccountNo.Text.ToString <> "0" Then
            ShowDataReady(AccNoR)
            TxtBranchNameArb.Focus()
        End If
        AccNoR = 0
    End Sub

    ''' <summary>
    ''' Reads the Arabic and English names of account AccIDR into the name boxes; an unknown id
    ''' leaves them unchanged and any error is ignored.
    ''' </summary>
    Function ShowDataReady(ByVal AccIDR As String)

        Try
            Dim con As New SqlClient.SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = con
            con.Open()

            cmd.CommandText = "Select AccName,AccNameEng from TreeAccount where AccID =@AccID"
            cmd.Parameters.AddWithValue("@AccID", AccIDR)

            Dim RD As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If RD.Read Then
                Me.TxtBranchNameArb.Text = RD("AccName").ToString
                Me.TxtBranchNameEng.Text = RD("AccNameEng").ToString
            End If
            RD.Close()
            con.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Blocks every key except Backspace (code 8), so the account number can only be set by Browse
    ''' or BTNADDRECORD, or erased.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Loads one warehouse by its internal BWCode, the list's value member. When no row matches,
    ''' the fields keep what they showed before.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim con As New SqlClient.SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "select * from BranchsAndWarehouse where BWCode =@BWCode And BWType=1"
            cmd.Parameters.AddWithValue("@BWCode", ValueID)
            Dim RD As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If RD.Read Then
                TxtBranchID.Text = RD("BWCode").ToString
                TxtBranchNo.Text = RD("BwCodeID").ToString
                TxtBranchNameArb.Text = RD("BWBrWaName").ToString
                TxtBranchNameEng.Text = RD("BWBrWaNameEng").ToString
                TxtBranchContactArb.Text = RD("BWPerson").ToString
                TxtBranchAddressArb.Text = RD("BWAddress").ToString
                TxtBranchFax.Text = RD("BWFax").ToString
                TxtBranchPhone.Text = RD("BWPhone").ToString
                TxtMobile.Text = RD("BWMobile").ToString
                TxtAccountNo.Text = RD("BWAccID").ToString

            End If
            RD.Close()
            con.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Index 0 filters by branch number and index 1 by name in the current language; the list
    ''' always shows names and keeps BWCode as its value.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged


        If CmbSearch.SelectedIndex = 0 Then

            Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BwCodeID", TxtSearch.Text, "BWType", 1, LisBSearch)

        ElseIf CmbSearch.SelectedIndex = 1 Then

            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWBrWaName", TxtSearch.Text, "BWType", 1, LisBSearch)


            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWBrWaNameEng", TxtSearch.Text, "BWType", 1, LisBSearch)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by the number, phone, fax and mobile boxes: allows digits, Enter (13), Backspace (8)
    ''' and code 0, and blocks everything else.
    ''' </summary>
    Private Sub TxtBranchNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBranchPhone.KeyPress, TxtBranchFax.KeyPress, TxtBranchNo.KeyPress, TxtMobile.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtBranchNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchNo.TextChanged
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints either all warehouses or those matching the current search, using the same field
    ''' choice as TxtSearch_TextChanged. Single quotes are doubled and a prefix match is made:
    ''' typing Al'R gives like N'Al''R%'.
    ''' </summary>
    Public Function BTNPRINTED()

        Try
            Dim SSQL As String = ""

            Dim Root As New DSReport


            If TxtSearch.Text = "" Then
                SSQL = "Select * from BranchsAndWarehouse where BWType=1"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    SSQL = "Select * from BranchsAndWarehouse where BWType=1 and BwCodeID  like N'" & Me.TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        SSQL = "Select * from BranchsAndWarehouse where BWType=1 and BWBrWaName  like N'" & Me.TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        SSQL = "Select * from BranchsAndWarehouse where BWType=1 and BWBrWaNameEng  like N'" & Me.TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If


            Dim ReportName As String = ""

            If currentLanguage = "ar-Sa" Then
                ' The report file comes from the application folder and depends on the language;
                ' errors such as a missing file are ignored.
                ReportName = Application.StartupPath & "\Warehouses.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\WarehousesEng.rpt"
            End If

            Dim cls As New ClsReport

            ' The query, data set, report path and table name are handed to ClsReport before the
            ' report window is shown.
            cls.SetvaluesForReport(SSQL, Root, ReportName, "BranchsAndWarehouse")
            Dim Frm As New FrmMainReport

            Frm.Show()


        Catch ex As Exception

        End Try

    End Function
    Private Sub TxtBranchPhone_TextChanged(sender As Object, e As EventArgs) Handles TxtBranchPhone.TextChanged

    End Sub
    Private Sub TxtBranchNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtBranchNameArb.GotFocus

        ' Switches the input layout to Arabic whenever the Arabic name box gets focus, including
        ' when BTNADDRECORD focuses it.
        Clsmain.SetKeyboardLanguage("AR")

    End Sub
    Private Sub TxtBranchNameArb_TextChanged(sender As Object, e As EventArgs) Handles TxtBranchNameArb.TextChanged

    End Sub

    Private Sub TxtBranchNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtBranchNameEng.GotFocus

        ' Switches the input layout to English when the English name box gets focus.
        Clsmain.SetKeyboardLanguage("EN")

    End Sub

    Private Sub TxtBranchNameEng_TextChanged(sender As Object, e As EventArgs) Handles TxtBranchNameEng.TextChanged

    End Sub
End Class
