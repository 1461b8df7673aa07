' Saves, edits, deletes and displays customer records for this form through SQL Server. SAVERECORD
' and UPDATERECORD fill the same 36 positional parameters from the form's controls and run the
' Insert_Customers and Update_Customers stored procedures. ShowBranches does the reverse, reading
' one ProviderCustomers row back into those controls. Every write sends FrmValueCust as 0, and the
' read and the delete both filter on FrmValueCust=0, so these paths work on the same set of rows.
' Button clicks and the function-key shortcuts in ProcessCmdKey call the same Public subs, and
' each database method opens and closes its own connection from SqlConstring. Option Compare Text
' makes the string comparisons below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts a new customer from the current control values, then locks the code box, restores
    ''' the buttons and refills the lists when the procedure reports affected rows.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        ' The connection is opened before the Try, so a failure to open goes to the caller instead
        ' of the empty Catch below.
        cn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' Parameters are added in the same order that the value assignments below index them.
            ' Inserting or reordering an Add shifts every later index, so the values would land in
            ' the wrong procedure arguments.
            cmd.CommandText = "Insert_Customers"

            'Input
            cmd.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeIdnitityNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PcStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpecialOffersID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Text is assigned to Int parameters and converted only at execution. Non-numeric text
            ' makes ExecuteNonQuery throw, and control goes to the empty Catch with nothing saved.
            cmd.Parameters(0).Value = TxtCustomerID.Text
            cmd.Parameters(1).Value = TxtCustomerNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtCustomerNameArb.Text
            cmd.Parameters(4).Value = TxtCustomerContactArb.Text
            cmd.Parameters(5).Value = TxtPhone.Text
            cmd.Parameters(6).Value = TxtFax.Text
            cmd.Parameters(7).Value = TxtMobile.Text
            cmd.Parameters(8).Value = TxtCustomerAddressArb.Text

            ' A blank city sends DBNull. Otherwise the combo's bound value is sent, not its text.
            If CmbCity.Text = "" Then
                cmd.Parameters(9).Value = DBNull.Value
            Else
                cmd.Parameters(9).Value = CmbCity.SelectedValue
            End If
            cmd.Parameters(10).Value = TxtPOBox.Text
            cmd.Parameters(11).Value = TxtZip.Text
            cmd.Parameters(12).Value = TxtEmail.Text
            cmd.Parameters(13).Value = TxtAccountNo.Text
            ' The combo position is stored, not a bound value, so ShowBranches restores it by
            ' index. With no selection this sends -1.
            cmd.Parameters(14).Value = CmbPrice.SelectedIndex
            ' Val reads the leading number and ignores the rest: "12.5" gives 12.5, "7x" gives 7,
            ' and "" gives 0.
            cmd.Parameters(15).Value = Val(TxtDiscountCash.Text)
            ' FrmValueCust is always 0 here, which is the value ShowBranches and DELETEDRECORD
            ' filter on, so a saved record can be loaded and deleted from this form.
            cmd.Parameters(16).Value = 0

            If CmbCountry.Text = "" Then
                cmd.Parameters(17).Value = DBNull.Value
            Else
                cmd.Parameters(17).Value = CmbCountry.SelectedValue
            End If
            ' Unlike city and country, a blank salesman sends 0 rather than DBNull. ShowBranches
            ' reads that 0 back through Val.
            If CmbNameSalesman.Text.Trim <> "" Then
                cmd.Parameters(18).Value = CmbNameSalesman.SelectedValue
            Else
                cmd.Parameters(18).Value = 0
            End If

            cmd.Parameters(19).Value = CmbCustomerGroup.SelectedValue
            cmd.Parameters(20).Value = TxtNotes.Text
            ' Notes2 is always written empty. Only Notes1 is loaded back into TxtNotes.
            cmd.Parameters(21).Value = ""
            cmd.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            cmd.Parameters(23).Value = TxtTaxNo.Text
            cmd.Parameters(24).Value = CmbType.SelectedIndex
            cmd.Parameters(25).Value = ChAddTax.Checked
            cmd.Parameters(26).Value = TxtCustomerNameEng.Text
            cmd.Parameters(27).Value = TxtIdnitityNo.Text
            cmd.Parameters(28).Value = CmbTypeDif.SelectedValue
            ' Status maps combo index 0 to True and any other index to False. ShowBranches applies
            ' the inverse mapping when loading.
            If CmbStats.SelectedIndex = 0 Then
                cmd.Parameters(29).Value = True
            Else
                cmd.Parameters(29).Value = False
            End If
            ' PeriodID is always sent as 0 from this form.
            cmd.Parameters(30).Value = 0
            cmd.Parameters(31).Value = TxtBulidNo.Text
            cmd.Parameters(32).Value = TxtSubNo.Text
            cmd.Parameters(33).Value = TxtGroupVatNo.Text
            cmd.Parameters(34).Value = TxtDist.Text
            ' Like the price type, the special offer is stored as a combo index and restored by
            ' SelectedIndex.
            cmd.Parameters(35).Value = CmbSpecialOffers.SelectedIndex

            ' ExecuteNonQuery returns the affected-row count. If the procedure suppresses row
            ' counts it returns -1, and the success branch below is skipped even though the insert
            ' ran.
            Dim result As Integer = cmd.ExecuteNonQuery()
            ' The log call comes before the result check, so it runs even when zero rows are
            ' reported. It passes 0 as its third argument, while the update passes 1 and the
            ' delete passes 2.
            Clsmain.SaveAllTransfer("إضافة عميل", 12, 0, TxtCustomerNo.Text, BranchID)

            ' On success the customer code becomes read-only again, the buttons return to browse
            ' state, and FillCom reloads the lists so they include the new record.
            If result > 0 Then ' check for the result
                TxtCustomerNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                Call FillCom()

            End If
        Catch ex As Exception
        End Try
        ' These lines follow the Try block, so the command and connection are released both after
        ' success and after a caught exception.
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Updates the displayed customer using the same parameter list and value mapping as
    ''' SAVERECORD. Any change to one mapping has to be mirrored in the other to keep them
    ''' consistent.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Update_Customers"

            'Input
            cmd.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeIdnitityNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PcStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpecialOffersID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Parameter 0 carries the existing ProviderCustomerID from the loaded record, which
            ' identifies the row to update.
            cmd.Parameters(0).Value = TxtCustomerID.Text
            cmd.Parameters(1).Value = TxtCustomerNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtCustomerNameArb.Text
            cmd.Parameters(4).Value = TxtCustomerContactArb.Text
            cmd.Parameters(5).Value = TxtPhone.Text
            cmd.Parameters(6).Value = TxtFax.Text
            cmd.Parameters(7).Value = TxtMobile.Text
            cmd.Parameters(8).Value = TxtCustomerAddressArb.Text

            If CmbCity.Text = "" Then
                cmd.Parameters(9).Value = DBNull.Value
            Else
                cmd.Parameters(9).Value = CmbCity.SelectedValue
            End If
            cmd.Parameters(10).Value = TxtPOBox.Text
            cmd.Parameters(11).Value = TxtZip.Text
            cmd.Parameters(12).Value = TxtEmail.Text
            cmd.Parameters(13).Value = TxtAccountNo.Text
            cmd.Parameters(14).Value = CmbPrice.SelectedIndex
            cmd.Parameters(15).Value = Val(TxtDiscountCash.Text)
            cmd.Parameters(16).Value = 0


            If CmbCountry.Text = "" Then
                cmd.Parameters(17).Value = DBNull.Value
            Else
                cmd.Parameters(17).Value = CmbCountry.SelectedValue
            End If
            If CmbNameSalesman.Text.Trim <> "" Then
                cmd.Parameters(18).Value = CmbNameSalesman.SelectedValue
            Else
                cmd.Parameters(18).Value = 0
            End If

            cmd.Parameters(19).Value = CmbCustomerGroup.SelectedValue
            cmd.Parameters(20).Value = TxtNotes.Text
            cmd.Parameters(21).Value = ""
            cmd.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            cmd.Parameters(23).Value = TxtTaxNo.Text
            cmd.Parameters(24).Value = CmbType.SelectedIndex
            cmd.Parameters(25).Value = ChAddTax.Checked
            cmd.Parameters(26).Value = TxtCustomerNameEng.Text
            cmd.Parameters(27).Value = TxtIdnitityNo.Text
            cmd.Parameters(28).Value = CmbTypeDif.SelectedValue
            If CmbStats.SelectedIndex = 0 Then
                cmd.Parameters(29).Value = True
            Else
                cmd.Parameters(29).Value = False
            End If
            cmd.Parameters(30).Value = 0
            cmd.Parameters(31).Value = TxtBulidNo.Text
            cmd.Parameters(32).Value = TxtSubNo.Text
            cmd.Parameters(33).Value = TxtGroupVatNo.Text
            cmd.Parameters(34).Value = TxtDist.Text
            cmd.Parameters(35).Value = CmbSpecialOffers.SelectedIndex
            Dim result As Integer = cmd.ExecuteNonQuery()
            ' Logged with 1 as the third argument before the result is checked, just as the insert
            ' is.
            Clsmain.SaveAllTransfer("تعديل عميل", 12, 1, TxtCustomerNo.Text, BranchID)

            If result > 0 Then ' check for the result
                TxtCustomerNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' The list position is captured before FillCom and restored afterwards. If the
                ' index differs after refilling, setting it raises SelectedIndexChanged, which
                ' reloads the record through ShowBranches.
                Dim i As Integer = LisBSearch.SelectedIndex
                Call FillCom()
                LisBSearch.SelectedIndex = i

            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Only switches the form into edit mode; nothing is written to the database here.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Requires a loaded customer code. Users without permission 581 must then pass the PIN dialog
    ''' before the buttons switch to edit state.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim FrmCon As New Classes.FrmConfimPasswordPIN
            FrmCon.ShowDialog()
            ' A P of 0 from the PIN dialog aborts, leaving the form in browse state.
            If FrmCon.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading, from the database, the record selected in the search
    ''' list, and returns the buttons to browse state.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtCustomerNo.ReadOnly = True
        ' A record created but not yet shown in the list is not restored here; only the list's
        ' selected value is reloaded.
        ShowBranches(LisBSearch.SelectedValue)

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletion, including confirmation and the permission check, happens in DELETEDRECORD, which
    ''' the F8 shortcut also calls.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()

    End Sub
    ''''''''''''''''''' Short KEY '''''''''''''''''''''
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ''To Deal With Enter (Next Control)
        If keyData = 13 Then
            ' keyData 13 is Enter. It is turned into a Tab keystroke so Enter moves focus to the
            ' next control in tab order.
            SendKeys.Send("{TAB}")
        Else
        End If
        '' MULTI KEY (F8) ''
        If keyData = (Keys.F8) Then
            ' Each shortcut below runs only while its button is enabled, so the keyboard follows
            ' the same browse/edit state the buttons show.
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else : End If
        End If
        If keyData = (Keys.F4) Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else : End If
        End If
        If keyData = (Keys.F2) Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else : End If
        End If
        If keyData = (Keys.F6) Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else : End If
        End If
        If keyData = (Keys.F3) Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else : End If
        End If
        If keyData = (Keys.F5) Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else : End If
        End If
        If keyData = (Keys.F11) Then
            If BtnArchive.Enabled = True Then
                Call BTNARCHIVERECORED()
            Else : End If
        End If
        ''''''''''' SINGLE KEY ''''''''''''''''''
        If keyData = (Keys.Escape) Then
            ' Escape closes the form when Exit is enabled. The function ends without a return
            ' value, so it returns False and each key continues through normal processing after
            ' these actions.
            If BtnExit.Enabled = True Then
                Me.Close()
            Else : End If
        Else
        End If

    End Function
    ''' <summary>
    ''' Deletes the displayed customer after a Yes confirmation and, for users without permission
    ''' 581, a successful PIN check. On success it also removes the account number and clears the
    ''' form.
    ''' </summary>
    Public Sub DELETEDRECORD()
        Dim msgs As String
        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' The dialog result is stored in a String and then compared with vbYes; any answer other
        ' than Yes skips the whole delete.
        msgs = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If msgs = vbYes Then
            ' Permission is checked only after the user confirms, using the same permission number
            ' and PIN dialog as editing.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim FrmCon As New Classes.FrmConfimPasswordPIN
                FrmCon.ShowDialog()
                If FrmCon.P = 0 Then
                    Exit Sub
                End If
            End If
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Try
                ' The row is matched by ProviderCustomerID and only when FrmValueCust is 0. A row
                ' with any other FrmValueCust is left alone, and the method does nothing further.
                cmd.CommandText = "Delete from dbo.ProviderCustomers   where  ProviderCustomerID = @ProviderCustomerID And FrmValueCust=0"
                cmd.Parameters.AddWithValue("@ProviderCustomerID", TxtCustomerID.Text)
                Dim result As Integer = cmd.ExecuteNonQuery()

                ' Logging, account deletion and clearing happen only when a row was actually
                ' removed. A zero count leaves the form showing the record.
                If result > 0 Then ' check for the result
                    Clsmain.SaveAllTransfer("حذف عميل", 12, 2, TxtCustomerNo.Text, BranchID)
                    ' The account is deleted by the number still displayed in TxtAccountNo, which
                    ' is why this runs before CLEARDATA empties the controls.
                    Clsmain.DeleteAccountNo(TxtAccountNo.Text)
                    Call CLEARDATA()
                    Call FillCom()
                End If
            Catch ex As Exception
                ' Any exception from the delete or the follow-up calls shows the NotDeleteN
                ' message. The cleanup lines after the Try still run.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))

            End Try
            cmd.Dispose()
            cn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Selecting a customer in the search list loads that record. Errors are caught here as well as
    ''' inside ShowBranches.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Loads one customer row into the form controls, then refreshes the balance and branch
    ''' displays. It returns no value; callers use it only for its effect on the form.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Try


            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select * from ProviderCustomers where ProviderCustomerID = @ProviderCustomerID And FrmValueCust=0"
            ' The string id is converted to Int at execution. A non-numeric value throws and is
            ' caught below, leaving the controls unchanged.
            cmd.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Value = ValueID
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' With no matching row, the controls keep their previous values, but ShowDataBalance
            ' and FillBranchCustomer still run afterwards.
            If dr.Read() Then
                TxtCustomerID.Text = dr("ProviderCustomerID").ToString()
                TxtCustomerNo.Text = dr("ProviderCustomerCode").ToString()
                TxtCustomerNameArb.Text = dr("PCName").ToString()
                TxtCustomerNameEng.Text = dr("PCNameEng").ToString()
                TxtCustomerContactArb.Text = dr("PCPerson").ToString()
                TxtCustomerAddressArb.Text = dr("PCAddress").ToString()
                TxtFax.Text = dr("Fax").ToString()
                TxtAccountNo.Text = dr("AccID").ToString()
                TxtMobile.Text = dr("Mobile").ToString()
                TxtEmail.Text = dr("EMail").ToString()
                TxtZip.Text = dr("Zip").ToString()
                TxtPOBox.Text = dr("PBox").ToString()
                TxtPhone.Text = dr("Phone").ToString()
                ' Val turns a NULL discount, read as "", into 0, so the box shows 0 rather than
                ' staying empty.
                TxtDiscountCash.Text = Val(dr("DiscountPriceValue").ToString())
                TxtNotes.Text = dr("Notes1").ToString()
                TxtBarcodeNo.Text = dr("BarcodeNo").ToString()

                ' The country is set before FillCity runs and the city is set after it, so the
                ' city value is applied to the list FillCity has just built.
                CmbCountry.SelectedValue = dr("CountryID").ToString()
                FillCity()
                CmbCity.SelectedValue = dr("CityID").ToString
                ' A NULL or 0 salesman becomes 0 through Val. This matches the 0 that saving sends
                ' for a blank salesman.
                CmbNameSalesman.SelectedValue = Val(dr("SalemanID").ToString())
                CmbCustomerGroup.SelectedValue = Val(dr("GroupNo").ToString())
                ' Price type, type and special offer are restored by index, mirroring how they
                ' were saved as SelectedIndex values.
                CmbPrice.SelectedIndex = dr("DiscountPriceType").ToString
                TxtTaxNo.Text = dr("TaxNo").ToString()
                ChAddTax.Checked = dr("Taxable").ToString
                CmbType.SelectedIndex = Val(dr("PCType").ToString())


                TxtIdnitityNo.Text = dr("IdnitityNo").ToString
                CmbTypeDif.SelectedValue = Val(dr("TypeIdnitityNo").ToString)
                TxtBulidNo.Text = dr("PCBulidNo").ToString
                TxtSubNo.Text = dr("PCExtraNo").ToString
                TxtGroupVatNo.Text = dr("PCGroupVATNo").ToString
                TxtDist.Text = dr("PCIDistrict").ToString
                CmbSpecialOffers.SelectedIndex = Val(dr("SpecialOffersID").ToString())

                ' Status inverts the save mapping: a stored False selects index 1, and anything
                ' else selects index 0.
                If dr("PcStatus").ToString = False Then
                    CmbStats.SelectedIndex = 1
                Else
                    CmbStats.SelectedIndex = 0
                End If

            End If

            ' The reader is closed before its connection, and both are closed before the follow-up
            ' refreshes run.
            dr.Close()
            cn.Close()
            ShowDataBalance()
            FillBranchCustomer()

        Catch ex As Exception
        End Try
    End Function

End Class
