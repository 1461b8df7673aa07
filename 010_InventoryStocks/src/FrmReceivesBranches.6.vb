' Saves a branch-receipt document as one AllInvoices header row plus one detail row per grid line,
' all inside a single SQL transaction, and adds two label click handlers that open related forms.
' SaveRecord branches on X: when True it deletes the existing invoice by InvoiceCode and
' re-inserts it under the same code; when False it takes a fresh code, and possibly a fresh
' number, from Clsmain before inserting. The delete, header and detail steps share one SqlCommand
' whose parameters are addressed by position, so the order of the Add calls fixes every index.
' After a commit whose last insert reported affected rows, it calls ClsPoAcc.ValdationPostDoc when
' required, writes an audit entry, calls UpdatePriceItems and then PostGaid. The click handlers
' skip a label reading "0" and otherwise pass its text to another MDI child form, subject to a
' permission check.
Imports System.Data
Imports System.Data.SqlClient
Imports Accounting
Imports BasicData
Imports Classes
Partial Public Class FrmReceivesBranches
    Inherits Form

    Public Sub SaveRecord()

        Dim ConInvoice As New SqlConnection

        ConInvoice.ConnectionString = SqlConstring

        ' The connection was just created, so it is Closed here and Open always runs; it stays
        ' open until the Close at the end of the method.
        If ConInvoice.State = ConnectionState.Closed Then ConInvoice.Open()

        Dim Transcation As SqlTransaction
        Dim CmdInvoice As New SqlCommand

        CmdInvoice.Connection = ConInvoice
        ' Every command run through CmdInvoice is enlisted in this one transaction (the delete,
        ' the header insert and each detail insert), so a single Rollback undoes all of them
        ' together.
        Transcation = ConInvoice.BeginTransaction

        CmdInvoice.Transaction = Transcation
        ' All three CommandText values used below are stored procedure names; only CommandText and
        ' the parameters change between steps, so this one setting serves all of them.
        CmdInvoice.CommandType = CommandType.StoredProcedure

        Try

            ' RowAffectedI is overwritten by every ExecuteNonQuery; its final value decides
            ' whether the post-save block runs after the commit.
            Dim RowAffectedI As Integer

            ' When X is True the current record is deleted by the code in TxtID, and GoTo AA skips
            ' number generation, so the re-insert reuses the InvoiceCode and InvoiceID already in
            ' the text boxes.
            If X = True Then
                CmdInvoice.CommandText = "Delete_AllInvioces"

                CmdInvoice.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws when TxtID is empty or not numeric; the exception is caught below
                ' and the transaction is rolled back.
                CmdInvoice.Parameters(0).Value = CInt(TxtID.Text)
                RowAffectedI = CmdInvoice.ExecuteNonQuery()
                GoTo AA

            ElseIf X = False Then
' Label A is also the retry target used after the header insert, so fresh numbers are requested
' again each time that insert affects no rows while the number is read-only.
A:
                ' The code comes from MaxRecord2 over the whole AllInvoices table, while the
                ' visible number is regenerated only when TxtInvoiceNo is read-only, scoped by
                ' FrmValue 6, BranchID and FinancialID; a number the user could edit is kept as
                ' typed.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 6, "BranchID", BranchID, "FinancialID", FinancialID)
            End If
AA:
            ' Clearing is required because the collection may still hold the delete parameter (X
            ' True) or a full header set from a previous attempt via A; without it the Adds would
            ' append, and the fixed indexes below would address the stale entries.
            CmdInvoice.Parameters.Clear()
            CmdInvoice.CommandText = "Insert_AllInvoices"

            ' Each value is assigned by index right after its Add, so index n is always the
            ' (n+1)th Add; inserting or removing an Add anywhere shifts every later index and must
            ' be matched in the assignments.
            CmdInvoice.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The raw text is handed to an Int parameter; conversion happens when the command
            ' executes, so a non-numeric value fails there and triggers the rollback.
            CmdInvoice.Parameters(0).Value = TxtID.Text

            CmdInvoice.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(1).Value = TxtInvoiceNo.Text

            CmdInvoice.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Most header columns that this form does not use are sent as fixed 0, empty string,
            ' False or DBNull so that the shared Insert_AllInvoices procedure receives its full
            ' parameter list.
            CmdInvoice.Parameters(2).Value = 0

            CmdInvoice.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(3).Value = BranchID
            CmdInvoice.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input

            CmdInvoice.Parameters(4).Value = 0

            CmdInvoice.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' X False always records the current login; with X True, UserOldNo is used only when
            ' ChangeUserNo equals the exact string "True", and any other value falls back to
            ' UserLoginID.
            If X = False Then CmdInvoice.Parameters(5).Value = UserLoginID Else If ChangeUserNo = "True" Then CmdInvoice.Parameters(5).Value = UserOldNo Else CmdInvoice.Parameters(5).Value = UserLoginID

            CmdInvoice.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(6).Value = FinancialID

            CmdInvoice.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(7).Value = ""

            CmdInvoice.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(8).Value = 0

            CmdInvoice.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(9).Value = ""

            CmdInvoice.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateGr takes the picker's text unchanged; @SupplyInDate later copies this same
            ' value by reading index 10.
            CmdInvoice.Parameters(10).Value = DTInvoice.Text

            CmdInvoice.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date column is derived from the same DTInvoice text: ConvertDateCalendarH
            ' when CalnderID is 0, ConvertDateCalendarG for any other value.
            If CalnderID = 0 Then

                CmdInvoice.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                CmdInvoice.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            CmdInvoice.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Total and net are both taken from GetDisNo(TxtTotal.Text) and the discount is fixed
            ' at 0, so the stored net always equals the stored total.
            CmdInvoice.Parameters(12).Value = Clsmain.GetDisNo(TxtTotal.Text)

            CmdInvoice.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(13).Value = 0

            CmdInvoice.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(14).Value = Clsmain.GetDisNo(TxtTotal.Text)

            CmdInvoice.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(15).Value = TxtNote.Text

            CmdInvoice.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(16).Value = False

            CmdInvoice.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' SelectedIndex stores the list position, not a bound value; with nothing selected it
            ' is -1. @PriceID further down is filled the same way.
            CmdInvoice.Parameters(17).Value = CmbUpdatePrice.SelectedIndex

            CmdInvoice.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The source warehouse, the source branch and the transfer number travel in the
            ' @PayType, @QutationID and @ReturnInvoiceID slots of the shared header procedure.
            CmdInvoice.Parameters(18).Value = CmbWarehouseFrom.SelectedValue

            CmdInvoice.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(19).Value = 0

            CmdInvoice.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' FrmValue 6 must match the 6 used in MaxRecord8, GetPostDoc, ValdationPostDoc and
            ' GetEnter10, or numbering and posting would look at a different document type.
            CmdInvoice.Parameters(20).Value = 6

            CmdInvoice.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(21).Value = ""

            CmdInvoice.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(22).Value = CmbPrice.SelectedIndex

            CmdInvoice.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(23).Value = CmbBranchFrom.SelectedValue

            CmdInvoice.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads only the leading numeric part: "15" gives 15, "15b" gives 15, and an empty
            ' box gives 0.
            CmdInvoice.Parameters(24).Value = Val(TxtTransferNo.Text)

            CmdInvoice.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(25).Value = ""

            CmdInvoice.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(26).Value = 0

            CmdInvoice.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(27).Value = False

            CmdInvoice.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(28).Value = 0

            CmdInvoice.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(29).Value = 0

            CmdInvoice.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(30).Value = 0

            CmdInvoice.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(31).Value = TxtTime.Text

            CmdInvoice.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(32).Value = CmbCostCenter.SelectedValue

            CmdInvoice.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(33).Value = 0

            CmdInvoice.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(34).Value = 0

            CmdInvoice.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(35).Value = 0

            CmdInvoice.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(36).Value = 0

            CmdInvoice.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(37).Value = 0

            CmdInvoice.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(38).Value = 0


            CmdInvoice.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(39).Value = 0

            CmdInvoice.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(40).Value = 0

            CmdInvoice.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(41).Value = 0

            CmdInvoice.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(42).Value = 0


            CmdInvoice.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(43).Value = ""

            CmdInvoice.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(44).Value = ""

            CmdInvoice.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(45).Value = 0

            CmdInvoice.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(46).Value = 0

            CmdInvoice.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(47).Value = 0
            'TaxNo
            CmdInvoice.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(48).Value = ""

            CmdInvoice.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(49).Value = 0

            CmdInvoice.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(50).Value = 0

            CmdInvoice.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(51).Value = ""

            CmdInvoice.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' DBNull.Value sends SQL NULL; the same is done for @CurrencyID and @UUID below, while
            ' other unused fields get 0 or an empty string.
            CmdInvoice.Parameters(52).Value = DBNull.Value


            CmdInvoice.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' This copy depends on index 10 still being @DateGr; reordering the Adds above would
            ' silently copy a different field.
            CmdInvoice.Parameters(53).Value = CmdInvoice.Parameters(10).Value
            CmdInvoice.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(54).Value = ""
            CmdInvoice.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(55).Value = ""

            CmdInvoice.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(56).Value = DBNull.Value
            CmdInvoice.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(57).Value = 0
            CmdInvoice.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(58).Value = 0
            CmdInvoice.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(59).Value = ""
            CmdInvoice.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(60).Value = ""
            CmdInvoice.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(61).Value = ""
            CmdInvoice.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(62).Value = ""
            CmdInvoice.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(63).Value = ""
            CmdInvoice.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(64).Value = CmbCarrirGoods.SelectedValue
            CmdInvoice.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(65).Value = 0
            CmdInvoice.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(66).Value = 0
            CmdInvoice.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(67).Value = ""
            CmdInvoice.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(68).Value = ""
            CmdInvoice.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(69).Value = ""
            CmdInvoice.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(70).Value = 0
            CmdInvoice.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(71).Value = DBNull.Value


            CmdInvoice.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(72).Value = ""

            CmdInvoice.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(73).Value = False
            CmdInvoice.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(74).Value = 0

            CmdInvoice.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(75).Value = ""
            CmdInvoice.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(76).Value = 0
            CmdInvoice.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(77).Value = True

            CmdInvoice.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(78).Value = 0
            CmdInvoice.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(79).Value = ""
            CmdInvoice.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(80).Value = ""
            CmdInvoice.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(81).Value = ""
            CmdInvoice.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(82).Value = False
            CmdInvoice.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(83).Value = ""

            CmdInvoice.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            CmdInvoice.Parameters(84).Value = False

            ' The header insert; its row count decides below whether the details are written, the
            ' numbers are regenerated, or the method returns.
            RowAffectedI = CmdInvoice.ExecuteNonQuery()

            ' The Then branch is empty, so a positive count simply falls through to the details.
            ' On zero rows, X True still continues to the details; X False with a read-only number
            ' jumps back to A for new numbers; X False with a typed number returns before any
            ' detail row is written.
            If RowAffectedI > 0 Then
            Else
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo A
                    End If
                    Exit Sub
                End If
            End If

            ' The detail parameters are added once, before the loop, and only their values are
            ' reassigned per row, so a single parameter set serves every grid line; the indexes 0
            ' to 33 follow the Add order below.
            CmdInvoice.Parameters.Clear()
            CmdInvoice.CommandText = "Insert_AllInvoicesDetails"

            CmdInvoice.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            CmdInvoice.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInvoice.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Each grid row except the new-row placeholder becomes one detail row under the same
            ' InvoiceCode.
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If Not row.IsNewRow Then

                    ' Every detail row carries the header's InvoiceCode from TxtID, which is what
                    ' ties the details to the header just inserted or re-inserted.
                    CmdInvoice.Parameters(0).Value = TxtID.Text
                    ' ToString on a cell whose Value is Nothing throws; the exception reaches the
                    ' Catch and the whole save, header included, is rolled back.
                    CmdInvoice.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    CmdInvoice.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    CmdInvoice.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    ' Val parses leading digits only: a cell holding "2.5" gives 2.5 and "4 pcs"
                    ' gives 4, so non-numeric text becomes 0 instead of raising an error.
                    CmdInvoice.Parameters(4).Value = Val(row.Cells("Quantity").Value)

                    CmdInvoice.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)

                    CmdInvoice.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    CmdInvoice.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    CmdInvoice.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    CmdInvoice.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    CmdInvoice.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    CmdInvoice.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    ' Tax, employee, special-price and re-invoice columns are not captured on this
                    ' form and are always sent as 0 or empty strings.
                    CmdInvoice.Parameters(12).Value = 0
                    CmdInvoice.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    CmdInvoice.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    CmdInvoice.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    CmdInvoice.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    CmdInvoice.Parameters(17).Value = 0
                    CmdInvoice.Parameters(18).Value = 0
                    CmdInvoice.Parameters(19).Value = ""
                    CmdInvoice.Parameters(20).Value = 0
                    CmdInvoice.Parameters(21).Value = 0
                    CmdInvoice.Parameters(22).Value = 0
                    CmdInvoice.Parameters(23).Value = 0
                    CmdInvoice.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    CmdInvoice.Parameters(25).Value = 0
                    CmdInvoice.Parameters(26).Value = 0
                    CmdInvoice.Parameters(27).Value = 0
                    CmdInvoice.Parameters(28).Value = ""

                    CmdInvoice.Parameters(29).Value = 0
                    CmdInvoice.Parameters(30).Value = 0
                    CmdInvoice.Parameters(31).Value = ""
                    CmdInvoice.Parameters(32).Value = ""

                    ' InvoiceItemID is the 1-based grid position: the row at index 0 is stored as
                    ' 1 and the row at index 2 as 3.
                    CmdInvoice.Parameters(33).Value = row.Index + 1
                    ' Each execution overwrites RowAffectedI, so after the loop it reflects only
                    ' the last detail row, or the header insert when the grid has no data rows.
                    RowAffectedI = CmdInvoice.ExecuteNonQuery()
                End If
            Next

            ' The commit comes before the UI, posting, audit and price steps, so those run after
            ' the document rows are already saved.
            Transcation.Commit()

            ' Only a positive count from the last insert switches the form to its saved state and
            ' runs posting, logging and the price update.
            If RowAffectedI > 0 Then
                BtnNew.Focus()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()

                ' With GetPostDoc(6) True the document is always passed to ValdationPostDoc;
                ' otherwise it is passed only when GetEnter10 returns a non-empty MoveID from
                ' ViewMovementsEntry for this DocNo, branch, financial year and GaneralType 6.
                If Clsmain.GetPostDoc(6) = True Then
                    ClsPoAcc.ValdationPostDoc(6, TxtID.Text, Clsmain.GetDisNo(TxtTotal.Text))
                ElseIf Not Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 6).ToString = "" Then
                    ClsPoAcc.ValdationPostDoc(6, TxtID.Text, Clsmain.GetDisNo(TxtTotal.Text))
                End If

                If X = False Then

                    ' For X False the audit entry is written with type 28 and action 0 under the
                    ' Arabic label; the number list is then refilled and BTNLASTRECORD moves to
                    ' the last record.
                    Clsmain.SaveAllTransfer("إضافة إستلامات فروع", 28, 0, TxtInvoiceNo.Text, BranchID)

                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "6", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()

                Else
                    ' For X True the audit entry uses type 28 and action 1, recording the before
                    ' values held in AmountBefer, RecordBefer and DateBefer next to the current
                    ' total, grid row count and date.
                    Clsmain.SaveAllTransferDoc("تعديل إستلامات فروع", 28, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                End If

                UpdatePriceItems()
                Beep()
                ' PostGaid runs last, after UpdatePriceItems and the beep, and receives the
                ' current login ID rather than the user stored on the invoice.
                PostGaid(UserLoginID)
            End If

        Catch ex As Exception
            ' Any exception from the delete, the inserts or the later steps lands here; it is not
            ' rethrown, so SaveRecord returns normally and the remaining post-save steps are
            ' skipped.
            Transcation.Rollback()
        End Try

        ' Reached after both a completed save and a handled exception, releasing the command and
        ' closing the connection opened at the start.
        CmdInvoice.Dispose()
        ConInvoice.Close()

    End Sub

    ''' <summary>
    ''' A label text of "0" means there is no document to open; with permission 44 the label text is
    ''' passed as DocNoR to a new FrmMovementsEntry that shares this form's MDI parent, and without
    ''' it nothing happens.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click

        If LblGaidNo.Text = "0" Then Exit Sub

        If ClsPer.HasPermission(PermissionString, 44) = True Then
            Dim newMDIChild As New FrmMovementsEntry With {.DocNoR = LblGaidNo.Text, .MdiParent = Me.MdiParent}
            newMDIChild.Show()
        End If

    End Sub

    ''' <summary>
    ''' With permission 477 this opens FrmReportOfAllTransUser filtered by FrmTypeID 28, the same
    ''' type code SaveRecord passes to SaveAllTransfer and SaveAllTransferDoc, together with the
    ''' current invoice number.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click

        If LblUserNo.Text = "0" Then Exit Sub

        If ClsPer.HasPermission(PermissionString, 477) = True Then
            Dim newMDIChild As New FrmReportOfAllTransUser With {.FrmTypeID = 28, .FrmInINo = TxtInvoiceNo.Text, .MdiParent = Me.MdiParent}
            newMDIChild.Show()
        End If

    End Sub

End Class
