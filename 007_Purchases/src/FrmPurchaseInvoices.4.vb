' Controls how the purchase-invoice form shows an existing invoice. It locks editing and deleting
' once the posting window has passed, once a journal entry exists, or once a return invoice is
' linked, and it shows the posting status. It loads invoice lines, purchase-order data and expense
' totals into the grid and fields. It also moves between records through the LisNo list and maps
' function keys to the toolbar buttons. DGVINVOICE is bound to the shared table TbD, which
' FillGridAdju and FillPurchaesOrder refill. Tb2 must be loaded by FillGridUnit before
' SumUnitItems can name units, and many methods swallow exceptions, leaving controls as they were.
Imports Inventory_Stocks
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Narrows the edit and delete buttons left enabled by earlier setup, then shows a security
    ''' label chosen from whichever of the two is still enabled, so it must run after the buttons
    ''' have their browse-mode state.
    ''' </summary>
    Sub PostDone()
        Dim date1 As String = Format(Now, "yyyy/MM/dd")
        ' The deadline is the invoice date plus PostDayNo days. Both dates are compared as
        ' year/month/day text, so if PostDayNo is 3, edit and delete stay available through the
        ' third day after the invoice and lock from the fourth.
        Dim date2 As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If date1 > date2 Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If

        'صلاحيات تحديدا إلغاء الترحيل
        If ClsPer.HasPermission(PermissionString, 342) = False Then 'إلغاء الترحيل
            'User Post Or UnPostـــــــــــــــــــــــــــــــــــــــــــــ
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, CStr(12)) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If


        ' Delete enabled gives the "LewSe" pink label. Edit enabled without delete gives the
        ' "MidSe" khaki label. Neither enabled gives the "HiSe" green-yellow label.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki

        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow

        End If

    End Sub

    'عرض الترحيل واسم المستخدم الذي قام بالترحيل 
    Sub PostGaid(ByVal UserIDR As String)
        ' With a blank invoice number nothing is changed, and any lookup failure is swallowed, so
        ' the title and labels keep their previous values.
        Try
            If TxtInvoiceNo.Text = "" Then

            Else
                ' X holds the journal entry number returned for this invoice under code 12. The
                ' comparison with 0 converts it numerically, so "0" means not posted and any other
                ' value is shown in the title and enables the browse-entry button.
                Dim X As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, CStr(12))
                If X = 0 Then 'لايوجد ترحيل
                    Me.Text = Clsmain.GetMsg("PurchaseInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", CStr(UserIDR))
                    BtnBrowseGaid.Enabled = False
                Else
                    Me.Text = Clsmain.GetMsg("PurchaseInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & X & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", CStr(UserIDR))
                    BtnBrowseGaid.Enabled = True
                End If

                ' LblGaidNo and LblUserNo keep the entry number and the posting user for later use
                ' by the form, even when the entry number is 0.
                LblGaidNo.Text = X 'رقم القيد عند الترحيل
                LblUserNo.Text = UserIDR 'المستخدم الذي رحل القيد
            End If

        Catch ex As Exception
        End Try

    End Sub

    Function GetReturnNo()
        Dim MAXCODE As String = ""
        'reference no
        LblReturnInNo.Text = Clsmain.MaxAccount("Select Max(InvoiceID) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & 13 & " and ReturnInvoiceID='" & TxtInvoiceNo.Text.Replace("'", "''") & "'")
        ' A result of "0" leaves the buttons untouched. Any other result means a linked return
        ' exists, so edit and delete are disabled however PostDone set them.
        If LblReturnInNo.Text = "0" Then

        Else
            BtnDelete.Enabled = False
            BtnEdit.Enabled = False
        End If

        Return (MAXCODE)
    End Function

    Private Sub FillGridAdju()
        Dim ItemName As String = ""
        ' Picks the Arabic or English item-name column by the current UI language, and the choice
        ' feeds straight into the SELECT text below.
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
        End If
        ' Forces the transfer rate to at least 1 before it is written into the SQL as a divisor
        ' for PriceF, so a blank or zero rate never divides by zero.
        If Val(TxtPriceTransfer.Text) <= 0 Then TxtPriceTransfer.Text = 1
        ' CmbItemNameD shows the item name, with " # " and the batch number added when BatchNo is
        ' not empty. PriceF is Price divided by the transfer rate and rounded to 4 places, so a
        ' Price of 37.5 at a rate of 3.75 gives 10.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID," & _
                                "Case When  BatchNo ='' then " & ItemName & " else " & ItemName & " +' # '+ BatchNo end  as CmbItemNameD" & _
                                ",UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,Round(Price/" & Val(TxtPriceTransfer.Text) & ",4) as PriceF,TaxCode,AmountVan,ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode and BranchID=@BranchID Order By ID", SqlConstring)
        ' Lines are keyed by TxtID, the internal invoice code, not by the visible invoice number.
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' Attaching a SqlCommandBuilder lets the shared adapter Ad generate insert, update and
        ' delete commands for TbD from this SELECT.
        cmd = New SqlCommandBuilder(Ad)
        ' TbD is cleared before filling because the grid stays bound to the same table instance,
        ' and rows from the previous invoice would otherwise remain.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()

    End Sub

    ''' <summary>
    ''' Copies a purchase order, identified by OrderNo, into a new invoice. It fills the header and
    ''' provider fields, loads the order's lines into the grid, and then recalculates totals and
    ''' unit summaries in that order.
    ''' </summary>
    Private Sub LoadDispalyPuOrder()
        Try
            Dim Cnnn As New SqlConnection
            Cnnn.ConnectionString = SqlConstring
            Dim CMMm As New SqlCommand
            CMMm.Connection = Cnnn
            Cnnn.Open()
            CMMm.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            CMMm.Parameters.AddWithValue("@InvoiceCode", OrderNo & "")
            CMMm.Parameters.AddWithValue("@BranchID", BranchID & "")
            Dim Dr As SqlDataReader = CMMm.ExecuteReader
            If Dr.Read Then
                TxtOrderNo.Text = Dr!InvoiceID.ToString
                ' The note records the source order number with a fixed Arabic prefix, so the
                ' order can be traced from the invoice.
                TxtNote.Text = "رقم طلب الشراء / " & Dr!InvoiceID.ToString
                CmbTypeInvoice.SelectedIndex = CInt(Dr!PayType.ToString)
                CmbNameProvider.SelectedValue = Dr!PrCuID.ToString
                ' A PrCuID of 0 means the order has no provider account. In that case the name,
                ' mobile, address and tax number come from the order row itself, the balance and
                ' credit fields are zeroed, and ProTax is set to "1".
                If Dr!PrCuID.ToString = 0 Then
                    CmbNameProvider.Text = Dr!CustomerName.ToString
                    TxtMobielNo.Text = Dr!MobileCustomer.ToString
                    TxtAddress.Text = Dr!AddressCustomer.ToString
                    TxtTaxNo.Text = Dr!PCTaxNo.ToString
                    LblProviderBalance.Text = 0
                    TsPeriodProvider.Text = 0
                    TsMaxCreditProvider.Text = 0
                    TxtPerCu.Text = 0
                    ProTax = "1"
                Else
                    ' For a linked provider, GetAccountsTree loads its details into ClsCust, and
                    ' ProTax takes the provider's tax type. That type later scales each item's tax
                    ' percentage.
                    ClsCust.GetAccountsTree(Dr!PrCuID.ToString, "1", BranchID)
                    CmbNameProvider.Text = ClsCust.CustomerName
                    ProTax = ClsCust.CustomerTypeTax
                    LblProviderBalance.Text = Val(ClsCust.CustomerBal)
                    TsPeriodProvider.Text = Val(ClsCust.CustomerPeriod)
                    TsMaxCreditProvider.Text = Val(ClsCust.CustomerMaxBal)
                    TxtPerCu.Text = ClsCust.CustomerPerDis
                    ' The balance text colour depends on the result of GetBalanceAcc for this
                    ' account under the user's account permissions.
                    If Clsmain.GetBalanceAcc(ClsCust.CustomerAccID, PermissionStringAcc) = True Then
                        LblProviderBalance.ForeColor = Color.White
                    Else
                        LblProviderBalance.ForeColor = Color.Navy
                    End If
                    TxtMobielNo.Text = ClsCust.CustomerMobileNo
                    TxtAddress.Text = ClsCust.CustomerAddress
                    TxtTaxNo.Text = ClsCust.CustomerTaxNo
                End If
                TxtCardNo.Text = Dr!CardNoCustomer.ToString
                TxtRefNo.Text = Dr!ReferenceNo.ToString
                TxtContractNo.Text = Dr!ContractNo.ToString
                TxtContractDetail.Text = Dr!ContractDetails.ToString
                DTDue.Text = Dr!DueDate.ToString
            Else
                ' If no order matches, the form is cleared, but the line, total and unit steps
                ' below still run.
                CLEARDATA()
            End If
            Dr.Close()
            CMMm.Dispose()
            Cnnn.Close()

            ' The order matters. Due data comes first, then the order's lines replace TbD, and
            ' only then can SUMTotal, FillData and SumUnitItems work on the loaded rows. If an
            ' exception occurs earlier, none of these steps run.
            DueDataProvider()
            FillPurchaesOrder()
            SUMTotal()
            FillData()
            SumUnitItems()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same query as FillGridAdju but keyed by OrderNo. It does not force the transfer
    ''' rate to 1 and does not call FillData, which its caller does after SUMTotal.
    ''' </summary>
    Private Sub FillPurchaesOrder()
        Dim ItemName As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemName = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID," & _
                                "Case When  BatchNo ='' then " & ItemName & " else " & ItemName & " +' # '+ BatchNo end  as CmbItemNameD" & _
                                ",UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,Round(Price/" & Val(TxtPriceTransfer.Text) & ",4) as PriceF,TaxCode,AmountVan,ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode and BranchID=@BranchID Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", OrderNo & "")
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub

    ''' <summary>
    ''' Sets TxtExAmount to this invoice's expenses under form type 12. T "0" adds the expense tax
    ''' to the amount and T "1" sums the amount alone. Any other T leaves the command text empty, so
    ''' the reader call fails and the catch leaves the field at 0.
    ''' </summary>
    Private Sub LoadDisplayExp(ByVal T As String)
        Try
            TxtExAmount.Text = 0
            Dim Cnnn As New SqlConnection
            Cnnn.ConnectionString = SqlConstring
            Dim CMMm As New SqlCommand
            CMMm.Connection = Cnnn
            Cnnn.Open()
            If T = "0" Then
                CMMm.CommandText = "Select sum(Amount+TaxAmountExp) As D from ExpensesPurchase_Sales where InvoiceID=@InvoiceID and BranchID=@BranchID and TypeFrm=12"
            ElseIf T = "1" Then
                CMMm.CommandText = "Select sum(Amount) As D from ExpensesPurchase_Sales where InvoiceID=@InvoiceID and BranchID=@BranchID and TypeFrm=12"
            End If
            CMMm.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            CMMm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim Dr As SqlDataReader = CMMm.ExecuteReader
            If Dr.Read Then

                ' When no expense rows exist, SUM returns NULL, which Val turns into 0. The total
                ' is rounded to 2 places before GetDis formats it.
                TxtExAmount.Text = Clsmain.GetDis(CStr(Math.Round(Val(Dr!D.ToString), 2)))
            End If
            Dr.Close()
            Cnnn.Close()

        Catch ex As Exception
        End Try
    End Sub

#Region "  Buttom Controls  "

    Private Sub BtnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNext.Click

        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()

    End Sub
    Private Sub BtnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Every navigation routine only changes the selected index in LisNo and then reloads through
    ''' GetInvoiceShow, so LisNo is the single source for record order.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()

    End Sub
    Private Sub BTNPREVIETRECORD()

        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()


    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()


    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()

    End Sub

    ''' <summary>
    ''' Builds the position label from the 1-based index and the list count. For example, index 0 of
    ''' 5 items shows 1 and 5, disables First and Previous, and enables Next and Last.
    ''' </summary>
    Private Sub RecordCount()
        Try

            Dim iCount As Integer
            Dim iCurrentRecord As Integer
            Dim bMoveClick As Boolean = False
            Dim bMovePrevious As Boolean = False

            iCount = LisNo.Items.Count
            iCurrentRecord = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & iCurrentRecord.ToString & Clsmain.GetMsg("ToN") & iCount.ToString
            If LisNo.SelectedIndex > 0 Then
                bMoveClick = True
            End If

            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                bMovePrevious = True
            End If
            BtnFirst.Enabled = bMoveClick
            BtnPrevious.Enabled = bMoveClick
            BtnNext.Enabled = bMovePrevious
            BtnLast.Enabled = bMovePrevious
            ' An empty list leaves nothing to show, so the form fields are cleared.
            If iCount = 0 Then
                CLEARDATA()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' Shared by the numeric entry boxes. Codes 48 to 57 (digits) pass through, as do 46 (".") and
    ''' 8 (backspace), and every other key is suppressed by setting Handled.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtTaxItem.KeyPress, TxtBounsQty.KeyPress, TxtTaxPerItem.KeyPress, TxtPriceTransfer.KeyPress, TxtNetItems.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Return
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the unit lookup table Tb2 with MDCode and MName pairs. SumUnitItems reads unit names
    ''' from this table, so it must be filled first.
    ''' </summary>
    Private Sub FillGridUnit()
        Try

            Dim ChangeNamee As String = ""
            Ad2 = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            cmd2 = New SqlCommandBuilder(Ad2)
            Tb2.Clear()
            Ad2.Fill(Tb2)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a per-unit quantity summary for LblQtyUnit. Quantities are summed by UnitID across
    ''' all grid rows, and each unit is printed on its own line with its name from Tb2.
    ''' </summary>
    Sub SumUnitItems()
        Try
            Dim ItemsUint As String = ""

            Dim dic As New Dictionary(Of String, Integer)
            Dim UnitID As Integer
            Dim qty As Decimal
            ' If the grid has two rows for unit 3 with quantities 2 and 5 and one row for unit 4
            ' with quantity 1, the dictionary ends with 3 mapped to 7 and 4 mapped to 1. The label
            ' then reads "7 <unit 3 name>" and "1 <unit 4 name>" on separate lines.
            For X As Integer = 0 To DGVINVOICE.Rows.Count - 1
                UnitID = DGVINVOICE.Rows(X).Cells("UnitID").Value
                qty = Val(DGVINVOICE.Rows(X).Cells("Quantity").Value)
                If Not dic.ContainsKey(UnitID) Then
                    dic.Add(UnitID, qty)
                Else
                    dic(UnitID) = dic(UnitID) + qty
                End If
            Next

            For X As Int16 = 0 To dic.Count - 1

                If ItemsUint = "" Then
                    ' Min(MName) over rows matching MDCode returns that unit's name. An empty
                    ' result, such as when Tb2 is not loaded, prints only the quantity.
                    ItemsUint = dic.Values(X) & " " & Tb2.Compute("Min(MName)", "MDCode='" & dic.Keys(X) & "'").ToString

                Else
                    ItemsUint = ItemsUint & vbCrLf & dic.Values(X) & " " & Tb2.Compute("Min(MName)", "MDCode='" & dic.Keys(X) & "'").ToString

                End If
            Next

            LblQtyUnit.Text = ItemsUint
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the fill quantity, price, cost, tax code and tax rate for the chosen item and unit.
    ''' The unscaled rate is kept in TaxPerOld, and the displayed rate is that rate times ProTax, so
    ''' a 15 rate becomes 15 when ProTax is "1" and 0 when it is "0".
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CStr(1), "5")
        TxtQtyFill.Text = Val(ClsItem.ItemQtyFill)
        TxtPrice.Text = Math.Round(Val(ClsItem.ItemSalesPrics), 4)
        TxtCostPrice.Text = Math.Round(Val(ClsItem.ItemCostPrice), 4)
        TxtTaxCode.Text = ClsItem.ItemTaxCode
        TaxPerOld = Val(ClsItem.ItemTaxPer)
        TxtTaxPerItem.Text = Val(ClsItem.ItemTaxPer) * Val(ProTax)
    End Sub
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Row deletion and loading a row into the editor happen only while Save is enabled,
            ' that is, while the invoice is being edited.
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim Asw As String = CStr(MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign))
                    ' 6 is DialogResult.Yes. After the row is removed, totals, filled data and
                    ' unit summaries are recalculated, and the entry fields are cleared.
                    If Asw = 6 Then
                        DGVINVOICE.Rows.RemoveAt(CInt(DeleteROW))
                        SUMTotal()
                        FillData()
                        SumUnitItems()
                        ClearText()
                        DeleteROW = ""
                        CmbItemNo.Focus()
                    End If
                Else

                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' The sequence matters. Item handling and the unit change run first and fill
                    ' catalogue prices, then the row's own prices, discount and tax overwrite
                    ' them, so the editor shows what was saved on the line.
                    CmbItemNo_Leave(sender, e)

                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString

                    ' The batch list is rebuilt for this item and warehouse before the saved batch
                    ' is selected. Otherwise the batch value may not exist in the combo.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    TxtPriceCurr.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("PriceF").Value.ToString), 4)
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 4)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 4)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 4)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 2)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtCostPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 4)
                    TxtTaxCode.Text = DGVINVOICE.CurrentRow.Cells("TaxCode").Value.ToString
                    TxtQty.Focus()

                End If

            End If

            ' The serial column works in both modes. SerialNoR and NotesItemR carry the row's
            ' values into FrmInvoiceSerialNo and are written back to the row after the modal
            ' dialog closes, and the dialog is editable only when this form is in edit mode.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then

                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim frm As New FrmInvoiceSerialNo()

                If BtnSave.Enabled = True Then
                    frm.DGVINVOICE.ReadOnly = False
                    frm.TxtNote.ReadOnly = False
                    frm.BtnSave.Enabled = True
                    frm.DGVINVOICE.AllowUserToAddRows = True
                Else
                    frm.DGVINVOICE.ReadOnly = True
                    frm.TxtNote.ReadOnly = True
                    frm.BtnSave.Enabled = False
                    frm.DGVINVOICE.AllowUserToAddRows = False
                End If

                frm.ShowDialog()

                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""

            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' PK toggles on every call, so only every other call acts on the key and the calls in
        ' between just reset the flag. The function returns the default False, so keys still
        ' continue through normal processing.
        If PK = 0 Then
            ' Each shortcut checks the matching toolbar button's Enabled state, so keys follow the
            ' same permissions and mode rules as the buttons.
            If keyData = Keys.F1 Then
                ShowProvider()
            End If

            If keyData = Keys.F8 Then
                If BtnDelete.Enabled = True Then
                    DELETERECORDmESSGE()
                End If
            End If

            If keyData = Keys.F2 Then
                If BtnNew.Enabled = True Then
                    NEWRECORD()
                End If
            End If

            If keyData = Keys.F6 Then
                If BtnUndo.Enabled = True Then
                    BTNUNDORECORD()
                End If
            End If

            If keyData = Keys.F7 Then
                If BtnFind.Enabled = True Then
                    BTNFINDRECORD()
                End If
            End If

            If keyData = Keys.F3 Then
                If BtnEdit.Enabled = True Then
                    BTNEDITRECORD()
                End If
            End If
            If keyData = Keys.F4 Then
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                End If
            End If
            If keyData = Keys.F5 Then
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                End If
            End If
            If keyData = Keys.Escape Then
                If BtnExit.Enabled = True Then
                    Me.Close()
                End If
            End If


            PK = 1
        Else
            PK = 0

        End If
    End Function

#Region "BtnVisTrue"
    ''' <summary>
    ''' Puts the form into browse mode: Save and Undo are off, the other toolbar buttons are on,
    ''' text boxes are disabled, and the line-entry extras are hidden.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnEditPrice.Enabled = True

        ChkBons.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        ToolStripMenuItem8.Enabled = True
        ' Runs after the blanket enabling above, so any change it makes to these buttons takes
        ' precedence.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        Label26.Visible = False
        TxtPriceCurr.Visible = False

        DeleteROW = ""

        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        Panel4.Enabled = True
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ChPayTax.Enabled = False
    End Sub
#End Region




End Class
