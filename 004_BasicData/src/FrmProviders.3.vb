' Saves a provider record entered on the form. The Save button runs Validations, which checks
' required fields, address and tax formats, and uniqueness against the ProviderCustomers table. If
' the checks pass, it runs SAVERECORD (an insert through the Insert_Customers stored procedure)
' when X is False, or UPDATERECORD when X is True. As its last step, Validations also calls
' Clsmain.SaveAcc or UpdateAcc for the linked account, so that call happens before the provider
' row is written. BTNENABLEDTRUE and BtnEnableFalse switch the toolbar between browse and edit
' states. Option Compare Text makes every string comparison with = in this file case-insensitive,
' so "ar-Sa" also matches "AR-SA".
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmProviders
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form in browse state: Save and Undo are off, navigation and record actions are on,
    ''' and the form is passed to EnableFalseTextBox. SAVERECORD calls it only after a successful
    ''' insert.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnArchive.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        BtnBrowse.Enabled = False
        BtnAddMultAcc.Enabled = True
    End Sub

    ''' <summary>
    ''' Puts the form in edit state, the mirror of BTNENABLEDTRUE. Only Save, Undo and Browse are
    ''' usable, and the form is passed to EnableTrueTextBox, so the user must finish or undo before
    ''' leaving.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnArchive.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        BtnBrowse.Enabled = True
        BtnAddMultAcc.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs the insert or update only when Validations returns True. If Validations fails, it has
    ''' already shown a message and moved focus, so nothing more happens here.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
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
    ''' Fills the empty name of the other language from the one being typed, so both name columns
    ''' reach the database. For example, with an Arabic UI and a blank English box, the Arabic name
    ''' is copied into TxtCustomerNameEng.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And (TxtCustomerNameEng.Text.Trim = "") Then
            TxtCustomerNameEng.Text = TxtCustomerNameArb.Text
        ElseIf currentLanguage = "en-Us" And (TxtCustomerNameArb.Text.Trim = "") Then
            TxtCustomerNameArb.Text = TxtCustomerNameEng.Text
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. Each failure selects the relevant tab, shows a
    ''' message from Clsmain.GetMsg, focuses the offending control and returns False. Besides
    ''' checking, it calls SaveAcc or UpdateAcc for the account when all other checks have passed.
    ''' </summary>
    Public Function Validations() As Boolean

        'Test Languege
        TestLanguege()

        Validations = True
        If TxtCustomerNo.Text = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNo.Focus()
            Validations = False
        ElseIf currentLanguage = "ar-Sa" AndAlso TxtCustomerNameArb.Text = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNameArb.Focus()
            Validations = False
        ElseIf currentLanguage = "en-Us" AndAlso TxtCustomerNameEng.Text = "" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNameEng.Focus()
            Validations = False
        ElseIf TxtAccountNo.Text = "" Or TxtAccountNo.Text = "0" Then
            TabControl1.SelectedIndex = 0
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Validations = False
        Else
            ' The GetCount7 lookup runs only for new records (X False); a result other than "0"
            ' blocks the save.
            If X = False Then
                If (Clsmain.GetCount7("ProviderCustomers", "PCName", "ProviderCustomerID", "FrmValueCust", "1", "BranchID", BranchID)) = "0" Then

                Else
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            If currentLanguage = "ar-Sa" Then
                ' Checks the name in the current UI language against the branch's providers with
                ' FrmValueCust 1, passing the current ProviderCustomerCode so that, on edit, the
                ' record's own name is compared with that code in the query. Any result other than
                ' "0" counts as a duplicate.
                If (Clsmain.GetCountNot9("ProviderCustomers", "PCName", TxtCustomerNameArb.Text, "BranchID", BranchID, "FrmValueCust", "1", "ProviderCustomerCode", TxtCustomerNo.Text)) = "0" Then

                Else
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerNameArb.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If (Clsmain.GetCountNot9("ProviderCustomers", "PCNameEng", TxtCustomerNameEng.Text, "BranchID", BranchID, "FrmValueCust", "1", "ProviderCustomerCode", TxtCustomerNo.Text)) = "0" Then

                Else
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerNameEng.Focus()
                    Validations = False
                    Exit Function
                End If
            End If


            ' Only TrimEnd is applied, so an address of spaces alone fails, while leading spaces
            ' followed by text pass.
            If TxtCustomerAddressArb.Text.TrimEnd = "" Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show(Clsmain.GetMsg("Address"), Clsmain.GetMsg("HeaderRepN"))
                TxtCustomerAddressArb.Focus()
                Validations = False
            ElseIf TxtDist.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("District"), Clsmain.GetMsg("HeaderRepN"))
                TxtDist.Focus()
                Validations = False

            ElseIf (Not Len(TxtZip.Text.Trim) = 5) Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show(Clsmain.GetMsg("PBox"), Clsmain.GetMsg("HeaderRepN"))
                TxtZip.Focus()
                Validations = False
            ElseIf (Not Len(TxtBulidNo.Text.Trim) = 4) Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show(Clsmain.GetMsg("BulidNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtBulidNo.Focus()
                Validations = False
            ElseIf Not Len(TxtSubNo.Text.Trim) = 4 Then
                TabControl1.SelectedIndex = 0
                MessageBox.Show(Clsmain.GetMsg("SubNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtSubNo.Focus()
                Validations = False

            Else
                ' The tax number is optional, but when given it must have 15 characters, and its
                ' first and last characters must evaluate to 3 through Val. For example,
                ' "300000000000003" passes, while "300000000000002" fails on the last digit. A
                ' letter in either position gives Val 0 and fails.
                If TxtTaxNo.Text.Trim <> "" Then
                    If Not Len(TxtTaxNo.Text.Trim) = 15 Then
                        TabControl1.SelectedIndex = 1
                        MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                        TxtTaxNo.Focus()
                        Validations = False
                        Exit Function
                    Else
                        Dim xx1 As String
                        Dim xx2 As String

                        xx1 = TxtTaxNo.Text.Substring(0, 1)
                        xx2 = TxtTaxNo.Text.Substring(Len(TxtTaxNo.Text) - 1, 1)
                        If Not Val(xx1) = 3 Or Not Val(xx2) = 3 Then
                            TabControl1.SelectedIndex = 1
                            MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                            TxtTaxNo.Focus()
                            Validations = False
                            Exit Function
                        End If


                    End If
                End If

                ' Choosing any identity type other than 0 makes the identity number required.
                If CmbTypeDif.SelectedValue <> 0 Then
                    If TxtIdnitityNo.Text.Trim = "" Then
                        TabControl1.SelectedIndex = 1
                        MessageBox.Show(Clsmain.GetMsg("DefinNo"), Clsmain.GetMsg("HeaderRepN"))
                        TxtIdnitityNo.Focus()
                        Validations = False
                        Exit Function
                    End If
                End If
                ' Rejects an account number already held by another provider of this branch, again
                ' passing the current code to GetCountNot9.
                If (Not TxtAccountNo.Text = "") AndAlso (Not TxtAccountNo.Text = "0") Then
                    If (Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "1", "ProviderCustomerCode", TxtCustomerNo.Text)) = "0" Then

                    Else
                        TabControl1.SelectedIndex = 0
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCustomerNameArb.Focus()
                        Validations = False
                        Exit Function
                    End If

                End If
                ' When the SettingSystem flag EnterIndentifyCustomer reads "True", both identity
                ' type and number are required. Focus goes to the type combo if it is unset,
                ' otherwise to the number box.
                If Clsmain.GetEnter2("SettingSystem", "EnterIndentifyCustomer") = "True" Then
                    If TxtIdnitityNo.Text.Trim = "" Or CmbTypeDif.SelectedValue = 0 Then
                        TabControl1.SelectedIndex = 1
                        MessageBox.Show(Clsmain.GetMsg("EnterIndentifyProvider"), Clsmain.GetMsg("HeaderRepN"))
                        If CmbTypeDif.SelectedValue = 0 Then
                            CmbTypeDif.Focus()
                        Else
                            TxtIdnitityNo.Focus()
                        End If
                        Validations = False
                        Exit Function
                    End If
                End If


                ' Repeats the account lookup with the filter pairs in another order. Only on "0"
                ' does it write the account: SaveAcc for new records, UpdateAcc for edits. Because
                ' this comes last, the account call happens only after every other check has
                ' passed.
                If (Not TxtAccountNo.Text = "0") AndAlso (Not TxtAccountNo.Text.ToString = "") Then
                    If ((Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "FrmValueCust", "1", "BranchID", BranchID, "ProviderCustomerCode", TxtCustomerNo.Text)) = "0") Then
                        If X = False Then

                            ' The third argument comes from Clsmain.MaxAccount over a query that
                            ' reads MainAccountNo of the account tied to the TOP 1 provider row
                            ' with FrmValueCust 1 in this branch; BranchID is concatenated into
                            ' that SQL text.
                            Clsmain.SaveAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, CStr(Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & ")")), "False", TxtTaxNo.Text, TxtCustomerNameEng.Text, 0, 0)

                        Else
                            Clsmain.UpdateAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, TxtTaxNo.Text, TxtCustomerNameEng.Text)
                        End If
                    Else

                        TabControl1.SelectedIndex = 0
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCustomerNameArb.Focus()
                        ' No Exit Function is needed here: this is the last statement reached, so
                        ' the function returns False right after it.
                        Validations = False

                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Inserts the form's values through the Insert_Customers stored procedure on a new connection
    ''' built from SqlConstring. Open is called before the Try, so a connection failure propagates
    ''' to the caller instead of being caught below.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim ConnectionString As New SqlClient.SqlConnection
        ConnectionString.ConnectionString = SqlConstring
        ConnectionString.Open()
        Dim COMMANDSql As New SqlClient.SqlCommand
        COMMANDSql.Connection = ConnectionString
        COMMANDSql.CommandType = CommandType.StoredProcedure
        Dim EFFECTED As Integer
        Try
            COMMANDSql.CommandText = "Insert_Customers"
            ' Parameters are added in a fixed order and later filled by index (0 to 35). Inserting
            ' or removing one means renumbering every later Parameters(n) assignment.
            COMMANDSql.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@TypeIdnitityNo", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PcStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@PCIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            COMMANDSql.Parameters.Add("@SpecialOffersID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The text of TxtCustomerID is converted to Int when the command runs, so it must hold
            ' a number.
            COMMANDSql.Parameters(0).Value = TxtCustomerID.Text
            COMMANDSql.Parameters(1).Value = TxtCustomerNo.Text
            COMMANDSql.Parameters(2).Value = BranchID
            COMMANDSql.Parameters(3).Value = TxtCustomerNameArb.Text
            COMMANDSql.Parameters(4).Value = TxtCustomerContactArb.Text
            COMMANDSql.Parameters(5).Value = TxtPhone.Text
            COMMANDSql.Parameters(6).Value = TxtFax.Text
            COMMANDSql.Parameters(7).Value = TxtMobile.Text
            COMMANDSql.Parameters(8).Value = TxtCustomerAddressArb.Text
            ' An empty city combo sends DBNull rather than a SelectedValue.
            If CmbCity.Text = "" Then
                COMMANDSql.Parameters(9).Value = DBNull.Value
            Else
                COMMANDSql.Parameters(9).Value = CmbCity.SelectedValue
            End If
            COMMANDSql.Parameters(10).Value = TxtPOBox.Text
            COMMANDSql.Parameters(11).Value = TxtZip.Text
            COMMANDSql.Parameters(12).Value = TxtEmail.Text
            COMMANDSql.Parameters(13).Value = TxtAccountNo.Text
            ' Fixed values: DiscountPriceType 0, FrmValueCust 1, SalemanID 0, PeriodID 0,
            ' SpecialOffersID 0 and Notes2 empty. The FrmValueCust 1 matches the filter used by
            ' every lookup in Validations.
            COMMANDSql.Parameters(14).Value = 0
            ' Val reads the leading number and gives 0 for empty or non-numeric text. For example,
            ' "12.5" sends 12.5 and "" sends 0; the barcode uses the same rule.
            COMMANDSql.Parameters(15).Value = Val(TxtDiscountCash.Text)
            COMMANDSql.Parameters(16).Value = 1
            COMMANDSql.Parameters(17).Value = CmbCountry.SelectedValue
            COMMANDSql.Parameters(18).Value = 0
            COMMANDSql.Parameters(19).Value = CmbProviderGroup.SelectedValue
            COMMANDSql.Parameters(20).Value = TxtNotes.Text
            COMMANDSql.Parameters(21).Value = ""
            COMMANDSql.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            COMMANDSql.Parameters(23).Value = TxtTaxNo.Text
            ' PCType receives the combo's SelectedIndex, not its SelectedValue, so the item order
            ' in CmbType determines the stored value.
            COMMANDSql.Parameters(24).Value = CmbType.SelectedIndex
            COMMANDSql.Parameters(25).Value = ChAddTax.Checked
            COMMANDSql.Parameters(26).Value = TxtCustomerNameEng.Text
            COMMANDSql.Parameters(27).Value = TxtIdnitityNo.Text
            COMMANDSql.Parameters(28).Value = CmbTypeDif.SelectedValue
            ' The first status entry (index 0) stores PcStatus True; any other selection stores
            ' False.
            If CmbStats.SelectedIndex = 0 Then
                COMMANDSql.Parameters(29).Value = True
            Else
                COMMANDSql.Parameters(29).Value = False
            End If
            COMMANDSql.Parameters(30).Value = 0
            COMMANDSql.Parameters(31).Value = TxtBulidNo.Text
            COMMANDSql.Parameters(32).Value = TxtSubNo.Text
            COMMANDSql.Parameters(33).Value = TxtGroupVatNo.Text
            COMMANDSql.Parameters(34).Value = TxtDist.Text
            COMMANDSql.Parameters(35).Value = 0
            EFFECTED = COMMANDSql.ExecuteNonQuery()
            ' The transfer log entry is written after ExecuteNonQuery whatever row count it
            ' returned.
            Clsmain.SaveAllTransfer("إضافة مورد", 10, 0, TxtCustomerNo.Text, BranchID)
            ' Only a positive affected-row count locks the code box, returns the form to browse
            ' state and calls FillCom. If the procedure suppresses row counts, ExecuteNonQuery
            ' returns -1 and the form stays in edit state.
            If EFFECTED > 0 Then
                TxtCustomerNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        ' Reached after the Try block whether or not an exception was caught, so the command is
        ' disposed and the connection closed in both cases.
        COMMANDSql.Dispose()
        ConnectionString.Close()
    End Sub


End Class
