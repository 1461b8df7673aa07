' Saves a branch shortages request as one invoice header row plus one detail row per grid line,
' with every statement in a single SQL transaction, and puts the form into edit mode on request.
' BTNEDITRECORD sets X to True and stores the grid row count and invoice date in RecordBefer and
' DateBefer. SaveRecord reads X to choose its path: delete and reinsert the invoice under its
' current code, or generate a new code and number. It also uses RecordBefer and DateBefer when
' logging an edit. After a successful commit SaveRecord logs the change and refreshes the list,
' and CmbCostCenter_KeyUp adds Enter navigation and a search dialog for the cost center.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData

Partial Public Class FrmOrderShortagesBranches
    Inherits Form

    ''' <summary>
    ''' Writes the header through Insert_AllInvoices and each grid line through
    ''' Insert_AllInvoicesDetails on one command object. An edit is a delete followed by a full
    ''' reinsert, not an update in place. Any exception rolls everything back and is not reported to
    ''' the caller.
    ''' </summary>
    Sub SaveRecord()
        Dim SqlCom As New SqlClient.SqlCommand
        Dim SqlTrans As SqlTransaction
        Dim SqlConn As New SqlConnection
        Dim rowAffected As Integer
        SqlConn.ConnectionString = SqlConstring
        ' The connection is new, so it is always closed at this point and is opened here;
        ' BeginTransaction below needs an open connection.
        If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
        SqlCom.Connection = SqlConn
        ' The transaction starts before the Try and is attached to the command, so the delete,
        ' header insert and every detail insert commit or roll back as one unit.
        SqlTrans = SqlConn.BeginTransaction
        SqlCom.Transaction = SqlTrans
        SqlCom.CommandType = CommandType.StoredProcedure
        Try
            ' With X True the existing invoice is deleted by the code in TxtID. Control then falls
            ' through to Then_ and reinserts it under the same code, so the code and number are
            ' kept across an edit.
            If X = True Then
                SqlCom.CommandText = "Delete_AllInvioces"
                SqlCom.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                SqlCom.Parameters(0).Value = CInt(TxtID.Text)
                rowAffected = SqlCom.ExecuteNonQuery
            Else
                ' This branch runs only when X is not True, so the inner test never passes and
                ' control always jumps to Else_.
                If X = True Then
                    GoTo Then_
                Else
                    GoTo Else_
                End If
Else_:
                ' A new record gets its code from MaxRecord2 over AllInvoices.InvoiceCode. The
                ' invoice number is regenerated only while TxtInvoiceNo is read-only, so a number
                ' the user typed into an editable box is kept.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 36, "BranchID", BranchID, "FinancialID", FinancialID)

            End If

' Both paths meet here. Clearing the collection removes the @InvoiceCode parameter left by the
' delete path, so the header parameters start again at index 0.
Then_:
            SqlCom.Parameters.Clear()
            SqlCom.CommandText = "Insert_AllInvoices"
            ' Values are assigned by position, so each Add must stay in exactly this order. Adding
            ' or removing one call shifts every later index and puts values into the wrong stored
            ' procedure parameters.
            SqlCom.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(0).Value = TxtID.Text
            SqlCom.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(1).Value = TxtInvoiceNo.Text
            SqlCom.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(2).Value = 0
            SqlCom.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(3).Value = BranchID
            SqlCom.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(4).Value = 0
            SqlCom.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new record is stamped with the logged-in user. An edit keeps UserOldNo only when
            ' ChangeUserNo is the string "True", and otherwise also takes UserLoginID.
            If X = False Then
                SqlCom.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    SqlCom.Parameters(5).Value = UserOldNo
                Else
                    SqlCom.Parameters(5).Value = UserLoginID
                End If
            End If
            SqlCom.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(6).Value = FinancialID
            ' Most header fields are fixed to empty strings, zero or False, and the totals stay 0.
            ' Only the code, number, branch, user, financial period, dates, note, warehouse,
            ' branch selection, time and cost center come from the form.
            SqlCom.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            SqlCom.Parameters(7).Value = ""
            SqlCom.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(8).Value = ""
            SqlCom.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(9).Value = ""
            SqlCom.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(10).Value = DTInvoice.Text
            SqlCom.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' With CalnderID 0 the second date comes from ConvertDateCalendarH; with any other
            ' value it comes from ConvertDateCalendarG. Both convert the same DTInvoice text that
            ' goes into @DateGr.
            If CalnderID = 0 Then
                SqlCom.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                SqlCom.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            SqlCom.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(12).Value = 0
            SqlCom.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(13).Value = 0
            SqlCom.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(14).Value = 0
            SqlCom.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters(15).Value = TxtNote.Text
            SqlCom.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCom.Parameters(16).Value = False
            SqlCom.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(17).Value = 0
            SqlCom.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' @PayType receives the selected warehouse value. The detail loop below passes the
            ' same combo value as @WarehouseID.
            SqlCom.Parameters(18).Value = CmbWarehoseName.SelectedValue
            SqlCom.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(19).Value = 0
            SqlCom.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The value 36 here must match the 36 passed to MaxRecord8 and FILLCOMBOBOXUSER8,
            ' because both filter AllInvoices on FrmValue. A mismatch would number and list these
            ' records under a different group.
            SqlCom.Parameters(20).Value = 36
            SqlCom.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCom.Parameters(21).Value = ""
            SqlCom.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(22).Value = 1
            SqlCom.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' @QutationID receives the branch chosen in CmbNameBranch.
            SqlCom.Parameters(23).Value = CmbNameBranch.SelectedValue
            SqlCom.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(24).Value = 0
            SqlCom.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(25).Value = ""
            SqlCom.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(26).Value = 0
            SqlCom.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(27).Value = False
            SqlCom.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(28).Value = 0
            SqlCom.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(29).Value = 0
            SqlCom.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(30).Value = 0
            SqlCom.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(31).Value = TxtTime.Text
            SqlCom.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(32).Value = CmbCostCenter.SelectedValue
            SqlCom.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(33).Value = 0
            '@CarID, @EmployeeID, @PostionID, @DeliveryID, @PointActive,@OrderPosNo
            SqlCom.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(34).Value = 0
            SqlCom.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(35).Value = 0
            SqlCom.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(36).Value = 0
            SqlCom.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(37).Value = 0
            SqlCom.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(38).Value = 0
            SqlCom.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(39).Value = 0
            SqlCom.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(40).Value = 0
            SqlCom.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(41).Value = 0
            SqlCom.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(42).Value = 0
            SqlCom.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(43).Value = ""
            SqlCom.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(44).Value = ""
            SqlCom.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(45).Value = 0
            SqlCom.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(46).Value = 0
            SqlCom.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters(47).Value = 0
            SqlCom.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(48).Value = ""
            SqlCom.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters(49).Value = 0
            SqlCom.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(50).Value = 0


            SqlCom.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(51).Value = ""
            SqlCom.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            SqlCom.Parameters(52).Value = DBNull.Value
            SqlCom.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @SupplyInDate copies the value already set at index 10 (@DateGr), so it always
            ' equals the DTInvoice text.
            SqlCom.Parameters(53).Value = SqlCom.Parameters(10).Value


            SqlCom.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(54).Value = ""
            SqlCom.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(55).Value = ""
            SqlCom.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(56).Value = DBNull.Value
            SqlCom.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters(57).Value = 0

            SqlCom.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(58).Value = 0

            SqlCom.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(59).Value = ""
            SqlCom.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            SqlCom.Parameters(60).Value = ""
            SqlCom.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(61).Value = ""
            SqlCom.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(62).Value = ""
            SqlCom.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(63).Value = ""
            SqlCom.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(64).Value = 0
            SqlCom.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(65).Value = 0
            SqlCom.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' @ApprovalsID is 1 when PermissionString holds permission 823 and 0 otherwise.
            If ClsPer.HasPermission(PermissionString, 823) = False Then
                SqlCom.Parameters(66).Value = 0
            Else
                SqlCom.Parameters(66).Value = 1
            End If


            SqlCom.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(67).Value = ""

            SqlCom.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(68).Value = ""
            SqlCom.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(69).Value = ""
            SqlCom.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(70).Value = 0
            SqlCom.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            SqlCom.Parameters(71).Value = DBNull.Value
            SqlCom.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters(72).Value = ""


            SqlCom.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCom.Parameters(73).Value = False
            SqlCom.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(74).Value = 0
            SqlCom.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters(75).Value = ""
            SqlCom.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(76).Value = 0
            SqlCom.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCom.Parameters(77).Value = True
            SqlCom.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters(78).Value = 0

            SqlCom.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            SqlCom.Parameters(79).Value = ""
            SqlCom.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters(80).Value = ""
            SqlCom.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters(81).Value = ""
            SqlCom.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCom.Parameters(82).Value = False
            SqlCom.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters(83).Value = ""
            SqlCom.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCom.Parameters(84).Value = False


            ' ExecuteNonQuery returns the count of rows the procedure reports as affected; a value
            ' of 0 or less is treated as a failed header insert.
            rowAffected = SqlCom.ExecuteNonQuery

            ' On a failed insert of a new record with a generated number, control jumps back to
            ' Else_. There it takes a fresh code and number and retries from Then_. With a typed
            ' number the method exits before any detail is written. An edit continues regardless.
            If rowAffected <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo Else_
                    Else
                        Exit Sub
                    End If
                End If
            End If

            ' The detail command reuses the same command and transaction. Its 34 parameters are
            ' added once here and only their values change per row, so these indexes must stay
            ' aligned with the order of the Add calls below.
            SqlCom.Parameters.Clear()
            SqlCom.CommandText = "Insert_AllInvoicesDetails"
            SqlCom.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Each non-new grid row becomes one detail insert. The placeholder row of the grid is
            ' skipped, so an empty grid writes no details.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    ' Every detail carries the same TxtID code as the header just inserted, which
                    ' links the lines to it.
                    SqlCom.Parameters(0).Value = TxtID.Text
                    ' Text cells go through ToString. A cell whose Value is Nothing throws here,
                    ' and the Catch then rolls back the whole invoice.
                    SqlCom.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    SqlCom.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    SqlCom.Parameters(3).Value = CmbWarehoseName.SelectedValue
                    ' Val parses leading numeric text, so "7.5" gives 7.5 and "" gives 0, and a
                    ' non-numeric amount is saved as 0 rather than failing.
                    SqlCom.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    SqlCom.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    SqlCom.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    SqlCom.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    SqlCom.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    SqlCom.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    SqlCom.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    SqlCom.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    SqlCom.Parameters(12).Value = 0
                    SqlCom.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    SqlCom.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    SqlCom.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    SqlCom.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    SqlCom.Parameters(17).Value = Val(row.Cells("TaxDetails").Value.ToString)
                    SqlCom.Parameters(18).Value = Val(row.Cells("TaxPerItem").Value.ToString)
                    SqlCom.Parameters(19).Value = ""
                    SqlCom.Parameters(20).Value = 0
                    SqlCom.Parameters(21).Value = 0
                    SqlCom.Parameters(22).Value = 0
                    SqlCom.Parameters(23).Value = 0
                    SqlCom.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    SqlCom.Parameters(25).Value = 0
                    SqlCom.Parameters(26).Value = 0
                    SqlCom.Parameters(27).Value = 0
                    SqlCom.Parameters(28).Value = ""
                    SqlCom.Parameters(29).Value = 0
                    SqlCom.Parameters(30).Value = 0
                    SqlCom.Parameters(31).Value = ""
                    SqlCom.Parameters(32).Value = ""
                    ' @InvoiceItemID stores the 1-based position of the line, so grid rows 0, 1
                    ' and 2 are saved as 1, 2 and 3.
                    SqlCom.Parameters(33).Value = row.Index + 1

                    ' rowAffected is overwritten on each line, so after the loop it reflects only
                    ' the last detail insert. With no lines it still holds the header result.
                    rowAffected = SqlCom.ExecuteNonQuery
                End If

            Next

            ' The commit happens before the UI updates below, so a later failure in those calls
            ' rolls back nothing that was saved.
            SqlTrans.Commit()


            ' UI and log updates run only when the last insert reported affected rows. The invoice
            ' number box is locked and the buttons are restored for both new and edited records.
            If rowAffected > 0 Then
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                If X = False Then
                    ' A new record is logged through SaveAllTransfer with code 216 and flag 0. The
                    ' number list is then refilled for this branch and FrmValue "36", and the form
                    ' moves to the last record.
                    Clsmain.SaveAllTransfer("إضافة طلب نواقص", 216, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "36", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    ' An edit is logged with flag 1, the grid row count and date captured by
                    ' BTNEDITRECORD, and the current row count and date. The list selection is
                    ' then set to this invoice and the display reloaded.
                    Clsmain.SaveAllTransferDoc("تعديل طلب نواقص", 216, 1, TxtInvoiceNo.Text, BranchID, 0, 0, RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If

                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' Any failure in the Try, including a null cell or a database error, undoes all
            ' statements of this save. The exception is swallowed, so the user sees no message.
            SqlTrans.Rollback()

        End Try
        ' The command is disposed and the connection closed on both the success and the rollback
        ' paths.
        SqlCom.Dispose()
        SqlConn.Close()

    End Sub

    ''' <summary>
    ''' Enter moves focus on to the branch combo. The Control key opens FrmSearchData with Frm set
    ''' to "1" and copies its NOR result into the cost center unless that result is "0".
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors inside the handler are ignored and execution continues with the next statement,
        ' so a failed dialog or assignment leaves the selection unchanged.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameBranch.Focus()
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Reloads the invoice display first and then refreshes the record count. SaveRecord calls it
    ''' after an edit once LisNo holds the saved number.
    ''' </summary>
    Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    Private Sub BTNEDITRECORD()
        ' Edit mode needs a loaded invoice number; with an empty box only a message is shown and X
        ' stays unchanged.
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' Without permission 581 the user must pass FrmConfimPasswordPIN. When its P value is
            ' 0 the method leaves before X is set, so the form stays out of edit mode.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim frm As New FrmConfimPasswordPIN
                frm.ShowDialog()
                If frm.P = 0 Then
                    Exit Sub
                End If
            End If
            ' Setting X to True makes the next SaveRecord delete and reinsert this invoice under
            ' its current code instead of generating a new one.
            X = True
            BtnEnableFalse()
            EnableBranch()
            ClearText()
            CmbItemNo.Focus()
            ' These captured values are the "before" figures that SaveRecord passes to
            ' SaveAllTransferDoc when logging the edit.
            DateBefer = DTInvoice.Text

            RecordBefer = DGVINVOICE.Rows.Count
        End If

    End Sub


End Class
