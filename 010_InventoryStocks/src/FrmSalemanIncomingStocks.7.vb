' Saves one stock document as an AllInvoices header plus one detail row per grid line, and opens
' related forms from two labels. SaveRecord first totals the grid with SUMTotalSave. When editing,
' it deletes the stored invoice; when creating, it draws new numbers. It then inserts the header
' and every detail row in one SQL transaction, so all of them commit or none do. Only after the
' commit does it post the accounting entry, write the activity log and refresh the navigation
' list. The value 4 marks this document kind throughout: FrmValue, numbering, posting and movement
' lookup all use it.
Imports System.Data.SqlClient
Imports BasicData.ClsMainData
Imports BasicData.ClsUser
Imports Accounting.ClsPoAcc
Imports BasicData.ComputerInfo
Partial Public Class FrmSalemanIncomingStocks
    Inherits Form
    ''' <summary>
    ''' X decides the mode. When True, the invoice under the current TxtID is removed and rewritten
    ''' under the same code. When False, new numbers are drawn and a new invoice is inserted.
    ''' </summary>
    Public Sub SaveRecord()
        ' The total is computed once, before any database work. It goes into both @TotalInv and
        ' @NetInv, since the header always sends a discount of 0, and it is passed to accounting
        ' posting after the commit.
        Dim Total As Double = SUMTotalSave()
        Dim RowUp As Integer
        Dim cn As New SqlConnection With {.ConnectionString = SqlConstring}
        ' The connection was just created, so it is always closed at this point and is always
        ' opened here.
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim Tr As SqlTransaction
        Dim CMD As New SqlCommand With {.Connection = cn}
        ' The transaction starts outside the Try, and every command below is enlisted in it. The
        ' delete, the header insert and all detail inserts therefore succeed or roll back
        ' together.
        Tr = cn.BeginTransaction()
        CMD.Transaction = Tr
        CMD.CommandType = CommandType.StoredProcedure
        Try
            If X = True Then
                ' In edit mode the existing record is deleted first by its InvoiceCode, so the
                ' insert below can write it again with the same code.
                CMD.CommandText = "Delete_AllInvioces"
                CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                CMD.Parameters(0).Value = CInt(TxtID.Text)
                RowUp = CMD.ExecuteNonQuery
            ElseIf X = False Then
' Line1 is the retry target. When a new header insert affects no rows and the number box is
' read-only, control jumps back here to draw fresh numbers.
Line1:
                ' The internal code always gets a new value from Clsmain.MaxRecord2 over
                ' AllInvoices.InvoiceCode.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                ' The visible number is regenerated only while the box is read-only, scoped by
                ' FrmValue 4, branch and financial year. If the user is allowed to type a number,
                ' the typed value is kept.
                If TxtInvoiceNo.ReadOnly = True Then TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 4, "BranchID", BranchID, "FinancialID", FinancialID)
Line2:
            End If
            ' Clear is required because the delete branch already added @InvoiceCode at index 0,
            ' and a retry would also leave the previous parameters behind. Every value below is
            ' set by position, so the index must match the order of the Add calls.
            CMD.Parameters.Clear()
            CMD.CommandText = "Insert_AllInvoices"
            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(0).Value = TxtID.Text
            CMD.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(1).Value = TxtInvoiceNo.Text
            CMD.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(2).Value = 0
            CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(3).Value = BranchID
            CMD.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(4).Value = 0
            CMD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new record is stamped with the logged-in user. An edit keeps the original user
            ' (UserOldNo) only when ChangeUserNo holds the string "True".
            If X = False Then
                CMD.Parameters(5).Value = UserLoginID
            ElseIf X = True Then
                If ChangeUserNo = "True" Then CMD.Parameters(5).Value = UserOldNo Else CMD.Parameters(5).Value = UserLoginID
            End If
            CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(6).Value = FinancialID
            CMD.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CMD.Parameters(7).Value = ""
            CMD.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(8).Value = 0
            CMD.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(9).Value = ""
            CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(10).Value = DTInvoice.Text
            CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date column stores the other calendar form of the same date. With
            ' CalnderID 0 the text is passed to ConvertDateCalendarH; with any other value it goes
            ' to ConvertDateCalendarG.
            If CalnderID = 0 Then CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text) Else CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            CMD.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(12).Value = Total
            CMD.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(13).Value = 0
            CMD.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(14).Value = Total
            CMD.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(15).Value = TxtNote.Text
            CMD.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(16).Value = False
            CMD.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(17).Value = 0
            CMD.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The RbSalesman radio drives three parameters together. Checked gives PayType 0, the
            ' selected salesman in @SalesManCode and 0 in @AccID. Unchecked gives PayType 1,
            ' salesman 0 and the account from CmbAccountName.
            If RbSalesman.Checked Then CMD.Parameters(18).Value = 0 Else CMD.Parameters(18).Value = 1
            CMD.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(19).Value = 0
            CMD.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' FrmValue 4 tags this document kind. The same 4 filters MaxRecord8, GetPostDoc, the
            ' movement lookup and the navigation combo, so changing it here alone would split
            ' those queries.
            CMD.Parameters(20).Value = 4
            CMD.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters(21).Value = ""
            CMD.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' PriceID stores the combo box position (SelectedIndex), not its SelectedValue.
            CMD.Parameters(22).Value = CmbPrice.SelectedIndex
            CMD.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(23).Value = 0
            CMD.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(24).Value = 0
            CMD.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(25).Value = TxtDtTo.Text
            CMD.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            If RbSalesman.Checked Then CMD.Parameters(26).Value = CmbNameSalesman.SelectedValue Else CMD.Parameters(26).Value = 0
            CMD.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(27).Value = False
            CMD.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(28).Value = 0
            CMD.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(29).Value = 0
            CMD.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(30).Value = 0
            CMD.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(31).Value = TxtTime.Text
            CMD.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(32).Value = CmbCostCenter.SelectedValue
            CMD.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            If RbSalesman.Checked Then CMD.Parameters(33).Value = 0 Else CMD.Parameters(33).Value = CmbAccountName.SelectedValue
            CMD.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(34).Value = 0
            CMD.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(35).Value = 0
            CMD.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(36).Value = 0
            CMD.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(37).Value = 0
            CMD.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(38).Value = 0
            CMD.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(39).Value = 0
            CMD.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(40).Value = 0
            CMD.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(41).Value = 0
            CMD.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads leading digits and never throws. For example, "2x" gives 2 and an empty
            ' box gives 0.
            CMD.Parameters(42).Value = Val(TxtType.Text)
            CMD.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(43).Value = ""
            CMD.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(44).Value = ""
            CMD.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(45).Value = 0
            CMD.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(46).Value = 0
            CMD.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters(47).Value = 0
            CMD.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(48).Value = ""
            CMD.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(49).Value = 0
            CMD.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(50).Value = 0
            CMD.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(51).Value = ""
            CMD.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            CMD.Parameters(52).Value = DBNull.Value
            CMD.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The supply date reuses the value already placed in @DateGr at index 10, so it always
            ' equals the invoice date.
            CMD.Parameters(53).Value = CMD.Parameters(10).Value
            CMD.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(54).Value = ""
            CMD.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(55).Value = ""
            CMD.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(56).Value = DBNull.Value
            CMD.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters(57).Value = 0
            CMD.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(58).Value = 0
            CMD.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(59).Value = ""
            CMD.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            CMD.Parameters(60).Value = ""
            CMD.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(61).Value = ""
            CMD.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(62).Value = ""
            CMD.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(63).Value = ""
            CMD.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(64).Value = 0
            CMD.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(65).Value = 0
            CMD.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(66).Value = 0
            CMD.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(67).Value = ""
            CMD.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(68).Value = ""
            CMD.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(69).Value = ""
            CMD.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(70).Value = 0
            CMD.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            CMD.Parameters(71).Value = DBNull.Value
            CMD.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(72).Value = ""
            CMD.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(73).Value = False
            CMD.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(74).Value = 0
            CMD.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(75).Value = ""
            CMD.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(76).Value = 0
            CMD.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(77).Value = True
            CMD.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(78).Value = 0
            CMD.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            CMD.Parameters(79).Value = ""
            CMD.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(80).Value = ""
            CMD.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(81).Value = ""
            CMD.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(82).Value = False
            CMD.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(83).Value = ""
            CMD.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(84).Value = False
            RowUp = CMD.ExecuteNonQuery
            ' A header insert that affected rows continues to the details. For a new record that
            ' affected none, a read-only number sends control back to Line1 for new numbers;
            ' otherwise the method leaves. In edit mode, zero rows still falls through to the
            ' details.
            If RowUp > 0 Then
            ElseIf X = False Then
                If TxtInvoiceNo.ReadOnly = True Then GoTo Line1 Else Exit Sub
            End If
            ' The detail parameters are added once, outside the loop. Each row then only
            ' overwrites values by index 0 to 33, which must stay aligned with this Add order.
            CMD.Parameters.Clear()
            CMD.CommandText = "Insert_AllInvoicesDetails"
            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each DGV As DataGridViewRow In DGVINVOICE.Rows
                ' IsNewRow skips the grid's blank entry row, so only committed grid lines are
                ' written.
                If Not DGV.IsNewRow Then
                    CMD.Parameters(0).Value = TxtID.Text
                    ' These cells are converted with .ToString. An empty (Nothing) cell throws
                    ' here, which reaches the Catch and rolls back the whole save, header
                    ' included.
                    CMD.Parameters(1).Value = DGV.Cells("ItemID").Value.ToString
                    CMD.Parameters(2).Value = DGV.Cells("UnitID").Value.ToString
                    CMD.Parameters(3).Value = DGV.Cells("WarehouseID").Value.ToString
                    ' Numeric cells pass through Val, so blank or non-numeric quantities and
                    ' prices are stored as 0. For example, "3.5 kg" becomes 3.5.
                    CMD.Parameters(4).Value = Val(DGV.Cells("Quantity").Value)
                    CMD.Parameters(5).Value = Val(DGV.Cells("QuantityBouns").Value)
                    CMD.Parameters(6).Value = Val(DGV.Cells("QuantityFull").Value)
                    CMD.Parameters(7).Value = Val(DGV.Cells("Price").Value.ToString)
                    CMD.Parameters(8).Value = Val(DGV.Cells("TotalDetails").Value.ToString)
                    CMD.Parameters(9).Value = Val(DGV.Cells("DiscountDetails").Value.ToString)
                    CMD.Parameters(10).Value = Val(DGV.Cells("NetDetails").Value.ToString)
                    CMD.Parameters(11).Value = Val(DGV.Cells("CostPrice").Value.ToString)
                    CMD.Parameters(12).Value = 0
                    CMD.Parameters(13).Value = DGV.Cells("OfferItem").Value.ToString
                    CMD.Parameters(14).Value = DGV.Cells("ProductItem").Value.ToString
                    CMD.Parameters(15).Value = DGV.Cells("SerialNo").Value.ToString
                    CMD.Parameters(16).Value = DGV.Cells("NotesItem").Value.ToString
                    CMD.Parameters(17).Value = 0
                    CMD.Parameters(18).Value = 0
                    CMD.Parameters(19).Value = ""
                    CMD.Parameters(20).Value = 0
                    CMD.Parameters(21).Value = 0
                    CMD.Parameters(22).Value = 0
                    CMD.Parameters(23).Value = 0
                    CMD.Parameters(24).Value = DGV.Cells("BatchNo").Value.ToString
                    CMD.Parameters(25).Value = 0
                    CMD.Parameters(26).Value = 0
                    CMD.Parameters(27).Value = 0
                    CMD.Parameters(28).Value = ""
                    CMD.Parameters(29).Value = 0
                    CMD.Parameters(30).Value = 0
                    CMD.Parameters(31).Value = ""
                    CMD.Parameters(32).Value = ""
                    ' The line sequence is the grid position plus one. A row at index 0 is stored
                    ' as 1, and a row at index 2 as 3.
                    CMD.Parameters(33).Value = DGV.Index + 1
                    ' RowUp is overwritten on each row, so after the loop it holds the last row's
                    ' count. With no grid lines it keeps the header insert's count.
                    RowUp = CMD.ExecuteNonQuery
                End If
            Next
            ' The commit comes before posting and logging, so those later calls run on saved data
            ' and outside this transaction.
            Tr.Commit()
            If RowUp > 0 Then
                ' When GetPostDoc("4") is on, the document is always posted. Otherwise it is
                ' re-posted only if GetEnter10 finds an existing movement entry for this number,
                ' branch, financial year and type 4. A blank result skips posting.
                If Clsmain.GetPostDoc("4") = True Then
                    ClsPoAcc.ValdationPostDoc("4", TxtID.Text, Total)
                Else
                    Dim AccountMoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 4)
                    If AccountMoveID.ToString = "" Then
                    Else
                        ClsPoAcc.ValdationPostDoc("4", TxtID.Text, Total)
                    End If
                End If
                ' Once saved, the number is locked and the toolbar buttons are re-enabled. The
                ' next save of this record therefore regenerates numbers only on a new record.
                TxtInvoiceNo.ReadOnly = True : BTNENABLEDTRUE()
                If X = False Then
                    ' A new record logs an add entry under form type 31 with action 0. It then
                    ' reloads the navigation list filtered by branch, FrmValue 4 and permissions,
                    ' and jumps to the last record.
                    Clsmain.SaveAllTransfer("إضافة أمر صرف مخزني", 31, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "4", LisNo, TxtInvoiceNo.Text, PermissionString) : BTNLASTRECORD()
                ElseIf X = True Then
                    ' An edit logs action 1 with before-and-after figures. AmountBefer,
                    ' RecordBefer and DateBefer are compared against the new total, grid row count
                    ' and date.
                    Clsmain.SaveAllTransferDoc("تعديل أمر صرف مخزني", 31, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                End If
                Beep()
                ' PostGaid runs last, after posting, so it can refer to the movement just created;
                ' focus then moves to the New button.
                PostGaid(UserLoginID) : BtnNew.Focus()
            End If
        Catch ex As Exception : Tr.Rollback() : End Try
        CMD.Dispose() : cn.Close()
    End Sub
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        ' A label showing "0" has no entry to open. A non-zero value also requires permission 44
        ' before the form is shown.
        If LblGaidNo.Text = "0" Then Exit Sub Else If ClsPer.HasPermission(PermissionString, 44) = False Then Exit Sub
        ' The movement entry form receives this label's document number through DocNoR and opens
        ' as a child of the same MDI parent.
        Dim FrmCallName = New Accounting.FrmMovementsEntry With {.DocNoR = LblGaidNo.Text} : FrmCallName.MdiParent = Me.MdiParent : FrmCallName.Show()
    End Sub
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        ' Opening the user activity report requires a non-zero label and permission 477.
        If LblUserNo.Text = "0" Then Exit Sub Else If ClsPer.HasPermission(PermissionString, 477) = False Then Exit Sub
        ' The report is filtered by form type 31, the same type SaveRecord uses when logging, and
        ' by the current invoice number.
        Dim FrmCallName = New BasicData.FrmReportOfAllTransUser With {.FrmTypeID = 31, .FrmInINo = TxtInvoiceNo.Text} : FrmCallName.MdiParent = Me.MdiParent : FrmCallName.Show()
    End Sub
End Class
