' Edits, deletes, loads and searches supplier rows in the ProviderCustomers table, always filtered
' on FrmValueCust = 1. Typing in TxtSearch fills LisBSearch through Clsmain.SearchTabNo10, and a
' selection there calls ShowBranches, which copies one row into the form's controls.
' BTNUPDATERECORD checks permission before editing is allowed, and UPDATERECORD sends the control
' values to the Update_Customers stored procedure by parameter position. ProcessCmdKey routes
' function keys to the same routines as the buttons, but only while the matching button is
' enabled. Option Compare Text makes every string "=" here case-insensitive, including the
' language checks.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmProviders
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the loaded record back through the stored procedure. The connection is opened outside
    ''' the Try, so a failure to open reaches the caller. Any error inside the Try is swallowed
    ''' without a message, and the form then stays as it was.
    ''' </summary>
    Public Sub UPDATERECORD()

        Dim MyConnection As New SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()

        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        MyCommand.CommandType = CommandType.StoredProcedure
        Try
            MyCommand.CommandText = "Update_Customers"

            ' Values are assigned below by position (0 to 35), so this Add order must match those
            ' indexes exactly. Inserting or removing a parameter here shifts every later index.
            MyCommand.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input

            MyCommand.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            MyCommand.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@TypeIdnitityNo", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PcStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input

            MyCommand.Parameters.Add("@PCBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@PCIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            MyCommand.Parameters.Add("@SpecialOffersID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Text is passed to Int parameters and converted only when the command executes.
            ' Non-numeric text therefore fails at ExecuteNonQuery and lands in the empty Catch.
            MyCommand.Parameters(0).Value = TxtCustomerID.Text
            MyCommand.Parameters(1).Value = TxtCustomerNo.Text
            MyCommand.Parameters(2).Value = BranchID
            MyCommand.Parameters(3).Value = TxtCustomerNameArb.Text
            MyCommand.Parameters(4).Value = TxtCustomerContactArb.Text
            MyCommand.Parameters(5).Value = TxtPhone.Text
            MyCommand.Parameters(6).Value = TxtFax.Text
            MyCommand.Parameters(7).Value = TxtMobile.Text
            MyCommand.Parameters(8).Value = TxtCustomerAddressArb.Text


            ' An empty combo sends DBNull instead of SelectedValue, so the city column is cleared
            ' rather than given a stale value.
            If CmbCity.Text = "" Then
                MyCommand.Parameters(9).Value = DBNull.Value
            Else
                MyCommand.Parameters(9).Value = CmbCity.SelectedValue
            End If
            MyCommand.Parameters(10).Value = TxtPOBox.Text
            MyCommand.Parameters(11).Value = TxtZip.Text
            MyCommand.Parameters(12).Value = TxtEmail.Text
            MyCommand.Parameters(13).Value = TxtAccountNo.Text
            ' The discount type is fixed at 0. The discount value goes through Val, so "12.5x"
            ' gives 12.5 and "" gives 0.
            MyCommand.Parameters(14).Value = 0
            MyCommand.Parameters(15).Value = Val(TxtDiscountCash.Text)
            ' FrmValueCust is fixed at 1, the same flag that loading, searching and deleting
            ' filter on, so the row stays visible to this form.
            MyCommand.Parameters(16).Value = 1

            If CmbCountry.Text = "" Then
                MyCommand.Parameters(17).Value = DBNull.Value
            Else
                MyCommand.Parameters(17).Value = CmbCountry.SelectedValue
            End If

            MyCommand.Parameters(18).Value = 0 ' Saleman
            MyCommand.Parameters(19).Value = CmbProviderGroup.SelectedValue
            MyCommand.Parameters(20).Value = TxtNotes.Text
            ' Notes2 is always sent as an empty string; only Notes1 comes from the form.
            MyCommand.Parameters(21).Value = ""

            MyCommand.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            MyCommand.Parameters(23).Value = TxtTaxNo.Text
            ' The type is stored as the combo's index, and ShowBranches restores it with
            ' Val(PCType) as an index, so the combo's item order is part of the stored data.
            MyCommand.Parameters(24).Value = CmbType.SelectedIndex
            MyCommand.Parameters(25).Value = ChAddTax.Checked

            MyCommand.Parameters(26).Value = TxtCustomerNameEng.Text
            MyCommand.Parameters(27).Value = TxtIdnitityNo.Text
            MyCommand.Parameters(28).Value = CmbTypeDif.SelectedValue
            ' Index 0 maps to True and any other index to False. ShowBranches reverses this by
            ' mapping False back to index 1.
            If CmbStats.SelectedIndex = 0 Then
                MyCommand.Parameters(29).Value = True
            Else
                MyCommand.Parameters(29).Value = False
            End If
            ' PeriodID and SpecialOffersID (index 35) are always sent as 0.
            MyCommand.Parameters(30).Value = 0

            MyCommand.Parameters(31).Value = TxtBulidNo.Text
            MyCommand.Parameters(32).Value = TxtSubNo.Text
            MyCommand.Parameters(33).Value = TxtGroupVatNo.Text
            MyCommand.Parameters(34).Value = TxtDist.Text
            MyCommand.Parameters(35).Value = 0

            Dim A As Integer = MyCommand.ExecuteNonQuery
            ' The audit entry is written before A is checked, so it is logged even when no row
            ' matched. The third argument is 1 here and 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("تعديل مورد", 10, 1, TxtCustomerNo.Text, BranchID)

            ' A is the affected-row count, so the form only leaves edit mode when at least one row
            ' was updated.
            If A > 0 Then

                TxtCustomerNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' This local X shadows the form-level X that BTNUPDATERECORD sets to True. FillCom
                ' reloads the list and loses the selection, so the index is saved first and
                ' restored afterwards.
                Dim X As Integer
                X = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = X
            End If
        Catch EX As Exception

        End Try
        ' These lines run after the Try whether or not it failed, so the command and connection
        ' are released in both cases.
        MyCommand.Dispose()
        MyConnection.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As System.EventArgs) Handles BtnEdit.Click

        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Does not write anything. It requires a loaded record (non-empty code), then checks
    ''' permission 581, falling back to a PIN dialog. Only after both checks does it set the form
    ''' flag and switch the buttons.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim FrmConfig As New Classes.FrmConfimPasswordPIN
            FrmConfig.ShowDialog()
            ' A P of 0 from the PIN dialog cancels; any other value lets editing proceed.
            If FrmConfig.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As System.EventArgs) Handles BtnUndo.Click

        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards unsaved edits by reloading the selected list entry from the database; nothing is
    ''' written.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtCustomerNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' F2 adds, F3 edits, F4 prints, F5 saves, F6 undoes, F8 deletes, F11 archives and Escape
    ''' closes, each only while its button is enabled. No value is returned, so the result is False,
    ''' and every key, Enter included, still goes on to the focused control after these actions.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into a Tab keystroke, so it moves focus to the next control.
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

        If keyData = Keys.F11 Then

            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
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
    ''' Needs a loaded record, then a Yes on the confirmation, then permission 581 or the PIN
    ''' dialog, in that order. Answering No exits before any permission prompt appears.
    ''' </summary>
    Public Sub DELETEDRECORD()

        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim result As String
        result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If result = vbYes Then
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim FrmConfig As New Classes.FrmConfimPasswordPIN
                FrmConfig.ShowDialog()
                If FrmConfig.P = 0 Then Exit Sub
            End If


            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()


            Dim MyCommand As New SqlCommand
            MyCommand.Connection = MyConnection
            MyCommand.CommandType = CommandType.Text
            Try
                ' The FrmValueCust = 1 condition means an ID whose row has another flag value
                ' deletes nothing. A is then 0, and the method ends without a message.
                MyCommand.CommandText = "Delete from dbo.ProviderCustomers   where  ProviderCustomerID =@ProviderCustomerID And FrmValueCust=1"
                MyCommand.Parameters.AddWithValue("@ProviderCustomerID", TxtCustomerID.Text)
                Dim A As Integer = MyCommand.ExecuteNonQuery
                ' The audit entry, account-number deletion, clearing and list reload happen only
                ' after a row was actually removed. If the DELETE throws, the NotDeleteN message
                ' appears and the account number is kept.
                If A > 0 Then
                    Clsmain.SaveAllTransfer("حذف مورد", 10, 2, TxtCustomerNo.Text, BranchID)
                    Clsmain.DeleteAccountNo(TxtAccountNo.Text)

                    CLEARDATA()
                    FillCom()
                End If
            Catch EX As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            MyCommand.Dispose()
            MyConnection.Close()
        Else

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every selection change reloads the chosen record; errors are ignored here.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch EX As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Lets through digits (codes 48 to 57), the dot (46) and backspace (8), and blocks everything
    ''' else. Several dots are accepted, so "1.2.3" can be typed.
    ''' </summary>
    Private Sub TxtPayment_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the row with the given ID into the controls and returns no value. When no row matches,
    ''' the controls keep their previous contents, but ShowDataBalance still runs.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Try
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = MyConnection
            Dim dr As SqlDataReader
            MyConnection.Open()
            cmd.CommandText = "select * from ProviderCustomers where ProviderCustomerID =@ProviderCustomerID And FrmValueCust=1"
            cmd.Parameters.AddWithValue("@ProviderCustomerID", ValueID)


            dr = cmd.ExecuteReader
            If (dr.Read()) Then
                TxtCustomerID.Text = dr("ProviderCustomerID").ToString
                TxtCustomerNo.Text = dr("ProviderCustomerCode").ToString
                TxtCustomerNameArb.Text = dr("PCName").ToString
                TxtCustomerNameEng.Text = dr("PCNameEng").ToString
                TxtCustomerContactArb.Text = dr("PCPerson").ToString
                TxtCustomerAddressArb.Text = dr("PCAddress").ToString
                TxtFax.Text = dr("Fax").ToString
                TxtAccountNo.Text = dr("AccID").ToString
                TxtMobile.Text = dr("Mobile").ToString
                TxtEmail.Text = dr("EMail").ToString
                TxtZip.Text = dr("Zip").ToString
                TxtPOBox.Text = dr("PBox").ToString
                TxtPhone.Text = dr("Phone").ToString
                ' Val turns a NULL discount (empty string) into 0 and drops any trailing text.
                TxtDiscountCash.Text = Val(dr("DiscountPriceValue").ToString)
                TxtNotes.Text = dr("Notes1").ToString
                TxtBarcodeNo.Text = dr("BarcodeNo").ToString

                ' The country is set first and FillCity runs before the city is assigned, so the
                ' city is chosen from whatever list FillCity leaves behind.
                CmbCountry.SelectedValue = dr("CountryID").ToString
                FillCity()
                CmbCity.SelectedValue = dr("CityID").ToString
                TxtTaxNo.Text = dr("TaxNo").ToString
                ' The text "True" or "False" is converted to Boolean. A NULL gives "", which
                ' cannot be converted, so the Catch is reached, the remaining fields stay unset
                ' and ShowDataBalance is skipped.
                ChAddTax.Checked = dr("Taxable").ToString
                CmbType.SelectedIndex = Val(dr("PCType").ToString)
                CmbProviderGroup.SelectedValue = Val(dr("GroupNo").ToString)

                TxtIdnitityNo.Text = dr("IdnitityNo").ToString

                CmbTypeDif.SelectedValue = Val(dr("TypeIdnitityNo").ToString)

                TxtBulidNo.Text = dr("PCBulidNo").ToString
                TxtSubNo.Text = dr("PCExtraNo").ToString
                TxtGroupVatNo.Text = dr("PCGroupVATNo").ToString
                TxtDist.Text = dr("PCIDistrict").ToString
                ' The column text is compared with False, so "False" selects index 1 and "True"
                ' selects index 0, mirroring the mapping in UPDATERECORD.
                If dr("PcStatus").ToString = False Then
                    CmbStats.SelectedIndex = 1
                Else
                    CmbStats.SelectedIndex = 0
                End If
            End If
            dr.Close()
            MyConnection.Close()
            ShowDataBalance()
        Catch EX As Exception

        End Try


    End Function
    ''' <summary>
    ''' CmbSearch chooses the field to match: 0 code, 1 name, 2 tax number, 3 phone, 4 contact
    ''' person, 5 Notes1. The language chooses whether the list shows PCName or PCNameEng. Any other
    ''' language, or no search selection, leaves LisBSearch unchanged, and the search is limited to
    ''' the current BranchID.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSearch.TextChanged

        If CmbSearch.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "ProviderCustomerCode", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "ProviderCustomerCode", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            End If
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "PCName", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "PCNameEng", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            End If
        ElseIf CmbSearch.SelectedIndex = 2 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "TaxNo", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "TaxNo", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            End If
        ElseIf CmbSearch.SelectedIndex = 3 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "Phone", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "Phone", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            End If
        ElseIf CmbSearch.SelectedIndex = 4 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "PCPerson", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "PCPerson", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)

            End If
        ElseIf CmbSearch.SelectedIndex = 5 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "Notes1", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "Notes1", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' FrmTreeAccount passes its choice back through AccNoR, where "0" means no account was chosen.
    ''' ShowData first fills the names and tax number from TreeAccount. ShowDataReady then
    ''' overwrites them from any existing supplier row with that account, so existing supplier data
    ''' wins.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim F As New FrmTreeAccount
        F.ShowDialog()
        TxtAccountNo.Text = AccNoR
        If Not TxtAccountNo.Text.ToString = "0" Then
            ShowData(TxtAccountNo.Text)
            ShowDataReady(TxtAccountNo.Text)
            TxtCustomerNameArb.Focus()
        End If
        ' Resetting AccNoR makes a cancelled browse next time read as "0" instead of reusing this
        ' account.
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Copies only the account's names and tax number; if no account matches, the fields are left
    ''' untouched.
    ''' </summary>
    Public Function ShowData(ByVal AccIDR As String)
        Try
            Dim Mycon As New SqlConnection
            Mycon.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Mycon
            Dim dr As SqlDataReader
            Mycon.Open()
            cmd.CommandText = "Select AccName,AccNameEng,TaxNo from TreeAccount where AccID =@AccID"
            cmd.Parameters.AddWithValue("@AccID", AccIDR)
            dr = cmd.ExecuteReader()
            If (dr.Read()) Then
                TxtCustomerNameArb.Text = dr("AccName").ToString
                TxtCustomerNameEng.Text = dr("AccNameEng").ToString
                TxtTaxNo.Text = dr("TaxNo").ToString
            End If
            dr.Close()
            Mycon.Close()
        Catch EX As Exception

        End Try
    End Function
    ''' <summary>
    ''' Fills contact, address and tax fields from a supplier row that already uses this account. It
    ''' leaves TxtCustomerID, TxtCustomerNo, the discount, the barcode and the group unchanged, so
    ''' the current record's identity is kept.
    ''' </summary>
    Public Function ShowDataReady(ByVal AccIDR As String)
        Try
            Dim Mycon As New SqlConnection
            Mycon.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Mycon
            Dim dr As SqlDataReader
            Mycon.Open()
            cmd.CommandText = "Select * from ProviderCustomers where AccID =@AccID And FrmValueCust=1"
            cmd.Parameters.AddWithValue("@AccID", AccIDR)
            dr = cmd.ExecuteReader()
            If (dr.Read()) Then
                TxtCustomerNameArb.Text = dr("PCName").ToString
                TxtCustomerNameEng.Text = dr("PCNameEng").ToString
                TxtCustomerContactArb.Text = dr("PCPerson").ToString
                TxtCustomerAddressArb.Text = dr("PCAddress").ToString
                TxtFax.Text = dr("Fax").ToString
                TxtAccountNo.Text = dr("AccID").ToString
                TxtMobile.Text = dr("Mobile").ToString
                TxtEmail.Text = dr("EMail").ToString
                TxtZip.Text = dr("Zip").ToString
                TxtPOBox.Text = dr("PBox").ToString
                TxtPhone.Text = dr("Phone").ToString
                TxtNotes.Text = dr("Notes1").ToString
                CmbCountry.SelectedValue = dr("CountryID").ToString
                FillCity()
                CmbCity.SelectedValue = dr("CityID").ToString
                ChAddTax.Checked = dr("Taxable").ToString
                CmbType.SelectedIndex = Val(dr("PCType").ToString)
                TxtTaxNo.Text = dr("TaxNo").ToString
                TxtIdnitityNo.Text = dr("IdnitityNo").ToString
                TxtBulidNo.Text = dr("PCBulidNo").ToString
                TxtSubNo.Text = dr("PCExtraNo").ToString
                TxtGroupVatNo.Text = dr("PCGroupVATNo").ToString
                TxtDist.Text = dr("PCIDistrict").ToString
                CmbTypeDif.SelectedValue = dr("TypeIdnitityNo").ToString
                ' The same "False" to index 1 and "True" to index 0 mapping as ShowBranches.
                If dr("PcStatus").ToString = False Then
                    CmbStats.SelectedIndex = 1
                Else
                    CmbStats.SelectedIndex = 0
                End If

            End If
            dr.Close()
            Mycon.Close()
        Catch EX As Exception

        End Try
    End Function

End Class
