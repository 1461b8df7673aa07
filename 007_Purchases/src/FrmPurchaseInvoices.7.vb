' Saves the purchase invoice shown on the form to SQL Server in one transaction. SaveRecord writes
' a header row through Insert_AllInvoices and then one detail row per grid line through
' Insert_AllInvoicesDetails. When X is True, the stored rows for TxtID are deleted first and then
' written again under the same codes. When X is False, fresh codes are drawn before inserting.
' After the commit it posts accounting entries, writes an audit record, refreshes the invoice
' number list, sends notifications and updates item prices.
Imports Classes.clsMain
Imports BasicData.GeneralProcedures
Imports Classes.ClsMainSystem
Imports BasicData.SystemPermissions
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Classes
Imports Reports.RepordsMain
Imports PointOfSales.ClsPos
Imports Reports
Imports Inventory_Stocks.ClsMainStock
Imports Accounting
Imports Inventory_Stocks.ClsSubStockBarcode
Imports PointOfSales.ClsSubINV
Imports PointOfSales.FrmPointOfSale_V

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the header and the detail inserts share one connection, command and transaction, so
    ''' either every row is written or, through the Catch, none are. The value 12 passed as
    ''' FrmValue, to GetPostDoc and as GaneralType is what ties these rows to this form, so it must
    ''' stay the same in all of those places.
    ''' </summary>
    Public Sub SaveRecord()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        ' The connection must be open before BeginTransaction is called, because a transaction can
        ' only start on an open SqlConnection.
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim Trans As SqlTransaction
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        Trans = cn.BeginTransaction
        ' SqlClient rejects a command whose connection has a pending local transaction unless the
        ' command is enlisted in it. The single cmd object is therefore reused for every statement
        ' instead of creating new commands.
        cmd.Transaction = Trans
        cmd.CommandType = CommandType.StoredProcedure
        Dim r As Integer
        Try
            ' When X is True, every stored row for the current InvoiceCode is removed by
            ' Delete_AllInvioces. The code then jumps straight to the insert, so the existing
            ' TxtID and TxtInvoiceNo values are reused and no new numbers are drawn.
            If X = True Then
                cmd.CommandText = "Delete_AllInvioces"
                cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                r = cmd.ExecuteNonQuery
                ' The jump skips the number generation below, so that the invoice is written back
                ' under the same InvoiceCode it was deleted with.
                GoTo Compleate4
            Else

            End If

            If X = False Then
' This label is also the retry target for when the header insert affects no rows. Control comes
' back here to draw new numbers before trying again.
again:
                ' The internal key comes from MaxRecord2 over every AllInvoices row. The visible
                ' invoice number comes from MaxRecord8, which is filtered to FrmValue 12 and the
                ' current BranchID and FinancialID. So the visible number follows its own sequence
                ' per branch and financial period.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")

                ' A number is generated only when the user cannot type one. If TxtInvoiceNo is
                ' editable, whatever the user entered is kept and sent as-is.
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID)
                End If
            End If

Compleate4:
            ' The insert parameters are looked up by position below. Each Add must stay in the
            ' order that its index uses, so clearing first guarantees that the delete's
            ' @InvoiceCode is not left at index 0.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoices"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The payment type drives two fields. With index 0 the cashier comes from CmbFund and
            ' the due date is empty. With any other index the cashier is 0 and DTDue supplies the
            ' due date. The same index is also stored as @PayType.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                cmd.Parameters(2).Value = CmbFund.SelectedValue
            Else

                cmd.Parameters(2).Value = 0
            End If
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = BranchID
            cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' If no supplier is chosen, 0 is stored as the supplier id. The typed supplier text is
            ' still kept separately in @CustomerName, so a free-typed name is not lost.
            If CmbNameProvider.Text = "" Or CmbNameProvider.SelectedValue Is Nothing Then
                cmd.Parameters(4).Value = 0
            Else
                cmd.Parameters(4).Value = CmbNameProvider.SelectedValue
            End If
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new invoice records the logged-in user. When X is True, the stored user stays
            ' UserOldNo only when the ChangeUserNo setting is exactly the string "True". Any other
            ' value makes the editing user the owner.
            If X = False Then
                cmd.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    cmd.Parameters(5).Value = UserOldNo
                Else
                    cmd.Parameters(5).Value = UserLoginID
                End If
            End If
            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(6).Value = FinancialID
            cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            If CmbTypeInvoice.SelectedIndex = 0 Then
                cmd.Parameters(7).Value = ""
            Else
                cmd.Parameters(7).Value = DTDue.Text
            End If

            cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = TxtProvNo.Text
            cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = DtProvdDate.Text
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second calendar date is derived from the same DTInvoice text. When CalnderID is
            ' 0 it comes from Clsmain.ConvertDateCalendarH, and otherwise from
            ' Clsmain.ConvertDateCalendarG.
            If CalnderID = 0 Then
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Money fields are read from the formatted text boxes through Clsmain.GetDisNo rather
            ' than assigned as raw text.
            cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(15).Value = TxtNote.Text
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(16).Value = False
            cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(17).Value = CmbUpdatePrice.SelectedIndex
            cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(19).Value = Val(TxtOrderNo.Text)

            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' This constant must match the FrmValue filter used by MaxRecord8 and
            ' FILLCOMBOBOXUSER8. Otherwise the saved invoice would not be counted in this form's
            ' numbering or shown in its list.
            cmd.Parameters(20).Value = 12
            cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = CmbNameProvider.Text
            cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = 1
            cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(23).Value = CmbPayments.SelectedIndex
            cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(24).Value = 0
            cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(25).Value = ""
            cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(26).Value = 0
            cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(27).Value = False
            cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(28).Value = 0
            cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(29).Value = 0
            cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(30).Value = 0
            cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(31).Value = TxtTime.Text
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(32).Value = CmbCostCenter.SelectedValue
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(33).Value = 0
            cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(34).Value = 0
            cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(35).Value = 0
            cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(36).Value = 0
            cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(37).Value = 0
            cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(38).Value = 0
            cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(39).Value = 0
            cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(40).Value = 0
            cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(41).Value = 0
            cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(42).Value = 0
            cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(43).Value = ""
            cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(44).Value = ""
            cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(45).Value = 0
            cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(47).Value = 0
            cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(48).Value = TxtTaxNo.Text
            cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(49).Value = 0
            cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(50).Value = 0
            cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(51).Value = ""
            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            cmd.Parameters(52).Value = DBNull.Value
            cmd.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The supply date is not read from its own control. It copies the value already placed
            ' in @DateGr, so it always equals the invoice date text.
            cmd.Parameters(53).Value = cmd.Parameters(10).Value
            cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(54).Value = TxtCheckNo.Text
            cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(55).Value = DtCheck.Text
            cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(56).Value = CmbCurr.SelectedValue
            cmd.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            ' Val reads digits only up to the first character it cannot parse, and the result is
            ' then rounded to four decimals. For example, "3.75129" gives 3.7513, while "1,250"
            ' gives 1.
            cmd.Parameters(57).Value = Math.Round(Val(TxtPriceTransfer.Text), 4)

            cmd.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(58).Value = 0
            cmd.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(59).Value = TxtMobielNo.Text
            cmd.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters(60).Value = TxtAddress.Text
            cmd.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(61).Value = ""
            cmd.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(62).Value = TxtCardNo.Text
            cmd.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(63).Value = ""
            cmd.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(64).Value = 0
            cmd.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(65).Value = 0
            cmd.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(66).Value = 0
            cmd.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(67).Value = TxtRefNo.Text
            cmd.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(68).Value = TxtContractNo.Text
            cmd.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(69).Value = ""
            cmd.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(70).Value = 0
            cmd.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            cmd.Parameters(71).Value = DBNull.Value
            cmd.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(72).Value = TxtContractDetail.Text
            cmd.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(73).Value = ChkBons.Checked
            cmd.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(74).Value = 0
            cmd.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(75).Value = ""
            cmd.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The VAT category depends on the ProTax value. When Val(ProTax) is 0 the category is
            ' 3, and for any non-zero value it is 2.
            If Val(ProTax) = 0 Then
                cmd.Parameters(76).Value = 3
            Else
                cmd.Parameters(76).Value = 2
            End If

            cmd.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(77).Value = ChPayTax.Checked
            cmd.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(78).Value = 0

            cmd.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            cmd.Parameters(79).Value = ""
            cmd.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(80).Value = ""
            cmd.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(81).Value = ""

            cmd.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(82).Value = False
            cmd.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(83).Value = ""

            cmd.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(84).Value = False


            ' ExecuteNonQuery returns the number of rows the stored procedure reports as affected.
            ' That count decides whether the detail rows are written.
            r = cmd.ExecuteNonQuery

            ' A positive count continues to the details. When X is False and nothing was inserted,
            ' an auto-numbered invoice retries with new numbers, while a user-numbered one leaves
            ' the method. When X is True, the code reaches the details whatever the count.
            If r > 0 Then
                GoTo compCom6
            Else
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then

                        GoTo again
                    Else
                        Exit Sub
                    End If
                End If
            End If

compCom6:
            ' The detail parameters are created once, outside the loop. Only their values change
            ' per row, so every index used in the loop must match the Add order here.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoicesDetails"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input



            ' The grid's placeholder row for new entries is skipped, so only rows the user
            ' actually filled are stored.
            For Each rowRecord As DataGridViewRow In DGVINVOICE.Rows
                If rowRecord.IsNewRow Then
                    Continue For
                End If
                Dim i As Integer = rowRecord.Index

                ' Each detail row is keyed by the header's InvoiceCode in TxtID, which links the
                ' lines to the header written above.
                cmd.Parameters(0).Value = TxtID.Text
                ' Cells read with .ToString must hold a value. A Nothing there raises an
                ' exception, which the Catch handles by rolling back the header and every line
                ' already sent.
                cmd.Parameters(1).Value = rowRecord.Cells("ItemID").Value.ToString
                cmd.Parameters(2).Value = rowRecord.Cells("UnitID").Value.ToString
                cmd.Parameters(3).Value = rowRecord.Cells("WarehouseID").Value.ToString
                ' Numeric cells go through Val, so an empty or non-numeric cell is stored as 0
                ' rather than raising an exception.
                cmd.Parameters(4).Value = Val(rowRecord.Cells("Quantity").Value)
                cmd.Parameters(5).Value = Val(rowRecord.Cells("QuantityBouns").Value)
                cmd.Parameters(6).Value = Val(rowRecord.Cells("QuantityFull").Value)
                cmd.Parameters(7).Value = Val(rowRecord.Cells("Price").Value.ToString)
                cmd.Parameters(8).Value = Val(rowRecord.Cells("TotalDetails").Value.ToString)
                cmd.Parameters(9).Value = Val(rowRecord.Cells("DiscountDetails").Value.ToString)
                cmd.Parameters(10).Value = Val(rowRecord.Cells("NetDetails").Value.ToString)
                cmd.Parameters(11).Value = Val(rowRecord.Cells("CostPrice").Value.ToString)
                cmd.Parameters(12).Value = 0
                cmd.Parameters(13).Value = rowRecord.Cells("OfferItem").Value.ToString
                cmd.Parameters(14).Value = rowRecord.Cells("ProductItem").Value.ToString
                cmd.Parameters(15).Value = rowRecord.Cells("SerialNo").Value.ToString
                cmd.Parameters(16).Value = rowRecord.Cells("NotesItem").Value.ToString
                cmd.Parameters(17).Value = Val(rowRecord.Cells("TaxDetails").Value.ToString)
                cmd.Parameters(18).Value = Val(rowRecord.Cells("TaxPerItem").Value.ToString)
                cmd.Parameters(19).Value = ""
                cmd.Parameters(20).Value = 0
                cmd.Parameters(21).Value = 0
                cmd.Parameters(22).Value = 0
                cmd.Parameters(23).Value = 0
                cmd.Parameters(24).Value = rowRecord.Cells("BatchNo").Value.ToString
                cmd.Parameters(25).Value = 0
                cmd.Parameters(26).Value = 0
                cmd.Parameters(27).Value = 0
                cmd.Parameters(28).Value = ""
                cmd.Parameters(29).Value = 0
                cmd.Parameters(30).Value = 0

                ' The tax code for each line is chosen in order of priority. A positive per-item
                ' rate gives "S". Otherwise, a ProTax of 0 gives "Z", and a non-zero ProTax falls
                ' back to the row's own TaxCode cell. For example, a rate of 15 gives "S", and a
                ' rate of 0 with ProTax 0 gives "Z".
                If Val(rowRecord.Cells("TaxPerItem").Value.ToString) > 0 Then
                    cmd.Parameters(31).Value = "S"
                Else
                    If ProTax = 0 Then
                        cmd.Parameters(31).Value = "Z"
                    Else
                        cmd.Parameters(31).Value = rowRecord.Cells("TaxCode").Value.ToString
                    End If

                End If
                cmd.Parameters(32).Value = ""
                ' The line number is the grid index plus one, so the first grid row is stored as
                ' item 1, the second as item 2, and so on.
                cmd.Parameters(33).Value = i + 1
                r = cmd.ExecuteNonQuery

            Next

            ' Everything is committed only after the last detail row. After this point r holds the
            ' last detail insert's count, or the header's count when the grid had no rows.
            Trans.Commit()
            If r > 0 Then

                ' Accounting posting runs after the commit. When GetPostDoc reports that document
                ' 12 is posted automatically, it always validates the entry with the invoice's net
                ' amount. Otherwise it does so only when GetEnter10 finds an existing movement
                ' entry for this invoice number, branch, financial period and type 12.
                If Clsmain.GetPostDoc("12") Then
                    ClsPoAcc.ValdationPostDoc("12", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))

                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 12).ToString <> "" Then
                        ClsPoAcc.ValdationPostDoc("12", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                End If

                ' The number is locked after a save, so the next save of this invoice keeps the
                ' stored number.
                TxtInvoiceNo.ReadOnly = True


                BTNENABLEDTRUE()
                ' When X is False, the save is logged as an addition, the list of this form's
                ' invoices is refilled with the new number selected, and the form moves to the
                ' last record. When X is True, the save is logged with the earlier amount, record
                ' and date next to the new ones, and the current number is redisplayed.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة فاتوره مشتريات", 18, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "12", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    ' AmountBefer, RecordBefer and DateBefer must hold the invoice's values from
                    ' before the edit. They are passed alongside the new net amount, row count and
                    ' date so that the log can show both sides.
                    Clsmain.SaveAllTransferDoc("تعديل فاتوره مشتريات", 18, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()

                End If
                ' Notifications by SMS and e-mail use the same code, "20", for both channels.
                SendMobile("20")
                SendEmails("20")

                ' Item prices are updated after the invoice is stored, so UpdatePriceItems sees
                ' the committed invoice.
                UpdatePriceItems()

                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' Any exception inside the Try, from building parameters through the inserts, undoes
            ' the whole transaction. The exception is not shown to the user or rethrown.
            Trans.Rollback()

        End Try
        ' The command and connection are released here on both the success path and the failure
        ' path.
        cmd.Dispose()
        cn.Close()
    End Sub
End Class
