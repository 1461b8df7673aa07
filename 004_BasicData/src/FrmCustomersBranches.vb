' Maintains the branch records of one customer in the CustomersBranch table. A customer is picked
' in CmbNameCustomers, FillCom lists that customer's branches in LisBSearch, and choosing a list
' entry loads its fields through ShowBranches. The form moves between a browse mode
' (BTNENABLEDTRUE), where inputs are locked, and an edit mode (BtnEnableFalse), where they are
' open; the X field decides whether saving runs Insert_CustomersBranch or Update_CustomersBranch.
' Each insert, update and delete calls SaveAllTransfer and refills the branch list, and F2, F3,
' F5, F6, F8 and Escape reach the same routines as the buttons only while the matching button is
' enabled. Option Compare Text makes the string comparisons below, such as the language checks,
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmCustomersBranches
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag: BTNADDRECORD sets it False and BTNUPDATERECORD sets it True, and
    ''' BTNSAVEANDUPDATERECORD inserts when it is False and updates when it is True.
    ''' </summary>
    Dim X As Boolean = True

    ''' <summary>
    ''' Supplies HasPermission, which is asked about numeric codes against PermissionString.
    ''' </summary>
    Dim ClsPer As New Classes.ClsPermissions

    ''' <summary>
    ''' The order matters: customers are filled and preselected before FillCom reads the selected
    ''' customer, and buttons are enabled before the permission and FYear checks narrow them, so
    ''' those checks are not overwritten.
    ''' </summary>
    Private Sub FrmCustomersBranches_Load(sender As Object, e As EventArgs) Handles Me.Load
        'FillCustomProvider
        If currentLanguage = "ar-Sa" Then
            ' The Arabic and English branches differ only in the display column; any other
            ' language value leaves the customer list unfilled and the layout unmirrored.
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            ' Only the English layout is mirrored.
            flipflop()
        End If
        ' A non-empty module-level CustomerID preselects that customer, so the form can open
        ' already showing one customer's branches.
        If CustomerID <> "" Then
            CmbNameCustomers.SelectedValue = CustomerID
        End If
        FillCountry()
        ' FillCity depends on CmbCountry.SelectedValue, so it must run after FillCountry.
        FillCity()
        FillCom()
        ' PermissionString is loaded here and read by SetThisFormPermissions, BTNUPDATERECORD and
        ' DELETEDRECORD, so it has to be set before those run.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
    End Sub

    Sub FillCountry()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
        End If
    End Sub
    Sub FillCity()
        If currentLanguage = "ar-Sa" Then
            ' Cities are filtered by the currently selected country, so this must be called again
            ' whenever the country changes.
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors controls horizontally inside each GroupBox placed directly on the form: new left =
    ''' box width - (left + width). For a box 400 wide, a control at left 20 with width 100 moves to
    ''' left 280. Deeper nesting is not touched.
    ''' </summary>
    Sub flipflop()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is GroupBox Then
                For Each ctrl2 As Control In ctrl.Controls
                    With ctrl2
                        .Location = New Point(CInt(Val(ctrl.Width - (ctrl2.Left + ctrl2.Width))), ctrl2.Top)
                    End With
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' When FYear is True every editing button is turned off; because Load calls this last, it
    ''' overrides the permission-based settings. BtnExit is left as it was.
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
        ' Each button's state comes from its own permission code, replacing the True set by
        ' BTNENABLEDTRUE.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 109)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 110)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 111)

    End Sub
    ''' <summary>
    ''' Lists the branches of the selected customer within the current BranchID, then loads
    ''' whichever entry the list now has selected; if none matches, ShowBranches clears the fields.
    ''' </summary>
    Sub FillCom()
        Clsmain.FILLCOMBOBOX8("CustomersBranch", "PCName", "ID", "CustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID, LisBSearch)
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    ''' <summary>
    ''' Clears TextBoxes and ComboBoxes on the form and their direct children only; controls nested
    ''' more than one level down keep their text. ctl is an Object so .Text and .Controls are
    ''' late-bound.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctl As Object
        Dim ctl2 As Control

        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If

            For Each ctl2 In ctl.Controls
                If TypeOf ctl2 Is TextBox Or TypeOf ctl2 Is ComboBox Then
                    With ctl2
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
    ''' Enters insert mode: X = False makes the next save an insert, and the cleared fields become
    ''' the new record.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtCustomerNameArb.Focus()
    End Sub

    ''' <summary>
    ''' Recurses before testing each control so every nesting level is reached; Panels are disabled
    ''' as whole containers as well.
    ''' </summary>
    Public Sub EnableFalseTextBox(root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = False
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = False
            If TypeOf c Is Panel Then CType(c, Panel).Enabled = False
        Next
        ' Runs at every recursion level, so the search box always stays usable in either mode.
        TxtSearch.Enabled = True
    End Sub

    Public Sub EnableTrueTextBox(root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = True
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = True
            If TypeOf c Is Panel Then CType(c, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: Save and Undo are off and the inputs are locked.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        ' EnableFalseTextBox has just disabled this ComboBox too, so it is turned back on for
        ' picking a customer.
        CmbNameCustomers.Enabled = True
    End Sub


    ''' <summary>
    ''' Edit mode: the customer combo and the branch list are locked so the record being edited
    ''' cannot switch customer or branch until Save or Undo.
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
        CmbNameCustomers.Enabled = False
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        If Validations() = True Then
            ' X = False comes only from BTNADDRECORD; X starts True, so a save without New updates
            ' the loaded record.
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
    ''' Returns False at the first failing check after showing a message and focusing the field; a
    ''' failed name check jumps to EXTT and skips the tax number check.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True

        If TxtCustomerNameArb.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNameArb.Focus()
            Validations = False
            GoTo EXTT
        Else
            ' A result of "0" lets the name pass; any other value shows the NameFoundN message.
            ' The current TxtCustomerID is passed in as well.
            If Clsmain.GetCountNot9("CustomersBranch", "PCName", TxtCustomerNameArb.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerID.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtCustomerNameArb.Focus()
                Validations = False
                GoTo EXTT
            End If

        End If

        ' An empty tax number is accepted; otherwise the trimmed text must be 15 characters long
        ' and must start and end with 3.
        If TxtTaxNo.Text.Trim <> "" Then
            If Not Len(TxtTaxNo.Text.Trim) = 15 Then
                MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                TxtTaxNo.Focus()
                Validations = False
            Else
                Dim F1 As String = TxtTaxNo.Text.Substring(0, 1)
                Dim L1 As String = TxtTaxNo.Text.Substring(Len(TxtTaxNo.Text) - 1, 1)

                ' Example: "312345678900003" passes, while "412345678900003" fails because
                ' Val("4") is 4.
                If Val(F1) <> 3 Or Val(L1) <> 3 Then
                    MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                    TxtTaxNo.Focus()
                    Validations = False
                Else

                End If
            End If
        Else

        End If
' Target of the GoTo after a name failure; the return value is whatever Validations was last set
' to.
EXTT:
    End Function

    ''' <summary>
    ''' Inserts through Insert_CustomersBranch; the connection is opened before the Try block and is
    ''' closed after it.
    ''' </summary>
    Sub SAVERECORD()

        Dim Sqlcon11 As New SqlConnection
        Sqlcon11.ConnectionString = SqlConstring
        Sqlcon11.Open()
        Dim Cmd11 As New SqlCommand
        Cmd11.Connection = Sqlcon11
        Cmd11.CommandType = CommandType.StoredProcedure
        Try
            'Insert
            '******************
            Cmd11.CommandText = "Insert_CustomersBranch"

            Cmd11.Parameters.Add("@CustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd11.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            ' Values are set by position, so each index has to match the order of the
            ' Parameters.Add calls above.
            Cmd11.Parameters(0).Value = CmbNameCustomers.SelectedValue
            Cmd11.Parameters(1).Value = BranchID
            Cmd11.Parameters(2).Value = CType(TxtCustomerNameArb.Text, String)
            Cmd11.Parameters(3).Value = CType(TxtCustomerContactArb.Text, String)
            Cmd11.Parameters(4).Value = CType(TxtPhone.Text, String)
            Cmd11.Parameters(5).Value = CType(TxtFax.Text, String)
            Cmd11.Parameters(6).Value = CType(TxtMobile.Text, String)
            Cmd11.Parameters(7).Value = CType(TxtCustomerAddressArb.Text, String)
            ' An empty combo text sends DBNull, so a branch can be saved without a city; the
            ' country is handled the same way below.
            If CmbCity.Text = "" Then
                Cmd11.Parameters(8).Value = DBNull.Value
            Else
                Cmd11.Parameters(8).Value = CmbCity.SelectedValue
            End If

            Cmd11.Parameters(9).Value = CType(TxtPOBox.Text, String)
            Cmd11.Parameters(10).Value = CType(TxtZip.Text, String)
            Cmd11.Parameters(11).Value = CType(TxtEmail.Text, String)
            ' AccID and SalemanID are always sent as 0 from this form.
            Cmd11.Parameters(12).Value = CType(0, Integer)
            If CmbCountry.Text = "" Then
                Cmd11.Parameters(13).Value = DBNull.Value
            Else
                Cmd11.Parameters(13).Value = CmbCountry.SelectedValue
            End If
            Cmd11.Parameters(14).Value = CType(0, Integer)
            Cmd11.Parameters(15).Value = CType(TxtTaxNo.Text, String)

            Dim RowsAffected11 As Integer = Cmd11.ExecuteNonQuery()
            ' Logs the insert with the highest ID in CustomersBranch as the record key; this runs
            ' whether or not a row was affected, and the third argument is 0 here, 1 after update
            ' and 2 after delete.
            Clsmain.SaveAllTransfer("إضافة فرع عميل", 13, 0, Clsmain.MaxAccount("Select Max(ID) from CustomersBranch"), BranchID)
            ' Returns to browse mode and refills the list only when the insert touched a row;
            ' otherwise the form stays in edit mode.
            If RowsAffected11 > 0 Then
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try

        Cmd11.Dispose()
        Sqlcon11.Close()

    End Sub
    Sub UPDATERECORD()

        Dim Sqlcon12 As New SqlConnection
        Sqlcon12.ConnectionString = SqlConstring
        Sqlcon12.Open()
        Dim Cmd12 As New SqlCommand
        Cmd12.Connection = Sqlcon12
        Cmd12.CommandType = CommandType.StoredProcedure
        Try
            'Update
            '**********************
            Cmd12.CommandText = "Update_CustomersBranch"
            Cmd12.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@CustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd12.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            ' The record key comes from TxtCustomerID, which ShowBranches fills from the ID
            ' column.
            Cmd12.Parameters(0).Value = CType(TxtCustomerID.Text, String)
            Cmd12.Parameters(1).Value = CmbNameCustomers.SelectedValue
            Cmd12.Parameters(2).Value = BranchID
            Cmd12.Parameters(3).Value = CType(TxtCustomerNameArb.Text, String)
            Cmd12.Parameters(4).Value = CType(TxtCustomerContactArb.Text, String)
            Cmd12.Parameters(5).Value = CType(TxtPhone.Text, String)
            Cmd12.Parameters(6).Value = CType(TxtFax.Text, String)
            Cmd12.Parameters(7).Value = CType(TxtMobile.Text, String)
            Cmd12.Parameters(8).Value = CType(TxtCustomerAddressArb.Text, String)
            If CmbCity.Text = "" Then
                Cmd12.Parameters(9).Value = DBNull.Value
            Else
                Cmd12.Parameters(9).Value = CmbCity.SelectedValue
            End If

            Cmd12.Parameters(10).Value = CType(TxtPOBox.Text, String)
            Cmd12.Parameters(11).Value = CType(TxtZip.Text, String)
            Cmd12.Parameters(12).Value = CType(TxtEmail.Text, String)
            Cmd12.Parameters(13).Value = CType(0, Integer)
            If CmbCountry.Text = "" Then
                Cmd12.Parameters(14).Value = DBNull.Value
            Else
                Cmd12.Parameters(14).Value = CmbCountry.SelectedValue
            End If
            Cmd12.Parameters(15).Value = CType(0, Integer)
            Cmd12.Parameters(16).Value = CType(TxtTaxNo.Text, String)

            Dim RowsAffected12 As Integer = Cmd12.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل فرع عميل", 13, 1, CType(TxtCustomerID.Text, String), BranchID)
            If RowsAffected12 > 0 Then
                BTNENABLEDTRUE()
                ' The list position is stored before FillCom and restored after it, so the edited
                ' branch stays selected when the list order is unchanged.
                Dim IND As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = IND
            End If
        Catch ex As Exception
        End Try
        Cmd12.Dispose()
        Sqlcon12.Close()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Requires a loaded record; without permission 581 the user must pass FrmConfimPasswordPIN
    ''' before edit mode opens.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtCustomerID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim X1 As New FrmConfimPasswordPIN
            X1.ShowDialog()
            If X1.P = 0 Then
                Exit Sub
            End If
        End If
        ' Makes the next save an update of the record shown in TxtCustomerID.
        X = True
        BtnEnableFalse()
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards edits by reloading the selected branch from the database after returning to browse
    ''' mode.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields; each function key calls its action only
    ''' while the matching button is enabled, so permissions and FYear apply to the keyboard too.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If Me.BtnDelete.Enabled Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If Me.BtnNew.Enabled Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If Me.BtnUndo.Enabled Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F3 Then
            If Me.BtnEdit.Enabled Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If


        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled Then
                Me.Close()
            Else
                Exit Function
            End If
        End If

    End Function
    ''' <summary>
    ''' Deletes the branch in TxtCustomerID after a Yes answer; the permission 581 or PIN check runs
    ''' only after that answer.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtCustomerID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim Msg As String
            Msg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Msg = vbYes Then
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim X1 As New FrmConfimPasswordPIN
                    X1.ShowDialog()
                    If X1.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim Sqlcon5 As New SqlConnection
                Sqlcon5.ConnectionString = SqlConstring
                Sqlcon5.Open()
                Dim Cmd5 As New SqlCommand
                Cmd5.Connection = Sqlcon5
                Cmd5.CommandType = CommandType.Text
                Try
                    '3 Delete 
                    '*****************
                    Cmd5.CommandText = "Delete from dbo.CustomersBranch  where  ID = @ID"
                    ' The ID is sent as the text from TxtCustomerID.
                    Cmd5.Parameters.AddWithValue("@ID", TxtCustomerID.Text)
                    Dim RowsAffected5 As Integer = Cmd5.ExecuteNonQuery
                    ' Logged before RowsAffected is checked; a failure shows NotDeleteN, and the
                    ' form then stays as it is.
                    Clsmain.SaveAllTransfer("حذف فرع عميل", 13, 2, TxtCustomerID.Text, BranchID)
                    If RowsAffected5 > 0 Then
                        ' After a delete the fields are cleared and the list is refilled, which
                        ' also loads the first remaining selection if there is one.
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try

                Cmd5.Dispose()
                Sqlcon5.Close()
            End If
        End If
    End Sub

    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' Runs on every list change, including the ones FillCom causes while the list is being
            ' refilled.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads one branch only if its ID also belongs to the selected customer; when no row matches,
    ''' the fields are cleared.
    ''' </summary>
    Public Function ShowBranches(ValueID As String)

        Try
            Dim Sqlcon9 As New SqlConnection
            Sqlcon9.ConnectionString = SqlConstring
            Dim Cmd9 As New SqlCommand
            Cmd9.Connection = Sqlcon9
            Sqlcon9.Open()
            Cmd9.CommandText = "select * from CustomersBranch where ID = @ID And CustomerID = @CustomerID"
            ' A Nothing ValueID, as with an empty list, becomes an empty string.
            Cmd9.Parameters.AddWithValue("@ID", If(ValueID, ""))
            Cmd9.Parameters.AddWithValue("@CustomerID", CmbNameCustomers.SelectedValue)
            Dim Reader9 As SqlDataReader = Cmd9.ExecuteReader()
            If Reader9.Read = True Then
                TxtCustomerID.Text = Reader9.Item("ID").ToString
                CmbNameCustomers.SelectedValue = Reader9.Item("CustomerID").ToString
                TxtCustomerNameArb.Text = Reader9.Item("PCName").ToString
                TxtCustomerContactArb.Text = Reader9.Item("PCPerson").ToString
                TxtCustomerAddressArb.Text = Reader9.Item("PCAddress").ToString
                TxtFax.Text = Reader9.Item("Fax").ToString
                TxtMobile.Text = Reader9.Item("Mobile").ToString
                TxtEmail.Text = Reader9.Item("EMail").ToString
                TxtZip.Text = Reader9.Item("Zip").ToString
                TxtPOBox.Text = Reader9.Item("PBox").ToString
                TxtPhone.Text = Reader9.Item("Phone").ToString
                CmbCountry.SelectedValue = Reader9.Item("CountryID").ToString
                ' The city list must be refilled for the loaded country before CityID can be
                ' selected in it.
                FillCity()
                CmbCity.SelectedValue = Reader9.Item("CityID").ToString
                TxtTaxNo.Text = Reader9.Item("TaxNo").ToString
            Else
                CLEARDATA()
            End If
            Reader9.Close()
            Sqlcon9.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Refilters LisBSearch by name as the user types, limited to the selected customer and the
    ''' current BranchID.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Clsmain.SearchTabNo10("CustomersBranch", "PCName", "ID", "PCName", TxtSearch.Text, "CustomerID", CmbNameCustomers.SelectedValue, LisBSearch, "BranchID", BranchID)
    End Sub

    Private Sub TxtCustomerNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMobile.KeyPress, TxtPhone.KeyPress, TxtFax.KeyPress
        ' Lets through Enter (13), NUL (0), Backspace (8) and digits; any other key in the phone,
        ' mobile and fax boxes is dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso (Not IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCountry_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCountry.SelectionChangeCommitted
        FillCity()
    End Sub

    Private Sub BtnCountry_Click(sender As Object, e As EventArgs) Handles BtnCountry.Click
        ' This local X hides the form's X field, so the save mode is not touched here. After the
        ' dialog the countries are refilled and the returned COID, if any, is selected before
        ' cities are refilled.
        Dim X As New FrmCountries
        X.ShowDialog()
        FillCountry()
        If X.COID <> "" Then
            CmbCountry.SelectedValue = X.COID
        End If
        FillCity()
    End Sub

    Private Sub BtnCity_Click(sender As Object, e As EventArgs) Handles BtnCity.Click
        Dim X As New FrmCitys
        X.ShowDialog()
        FillCity()
        ' Selects the city returned by FrmCitys, if any; the list was just refilled for the
        ' current country.
        If X.CIID <> "" Then
            CmbCity.SelectedValue = X.CIID
        End If
    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user picks, so the SelectedValue changes made in
    ''' ShowBranches do not refill the list.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectionChangeCommitted
        FillCom()
    End Sub

    ''' <summary>
    ''' Switches the keyboard input language to match the UI language while the name is typed.
    ''' </summary>
    Private Sub TxtCustomerNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtCustomerNameArb.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub TxtCustomerNameArb_TextChanged(sender As Object, e As EventArgs) Handles TxtCustomerNameArb.TextChanged

    End Sub

    Private Sub CmbCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCountry.SelectedIndexChanged

    End Sub
End Class
