' Saves one stock document to SQL Server and handles two label clicks that open related forms.
' SaveRecord runs a single transaction: in edit mode (X True) it deletes the existing invoice by
' code, and in new mode it fetches a fresh code and number. It then inserts the header through
' Insert_AllInvoices and one detail row per grid line through Insert_AllInvoicesDetails. Only
' after commit does it post the accounting entry, log the action and refresh the buttons and
' record list. It shares form state with the rest of the partial class: X, TxtID, TxtInvoiceNo,
' BranchID, FinancialID and the grid DGVINVOICE.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Accounting.FrmMovementsEntry
Imports BasicData.FrmReportOfAllTransUser
Imports Classes.ClsMainClass
Imports Inventory_Stocks.Inventory_Stocks
Partial Public Class FrmSalemanOutStocks
    Inherits Form

    ''' <summary>
    ''' Saves either a new document or an edited one, depending on X. The only success signal is the
    ''' UI refresh at the end, because failures are rolled back inside the Catch and never reported
    ''' to the caller.
    ''' </summary>
    Public Sub SaveRecord()
        ' The total is computed once before the connection opens. The same value feeds @TotalInv
        ' and @NetInv (the discount is always 0 here) and the posting call after commit.
        Dim TotalSave As Double = SUMTotalSave()

        Dim NumRecordefect As Integer
        Dim ConnectionSave As New SqlConnection
        ConnectionSave.ConnectionString = SqlConstring
        If ConnectionSave.State = ConnectionState.Closed Then ConnectionSave.Open()
        Dim TransactionSQL As SqlTransaction
        Dim SqlCommand As New SqlCommand()
        SqlCommand.Connection = ConnectionSave

        ' Every command run on this connection must carry this transaction, because ADO.NET
        ' refuses to execute a command without it while a local transaction is pending. Doing the
        ' delete and the inserts under one transaction means a failure in any later step also
        ' undoes the delete.
        TransactionSQL = ConnectionSave.BeginTransaction
        SqlCommand.Transaction = TransactionSQL
        SqlCommand.CommandType = CommandType.StoredProcedure
        Try
            ' Edit mode removes the stored invoice by its code so the inserts below can write it
            ' again under the same code. If TxtID does not hold an integer, CInt throws, and the
            ' Catch rolls everything back.
            If X = True Then
                SqlCommand.CommandText = "Delete_AllInvioces"
                SqlCommand.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                SqlCommand.Parameters(0).Value = CInt(TxtID.Text)
                NumRecordefect = SqlCommand.ExecuteNonQuery
            ElseIf X = False Then
' Retry target. Control jumps back here from the header-insert check when a new save with a
' read-only number affects no rows, so a fresh code and number are fetched before the insert is
' tried again.
X1:
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                ' The document number is regenerated only while the number box is read-only. An
                ' editable number keeps what the user typed, which is why a failed insert in that
                ' case rolls back instead of retrying.
                If TxtInvoiceNo.ReadOnly = True Then TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 3, "BranchID", BranchID, "FinancialID", FinancialID)
            End If


            ' Clearing is required because the delete left @InvoiceCode in the collection, and a
            ' GoTo retry arrives with all the header parameters already added. Values are then set
            ' by position, so each Parameters(n) index must match the order of the Add calls;
            ' inserting a parameter in the middle shifts every later index.
            SqlCommand.Parameters.Clear()
            SqlCommand.CommandText = "Insert_AllInvoices"
            SqlCommand.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(0).Value = TxtID.Text
            SqlCommand.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(1).Value = TxtInvoiceNo.Text
            SqlCommand.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(2).Value = 0
            SqlCommand.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(3).Value = BranchID

            SqlCommand.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(4).Value = 0


            SqlCommand.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' New saves record the logged-in user. Edits keep UserOldNo only when ChangeUserNo is
            ' the exact string "True"; any other value records the current user.
            If X = False Then
                SqlCommand.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    SqlCommand.Parameters(5).Value = UserOldNo
                Else
                    SqlCommand.Parameters(5).Value = UserLoginID
                End If
            End If
            SqlCommand.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(6).Value = FinancialID

            SqlCommand.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            SqlCommand.Parameters(7).Value = ""
            SqlCommand.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(8).Value = 0
            SqlCommand.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(9).Value = ""
            SqlCommand.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(10).Value = DTInvoice.Text

            SqlCommand.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The date string from DTInvoice goes to @DateGr as shown. @DateHi gets a converted
            ' form: ConvertDateCalendarH when CalnderID is 0, ConvertDateCalendarG for any other
            ' value.
            If CalnderID = 0 Then
                SqlCommand.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                SqlCommand.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            SqlCommand.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input

            SqlCommand.Parameters(12).Value = TotalSave

            SqlCommand.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(13).Value = 0

            SqlCommand.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(14).Value = TotalSave
            SqlCommand.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(15).Value = TxtNote.Text
            SqlCommand.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(16).Value = False
            SqlCommand.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(17).Value = 0
            SqlCommand.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The salesman radio button drives three parameters together. When checked, it gives
            ' PayType 0, the salesman's code from the combo and AccID 0. When unchecked, it gives
            ' PayType 1, SalesManCode 0 and the account from CmbAccountName. So exactly one of
            ' salesman or account carries a real value.
            If RbSalesman.Checked = True Then
                SqlCommand.Parameters(18).Value = 0
            Else
                SqlCommand.Parameters(18).Value = 1
            End If
            SqlCommand.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(19).Value = 0
            SqlCommand.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The constant 3 must stay consistent with the 3 used for MaxRecord8 above and for
            ' GetPostDoc, ValdationPostDoc, GetEnter10 and FILLCOMBOBOXUSER8 after the commit, or
            ' the numbering, posting and record list would look at different documents.
            SqlCommand.Parameters(20).Value = 3
            SqlCommand.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommand.Parameters(21).Value = ""

            SqlCommand.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' This stores the combo's position, not its selected value. With nothing selected,
            ' SelectedIndex is -1, and that is what gets saved.
            SqlCommand.Parameters(22).Value = CmbPrice.SelectedIndex

            SqlCommand.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(23).Value = 0

            SqlCommand.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(24).Value = 0

            SqlCommand.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            SqlCommand.Parameters(25).Value = ""

            SqlCommand.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            If RbSalesman.Checked = True Then
                SqlCommand.Parameters(26).Value = CmbNameSalesman.SelectedValue
            Else
                SqlCommand.Parameters(26).Value = 0
            End If

            SqlCommand.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(27).Value = False

            SqlCommand.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(28).Value = 0

            SqlCommand.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(29).Value = 0

            SqlCommand.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(30).Value = 0

            SqlCommand.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(31).Value = TxtTime.Text

            SqlCommand.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(32).Value = CmbCostCenter.SelectedValue

            SqlCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            If RbSalesman.Checked = True Then
                SqlCommand.Parameters(33).Value = 0
            Else
                SqlCommand.Parameters(33).Value = CmbAccountName.SelectedValue
            End If

            SqlCommand.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(34).Value = 0

            SqlCommand.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(35).Value = 0
            SqlCommand.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(36).Value = 0
            SqlCommand.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(37).Value = 0
            SqlCommand.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(38).Value = 0

            SqlCommand.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(39).Value = 0
            SqlCommand.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(40).Value = 0
            SqlCommand.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(41).Value = 0
            SqlCommand.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(42).Value = 0

            SqlCommand.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(43).Value = ""
            SqlCommand.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(44).Value = ""

            SqlCommand.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(45).Value = 0
            SqlCommand.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(46).Value = 0
            SqlCommand.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters(47).Value = 0
            SqlCommand.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(48).Value = ""
            SqlCommand.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(49).Value = 0


            SqlCommand.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(50).Value = 0

            SqlCommand.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(51).Value = ""

            SqlCommand.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' Null image and GUID columns are sent as DBNull.Value explicitly. Here nothing is
            ' left unset.
            SqlCommand.Parameters(52).Value = DBNull.Value
            SqlCommand.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @SupplyInDate copies whatever was placed in parameter 10 (@DateGr), so it always
            ' equals the invoice date text. It depends on index 10 still being @DateGr.
            SqlCommand.Parameters(53).Value = SqlCommand.Parameters(10).Value
            SqlCommand.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(54).Value = ""
            SqlCommand.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(55).Value = ""
            SqlCommand.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(56).Value = DBNull.Value
            SqlCommand.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters(57).Value = 0
            SqlCommand.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(58).Value = 0
            SqlCommand.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(59).Value = ""
            SqlCommand.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            SqlCommand.Parameters(60).Value = ""
            SqlCommand.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(61).Value = ""
            SqlCommand.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(62).Value = ""

            SqlCommand.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(63).Value = ""

            SqlCommand.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(64).Value = 0

            SqlCommand.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(65).Value = 0

            SqlCommand.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(66).Value = 0
            SqlCommand.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(67).Value = ""
            SqlCommand.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(68).Value = ""

            SqlCommand.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(69).Value = ""

            SqlCommand.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(70).Value = 0

            SqlCommand.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            SqlCommand.Parameters(71).Value = DBNull.Value

            SqlCommand.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(72).Value = ""
            SqlCommand.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(73).Value = False
            'Extra Fields

            SqlCommand.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(74).Value = 0

            SqlCommand.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(75).Value = ""

            SqlCommand.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(76).Value = 0
            SqlCommand.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(77).Value = True
            SqlCommand.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(78).Value = 0
            SqlCommand.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            SqlCommand.Parameters(79).Value = ""
            SqlCommand.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(80).Value = ""
            SqlCommand.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(81).Value = ""
            SqlCommand.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(82).Value = False
            SqlCommand.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(83).Value = ""
            SqlCommand.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(84).Value = False

            NumRecordefect = SqlCommand.ExecuteNonQuery
            ' A positive count means the header was written, and the empty branch simply carries
            ' on to the details. With 0 rows in new mode, a read-only number loops back to X1 for
            ' a new code and number. An editable number rolls back, cleans up and leaves without a
            ' message. In edit mode a 0 count is not checked and the details are still inserted.
            If NumRecordefect > 0 Then

            ElseIf X = False Then
                If TxtInvoiceNo.ReadOnly = True Then
                    GoTo X1
                Else
                    TransactionSQL.Rollback()
                    SqlCommand.Dispose()
                    ConnectionSave.Close()
                    Exit Sub
                End If
            End If

            ' The 34 detail parameters (indexes 0 to 33) are declared once. Their values are
            ' overwritten for each grid row, so the Add order here must match the index
            ' assignments inside the loop.
            SqlCommand.Parameters.Clear()
            SqlCommand.CommandText = "Insert_AllInvoicesDetails"
            SqlCommand.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input

            SqlCommand.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input

            SqlCommand.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            SqlCommand.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input

            SqlCommand.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            'Extra Fields
            SqlCommand.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input

            SqlCommand.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input

            For Each rowinvoice As DataGridViewRow In DGVINVOICE.Rows
                ' The grid's placeholder row for new entries is skipped, so only committed lines
                ' are saved.
                If Not rowinvoice.IsNewRow Then
                    ' Every detail row takes the header's code from TxtID, which in new mode was
                    ' set at X1 before the header insert.
                    SqlCommand.Parameters(0).Value = TxtID.Text
                    ' Text columns use .Value.ToString, so an empty (Nothing) cell throws. That
                    ' exception lands in the Catch and rolls back the whole save, header included.
                    SqlCommand.Parameters(1).Value = rowinvoice.Cells("ItemID").Value.ToString
                    SqlCommand.Parameters(2).Value = rowinvoice.Cells("UnitID").Value.ToString
                    SqlCommand.Parameters(3).Value = rowinvoice.Cells("WarehouseID").Value.ToString
                    ' Numeric columns go through Val, which reads the leading number and ignores
                    ' the rest. For example, "12.5 kg" becomes 12.5 and "abc" becomes 0, so bad
                    ' text saves as zero instead of failing.
                    SqlCommand.Parameters(4).Value = Val(rowinvoice.Cells("Quantity").Value)

                    SqlCommand.Parameters(5).Value = Val(rowinvoice.Cells("QuantityBouns").Value)

                    SqlCommand.Parameters(6).Value = Val(rowinvoice.Cells("QuantityFull").Value)
                    SqlCommand.Parameters(7).Value = Val(rowinvoice.Cells("Price").Value.ToString)
                    SqlCommand.Parameters(8).Value = Val(rowinvoice.Cells("TotalDetails").Value.ToString)
                    SqlCommand.Parameters(9).Value = Val(rowinvoice.Cells("DiscountDetails").Value.ToString)
                    SqlCommand.Parameters(10).Value = Val(rowinvoice.Cells("NetDetails").Value.ToString)

                    SqlCommand.Parameters(11).Value = Val(rowinvoice.Cells("CostPrice").Value.ToString)
                    SqlCommand.Parameters(12).Value = 0
                    SqlCommand.Parameters(13).Value = rowinvoice.Cells("OfferItem").Value.ToString
                    SqlCommand.Parameters(14).Value = rowinvoice.Cells("ProductItem").Value.ToString
                    SqlCommand.Parameters(15).Value = rowinvoice.Cells("SerialNo").Value.ToString
                    SqlCommand.Parameters(16).Value = rowinvoice.Cells("NotesItem").Value.ToString
                    SqlCommand.Parameters(17).Value = 0
                    SqlCommand.Parameters(18).Value = 0
                    SqlCommand.Parameters(19).Value = ""
                    SqlCommand.Parameters(20).Value = 0
                    SqlCommand.Parameters(21).Value = 0
                    SqlCommand.Parameters(22).Value = 0
                    SqlCommand.Parameters(23).Value = 0
                    SqlCommand.Parameters(24).Value = rowinvoice.Cells("BatchNo").Value.ToString
                    SqlCommand.Parameters(25).Value = 0
                    SqlCommand.Parameters(26).Value = 0
                    SqlCommand.Parameters(27).Value = 0
                    SqlCommand.Parameters(28).Value = ""
                    SqlCommand.Parameters(29).Value = 0
                    SqlCommand.Parameters(30).Value = 0
                    SqlCommand.Parameters(31).Value = ""
                    SqlCommand.Parameters(32).Value = ""
                    ' The line number is the grid position plus one. Three real rows save as 1, 2
                    ' and 3; the placeholder row is last and skipped, so it leaves no gap.
                    SqlCommand.Parameters(33).Value = rowinvoice.Index + 1
                    ' The count is overwritten on every row, so after the loop it holds only the
                    ' last detail insert's result.
                    NumRecordefect = SqlCommand.ExecuteNonQuery
                End If
            Next
            ' Commit happens only after every row is inserted. An exception anywhere earlier skips
            ' it and goes to the rollback in the Catch.
            TransactionSQL.Commit()

            ' This tests the last detail row's count. With no detail rows it still holds the
            ' header insert's count; for example, a header insert of 1 and an empty grid still
            ' counts as a success here.
            If NumRecordefect > 0 Then
                ' When GetPostDoc("3") is True, the entry is always posted. Otherwise GetEnter10
                ' looks up an existing movement for this document number, branch and financial
                ' period, and the document is re-posted only if that lookup returns non-empty
                ' text.
                If Clsmain.GetPostDoc("3") = True Then
                    ClsPoAcc.ValdationPostDoc(3, TxtID.Text, TotalSave)
                Else
                    Dim MoveNO As Object = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 3)
                    If MoveNO.ToString = "" Then Else ClsPoAcc.ValdationPostDoc(3, TxtID.Text, TotalSave)
                End If

                ' The number is locked after a successful save, so later edits of this record keep
                ' it, and a new save regenerates it at X1.
                TxtInvoiceNo.ReadOnly = True

                BTNENABLEDTRUE()
                ' New documents are logged as an addition, the numbered record list is refreshed
                ' with the new number, and the form moves to the last record. Edits are logged
                ' with before-and-after values instead.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة أمر توريد مخزني", 37, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "3", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                Else
                    ' The edit log compares AmountBefer, RecordBefer and DateBefer with the
                    ' current total, the grid row count and the invoice date. Those fields
                    ' therefore need to hold the values captured when the record was loaded.
                    Clsmain.SaveAllTransferDoc("تعديل أمر توريد مخزني", 37, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                End If
                Beep()
                ' PostGaid runs only on the success path and after the commit, so its work is
                ' outside this transaction.
                PostGaid(UserLoginID)
                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' Any exception inside the Try, from parameter conversion, a stored procedure or a
            ' grid cell, undoes the delete and all inserts. The exception is neither rethrown nor
            ' shown to the user.
            TransactionSQL.Rollback()
        End Try
        ' This cleanup runs after both the success path and the Catch. The early Exit Sub in the
        ' header check does its own dispose and close before leaving.
        SqlCommand.Dispose()
        ConnectionSave.Close()
    End Sub

    ''' <summary>
    ''' Opens the accounting movement form for the number shown in the label, as a child of this
    ''' form's MDI parent. "0" means there is no entry to open, and permission 44 is required.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim FRMGAID As New Accounting.FrmMovementsEntry With {
                    .DocNoR = LblGaidNo.Text,
                    .MdiParent = Me.MdiParent
                }
                FRMGAID.Show()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens the per-user transaction report filtered to this document's number and form type 37,
    ''' the same type passed to SaveAllTransfer and SaveAllTransferDoc when saving. It needs
    ''' permission 477 and a label value other than "0".
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) = True Then
                Dim Frminvitrns As New BasicData.FrmReportOfAllTransUser With {
                    .FrmTypeID = 37,
                    .FrmInINo = TxtInvoiceNo.Text,
                    .MdiParent = Me.MdiParent
                }
                Frminvitrns.Show()
            End If
        End If
    End Sub
End Class
