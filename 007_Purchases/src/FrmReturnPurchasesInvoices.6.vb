' Saves a return invoice in one SQL transaction: a header row through the Insert_AllInvoices
' stored procedure, then one Insert_AllInvoicesDetails call per grid line. Before that, when X is
' True the existing record is first deleted by its code; when X is False fresh codes are drawn.
' After commit it may post the document to accounts, writes a log entry, refreshes the invoice
' list and sends notifications. All database work shares the connection mngr and transaction Trans
' opened at the top, and any exception rolls it back. Parameters are set by position, so their Add
' order is tied to the index used for each value.
Imports Classes
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports BasicData
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.Cryptography
Imports Reports
Imports System.Math
Imports Purchases.ClsPoAcc


Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' X must already be set by the caller: X True keeps TxtID.Text as the invoice code and
    ''' re-inserts under it, X False allocates new codes. Form controls must hold usable values,
    ''' because CDate on DTInvoice.Text and ToString on grid cells throw on bad or empty input,
    ''' which ends in the Catch.
    ''' </summary>
    Public Sub SaveRecord()
        ' Holds the row count of the most recent ExecuteNonQuery; after the detail loop it
        ' reflects the last line written, and it gates every post-commit step.
        Dim Rws As Integer
        Dim Trans As SqlClient.SqlTransaction
        Dim mngr As New SqlClient.SqlConnection
        mngr.ConnectionString = SqlConstring
        ' State 0 is ConnectionState.Closed, so Open runs only for a closed connection;
        ' BeginTransaction below needs it open.
        If mngr.State = 0 Then mngr.Open()
        Dim gcm As New SqlCommand
        gcm.Connection = mngr
        ' The transaction starts before the Try so the Catch can always roll it back; gcm is
        ' reused for every call and keeps this transaction throughout.
        Trans = mngr.BeginTransaction()
        gcm.Transaction = Trans
        gcm.CommandType = CommandType.StoredProcedure

        Try


            ' In the X True branch the stored record is deleted inside the same transaction, so a
            ' later failure restores it on rollback; TxtID.Text must be numeric for CInt.
            If X Then
                gcm.CommandText = "Delete_AllInvioces"
                gcm.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                gcm.Parameters(0).Value = CInt(TxtID.Text)
                Rws = gcm.ExecuteNonQuery
            ElseIf X = False Then
' Target of the GoTo after the header insert: when that insert affects no rows and the number is
' automatic, control returns here to draw fresh codes and retry.
ssss:
                ' Exit Do makes this loop run exactly once; it only groups the code-allocation
                ' steps under the label.
                Do

                    ' The new internal code comes from Clsmain.MaxRecord2 over
                    ' AllInvoices.InvoiceCode and is written to TxtID.Text, so the header and
                    ' every detail row use the same value.
                    TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                    ' Only a read-only (automatic) invoice number is regenerated; MaxRecord8 is
                    ' scoped by FrmValue 13, BranchID and FinancialID, so numbering runs per
                    ' branch and financial period. A user-typed number is kept as typed.
                    If TxtInvoiceNo.ReadOnly = True Then
                        TxtInvoiceNo.Text = CStr(Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 13, "BranchID", BranchID, "FinancialID", FinancialID))
                    End If
                    Exit Do
                Loop
            End If
            ' Clearing drops the delete parameter so the insert's parameters start again at index
            ' 0.
            gcm.Parameters.Clear()
            gcm.CommandText = "Insert_AllInvoices"
            ' Every value below is assigned by position, so this Add order must match the indexes;
            ' inserting a parameter in the middle shifts all following indexes.
            gcm.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(0).Value = TxtID.Text

            gcm.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(1).Value = TxtInvoiceNo.Text

            gcm.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' With payment type index 0 the cashier is the fund chosen in CmbFund; any other type
            ' stores 0. The same SelectedIndex is sent as @PayType below.
            If CmbTypeInvoice.SelectedIndex = 0 Then

                gcm.Parameters(2).Value = CmbFund.SelectedValue
            Else
                gcm.Parameters(2).Value = 0
            End If

            gcm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(3).Value = BranchID

            gcm.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' 0 is stored when the supplier text is blank or nothing is selected; the typed text
            ' is still sent separately as @CustomerName.
            If CmbNameProvider.Text = "" Or CmbNameProvider.SelectedValue Is Nothing Then
                gcm.Parameters(4).Value = 0
            Else
                gcm.Parameters(4).Value = CmbNameProvider.SelectedValue
            End If
            gcm.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' X False always records the logged-in user; X True records UserOldNo only when
            ' ChangeUserNo is the string "True", otherwise the current user.
            If X = False Then
                gcm.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    gcm.Parameters(5).Value = UserOldNo

                Else
                    gcm.Parameters(5).Value = UserLoginID
                End If
            End If
            gcm.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(6).Value = FinancialID

            ' Fields this form does not collect are filled with fixed 0, empty string, False or
            ' DBNull values.
            gcm.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            gcm.Parameters(7).Value = ""

            gcm.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(8).Value = 0

            gcm.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(9).Value = ""

            gcm.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(10).Value = DTInvoice.Text

            gcm.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateGr gets the date text unchanged, while @DateHi gets a converted form: CalnderID
            ' 0 uses ConvertDateCalendarH, any other value ConvertDateCalendarG. CDate throws on
            ' text it cannot parse, which rolls the save back.
            If CalnderID = 0 Then
                gcm.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
            Else
                gcm.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
            End If

            gcm.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Totals are read from the formatted text boxes through Clsmain.GetDisNo before being
            ' sent as Money.
            gcm.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)

            gcm.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)

            gcm.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)

            gcm.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters(15).Value = TxtNote.Text

            gcm.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            gcm.Parameters(16).Value = False

            gcm.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The return-type combo's index is what goes into @UpdatePrice; @TypeReturn further
            ' down is always 0.
            gcm.Parameters(17).Value = CmbTypeReturn.SelectedIndex

            gcm.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(18).Value = CmbTypeInvoice.SelectedIndex

            gcm.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(19).Value = 0

            gcm.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' 13 is the document value used throughout this method: it also scopes MaxRecord8
            ' numbering, the GetPostDoc and ValdationPostDoc posting calls, the movement lookup
            ' and the list refill.
            gcm.Parameters(20).Value = 13

            gcm.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            gcm.Parameters(21).Value = CmbNameProvider.Text

            gcm.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(22).Value = 1
            gcm.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(23).Value = 0

            gcm.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val turns a blank or non-numeric source invoice number into 0 instead of throwing.
            gcm.Parameters(24).Value = Val(TxtInvoiceSalesNo.Text)

            gcm.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(25).Value = ""

            gcm.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(26).Value = 0

            gcm.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(27).Value = False

            gcm.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters(28).Value = 0

            gcm.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters(29).Value = 0

            gcm.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(30).Value = 0

            gcm.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(31).Value = TxtTime.Text

            gcm.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(32).Value = CmbCostCenter.SelectedValue

            gcm.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(33).Value = 0

            gcm.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(34).Value = 0

            gcm.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(35).Value = 0

            gcm.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(36).Value = 0

            gcm.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(37).Value = 0

            gcm.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(38).Value = 0

            gcm.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(39).Value = 0

            gcm.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(40).Value = 0

            gcm.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(41).Value = 0

            gcm.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(42).Value = 0

            gcm.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(43).Value = ""

            gcm.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(44).Value = ""

            gcm.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(45).Value = 0

            gcm.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)

            gcm.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters(47).Value = 0

            gcm.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(48).Value = TxtTaxNo.Text

            gcm.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters(49).Value = 0

            gcm.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(50).Value = 0

            gcm.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(51).Value = ""

            gcm.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            gcm.Parameters(52).Value = System.DBNull.Value

            gcm.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Copies the value already set on @DateGr, so the supply date always equals the
            ' invoice date text.
            gcm.Parameters(53).Value = gcm.Parameters(10).Value

            gcm.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(54).Value = ""

            gcm.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(55).Value = ""

            gcm.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(56).Value = System.DBNull.Value

            gcm.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters(57).Value = 0

            gcm.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(58).Value = 0

            gcm.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(59).Value = TxtMobielNo.Text

            gcm.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            gcm.Parameters(60).Value = TxtAddress.Text

            gcm.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(61).Value = ""

            gcm.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(62).Value = TxtCardNo.Text

            gcm.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(63).Value = ""

            gcm.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(64).Value = 0

            gcm.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(65).Value = 0

            gcm.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(66).Value = 0

            gcm.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(67).Value = TxtRefNo.Text

            gcm.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(68).Value = TxtContractNo.Text

            gcm.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(69).Value = ""

            gcm.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(70).Value = 0

            gcm.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            gcm.Parameters(71).Value = System.DBNull.Value

            gcm.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters(72).Value = TxtContractDetail.Text

            gcm.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            gcm.Parameters(73).Value = False

            gcm.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(74).Value = CmbWhyRet.SelectedValue

            gcm.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters(75).Value = ""

            gcm.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val(ProTax) equal to 0 selects category 3, any other value 2; the same ProTax test
            ' also decides each line's tax code below.
            If Val(ProTax) = 0 Then
                gcm.Parameters(76).Value = 3
            Else
                gcm.Parameters(76).Value = 2
            End If
            gcm.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            gcm.Parameters(77).Value = True

            gcm.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters(78).Value = 0

            gcm.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            gcm.Parameters(79).Value = ""

            gcm.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters(80).Value = ""

            gcm.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters(81).Value = ""

            gcm.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            gcm.Parameters(82).Value = False

            gcm.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters(83).Value = ""

            gcm.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            gcm.Parameters(84).Value = False


            ' Rws now holds the header insert's row count.
            Rws = gcm.ExecuteNonQuery()
            ' A zero count with X False and an automatic number jumps back to ssss to retry with
            ' new codes; with a typed number the method returns here. With X True the code goes on
            ' to the details.
            If Rws <= 0 Then


                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then GoTo ssss
                    Exit Sub
                End If
            End If
            ' The detail command is built once with 34 parameters, and only their values change
            ' per row, so indexes 0 to 33 in the loop must follow this Add order exactly.
            gcm.Parameters.Clear()
            gcm.CommandText = "Insert_AllInvoicesDetails"

            gcm.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            gcm.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            gcm.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input

            gcm.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            gcm.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            gcm.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            gcm.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The grid's new-row placeholder is skipped; every other row becomes one detail insert
            ' under the code in TxtID.Text.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then

                    gcm.Parameters(0).Value = TxtID.Text
                    ' Cells read through ToString throw when their value is Nothing, which ends in
                    ' rollback; Val turns blank or non-numeric text into 0.
                    gcm.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    gcm.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    gcm.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    gcm.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    gcm.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    gcm.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    gcm.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    gcm.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    gcm.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    gcm.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    gcm.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    gcm.Parameters(12).Value = 0
                    gcm.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    gcm.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    gcm.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    gcm.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    gcm.Parameters(17).Value = Val(row.Cells("TaxDetails").Value.ToString)
                    gcm.Parameters(18).Value = Val(row.Cells("TaxPerItem").Value.ToString)
                    gcm.Parameters(19).Value = ""
                    gcm.Parameters(20).Value = 0
                    gcm.Parameters(21).Value = 0
                    gcm.Parameters(22).Value = 0
                    gcm.Parameters(23).Value = 0
                    gcm.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    gcm.Parameters(25).Value = 0
                    gcm.Parameters(26).Value = 0
                    gcm.Parameters(27).Value = 0
                    gcm.Parameters(28).Value = ""
                    gcm.Parameters(29).Value = 0
                    gcm.Parameters(30).Value = 0
                    ' Line tax code: any positive TaxPerItem gives "S"; otherwise ProTax 0 gives
                    ' "Z", and any other ProTax keeps the grid's own TaxCode. For example,
                    ' TaxPerItem 15 gives "S", and TaxPerItem 0 with ProTax 0 gives "Z".
                    If Val(row.Cells("TaxPerItem").Value.ToString) > 0 Then
                        gcm.Parameters(31).Value = "S"
                    Else
                        If ProTax = 0 Then
                            gcm.Parameters(31).Value = "Z"
                        Else
                            gcm.Parameters(31).Value = row.Cells("TaxCode").Value.ToString
                        End If
                    End If

                    gcm.Parameters(32).Value = ""

                    ' The line's item number is its grid position plus one, so the first grid row
                    ' is stored as 1.
                    gcm.Parameters(33).Value = row.Index + 1
                    Rws = gcm.ExecuteNonQuery()
                End If
            Next

            ' Commit runs whatever Rws holds; Rws now holds the last detail insert's count, or the
            ' header's count when the grid had no data rows.
            Trans.Commit()
            If Rws > 0 Then
                ' With GetPostDoc("13") true the document is always passed to ValdationPostDoc
                ' with its code and net amount; otherwise that happens only when GetEnter10 finds
                ' an entry in ViewMovementsEntry for this invoice number, branch, financial period
                ' and type 13. These calls run after Commit, outside Trans.
                If Clsmain.GetPostDoc("13") Then
                    ClsPoAcc.ValdationPostDoc(13, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))

                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 13).ToString <> "" Then
                        ClsPoAcc.ValdationPostDoc(13, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If

                End If

                ' The number becomes read-only after a save, so saving this record again does not
                ' regenerate it at the ssss step.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()

                ' The X False branch logs the addition text through SaveAllTransfer, refills LisNo
                ' through FILLCOMBOBOXUSER8 under PermissionString and moves to the last record.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة فاتوره مردود مشتريات", 19, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "13", LisNo, TxtInvoiceNo.Text, PermissionString)

                    BTNLASTRECORD()

                    Beep()

                ElseIf X = True Then
                    ' The X True log passes before and after values side by side: AmountBefer
                    ' against the net, RecordBefer against the grid's row count, DateBefer against
                    ' the invoice date. LisNo is then set to the number and ListNoShow redisplays
                    ' it.
                    Clsmain.SaveAllTransferDoc("تعديل فاتوره مردود مشتريات", 19, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()

                End If
                ' Notifications use "21", a different value from the document value 13, and run in
                ' both branches.
                SendMobile("21")
                SendEmails("21")
                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' Any exception rolls back the delete and inserts; it is not rethrown or shown, so the
            ' caller sees no error.
            Trans.Rollback()
        End Try
        ' Runs after both the normal and the Catch path, closing the connection opened at the top.
        gcm.Dispose()
        mngr.Close()
    End Sub

End Class
