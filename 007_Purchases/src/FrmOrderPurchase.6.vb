' Saves a purchase-order invoice from this form to the database and handles a small cost-center
' key interaction. SaveRecord works inside one SQL transaction. When X is True it first deletes
' the stored invoice by TxtID. Otherwise it draws a new code and, if the number box is read-only,
' a new number. It then inserts the header through Insert_AllInvoices and one
' Insert_AllInvoicesDetails row per grid line, commits, and afterwards logs the add or edit and
' refreshes the number list and navigation. Header and detail parameters are addressed by
' position, so the order of their Add calls is fixed and must match the indexes used.
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports BasicData

Partial Public Class FrmOrderPurchase
    Inherits Form

    ''' <summary>
    ''' Builds the whole invoice (header plus lines) on one command object bound to one transaction,
    ''' so a failure anywhere before the commit undoes both the delete and every insert made so far.
    ''' </summary>
    Public Sub SaveRecord()
        Dim n As Integer
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        ' A freshly created SqlConnection always starts Closed, so this opens the connection on
        ' every call.
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim TR As SqlTransaction
        Dim CMD As New SqlCommand
        CMD.Connection = cn
        ' The transaction is started before any command runs and attached to CMD, which is reused
        ' for the delete, the header insert and every detail insert, so all of them commit or roll
        ' back together.
        TR = cn.BeginTransaction
        CMD.Transaction = TR
        CMD.CommandType = CommandType.StoredProcedure
        Try
            ' With X True the stored invoice is deleted first and then written again by the same
            ' insert path below, reusing the code already in TxtID instead of drawing a new one.
            If X Then
                CMD.CommandText = "Delete_AllInvioces"
                CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on empty or non-numeric text, which sends control to the Catch and
                ' rolls the transaction back.
                CMD.Parameters(0).Value = CInt(TxtID.Text)
                n = CMD.ExecuteNonQuery
            Else
                ' This label is also the retry target when the header insert affects no rows, so
                ' each retry draws a fresh code and, for a read-only number box, a fresh number
                ' before the parameters are rebuilt.
                If Not X Then
BackHere:
                    TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                    If TxtInvoiceNo.ReadOnly = True Then
                        ' The next invoice number is taken only when the user cannot type one,
                        ' scoped to FrmValue 11, the current BranchID and the current FinancialID;
                        ' an editable box keeps whatever the user entered.
                        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 11, "BranchID", BranchID, "FinancialID", FinancialID)
                    End If
                End If
            End If
            ' Clearing is required because the delete branch left @InvoiceCode at index 0; without
            ' it every positional index below would point one slot off. It also resets the list on
            ' a GoTo retry.
            CMD.Parameters.Clear()
            CMD.CommandText = "Insert_AllInvoices"
            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Text is placed in Int parameters here and converted only when the command executes,
            ' so non-numeric text fails at ExecuteNonQuery and lands in the Catch.
            CMD.Parameters(0).Value = TxtID.Text
            CMD.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(1).Value = TxtInvoiceNo.Text
            CMD.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(2).Value = 0
            CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(3).Value = BranchID
            CMD.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The provider goes in as 0 when the combo text is empty or nothing is selected; a
            ' typed name with no matching item therefore stores 0 as the id but still stores the
            ' typed text in @CustomerName.
            If CmbNameProvider.Text = "" Or CmbNameProvider.SelectedValue Is Nothing Then
                CMD.Parameters(4).Value = 0
            Else
                CMD.Parameters(4).Value = CmbNameProvider.SelectedValue
            End If
            'التعامل مع رقم المستخدم
            CMD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' New records always record the logged-in user. With X True, UserOldNo is kept only
            ' when ChangeUserNo is exactly the string "True"; any other value, including "true",
            ' falls back to UserLoginID.
            If Not X Then
                CMD.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    CMD.Parameters(5).Value = UserOldNo
                Else
                    CMD.Parameters(5).Value = UserLoginID
                End If
            End If
            CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(6).Value = FinancialID
            CMD.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CMD.Parameters(7).Value = ""
            CMD.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(8).Value = ""
            CMD.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(9).Value = ""
            CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The date is sent as the control's display text, so the stored format follows the
            ' control's format and culture.
            CMD.Parameters(10).Value = DTInvoice.Text
            CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' When CalnderID is 0 the invoice date goes through ConvertDateCalendarH, otherwise
            ' through ConvertDateCalendarG; in both cases CDate must parse DTInvoice.Text first,
            ' and a failed parse throws into the Catch.
            If CalnderID = 0 Then
                CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
            Else
                CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
            End If
            CMD.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            CMD.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            CMD.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            CMD.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(15).Value = TxtNote.Text
            CMD.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(16).Value = False
            CMD.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(17).Value = 0
            CMD.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' SelectedIndex is stored as-is, so nothing selected sends -1 and the first item sends
            ' 0.
            CMD.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            CMD.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(19).Value = 0
            CMD.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(20).Value = 11
            CMD.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters(21).Value = CmbNameProvider.Text
            CMD.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(22).Value = 1
            CMD.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(23).Value = 0
            CMD.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(24).Value = 0
            CMD.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(25).Value = DTEndDate.Text
            CMD.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(26).Value = 0
            CMD.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            ' False assigned to an Int parameter is sent as 0.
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
            ' SelectedValue is passed straight through, so the stored id depends on the combo
            ' having an item selected.
            CMD.Parameters(32).Value = CmbCostCenter.SelectedValue
            CMD.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(33).Value = 0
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
            CMD.Parameters(42).Value = 0
            CMD.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(43).Value = ""
            CMD.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(44).Value = ""
            CMD.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(45).Value = 0
            '@TaxAmount,@PerTaxAmount,@PCTaxNo
            CMD.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            CMD.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters(47).Value = 0
            CMD.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(48).Value = TxtTaxNo.Text
            '@CustPoint,@PreparationID,@WaybillNo,@QrCode
            CMD.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(49).Value = 0
            CMD.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(50).Value = 0
            CMD.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(51).Value = ""
            CMD.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            CMD.Parameters(52).Value = System.DBNull.Value
            CMD.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The supply date copies the value already set on parameter 10, so it always equals
            ' the invoice date text sent in @DateGr.
            CMD.Parameters(53).Value = CMD.Parameters(10).Value
            CMD.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(54).Value = ""
            CMD.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(55).Value = ""
            CMD.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(56).Value = System.DBNull.Value
            CMD.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters(57).Value = 0
            CMD.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(58).Value = 0
            CMD.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(59).Value = TxtMobielNo.Text
            CMD.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            CMD.Parameters(60).Value = TxtAddress.Text
            CMD.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(61).Value = ""
            CMD.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(62).Value = TxtCardNo.Text
            CMD.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(63).Value = ""
            CMD.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(64).Value = 0
            '@ApprovalsID,@ReferenceNo,@ContractNo,@InvoiceTypeTax,@PaymentPolicyID
            CMD.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(65).Value = 0
            CMD.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Permission 822 in PermissionString decides the flag: holders save with 1, everyone
            ' else with 0.
            If Not ClsPer.HasPermission(PermissionString, 822) Then
                CMD.Parameters(66).Value = 0
            Else
                CMD.Parameters(66).Value = 1
            End If
            CMD.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(67).Value = TxtRefNo.Text
            CMD.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(68).Value = TxtContractNo.Text
            CMD.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(69).Value = ""
            CMD.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(70).Value = 0
            CMD.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            CMD.Parameters(71).Value = System.DBNull.Value
            CMD.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(72).Value = TxtContractDetail.Text
            CMD.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(73).Value = False

            CMD.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(74).Value = 0
            CMD.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(75).Value = ""
            CMD.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads the leading number of ProTax, so "" or "abc" give 0 and store 3, while
            ' "15" gives 15 and stores 2.
            If Val(ProTax) = 0 Then
                CMD.Parameters(76).Value = 3
            Else
                CMD.Parameters(76).Value = 2
            End If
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
            ' ExecuteNonQuery returns the rows affected, or -1 when the procedure suppresses its
            ' count; any value not above 0 is treated as a header insert that did not take.
            n = CMD.ExecuteNonQuery
            ' The retry applies only when X is False. With a read-only number box it jumps back to
            ' draw new numbers inside the same open transaction; with an editable box it leaves
            ' before any detail rows are written.
            If Not n > 0 Then
                If Not X Then
                    If TxtInvoiceNo.ReadOnly = True Then GoTo BackHere
                    Exit Sub
                End If
            End If
            'حفظ اصناف الفاتوره
            CMD.Parameters.Clear()
            ' Detail parameters are created once, outside the loop, and only their values are
            ' overwritten per row, so the Add order below fixes the index each row assignment must
            ' use.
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
            ' Each grid row becomes one Insert_AllInvoicesDetails call; the placeholder new row at
            ' the bottom is skipped.
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                If Not ROW.IsNewRow Then
                    ' Every line is tied to the header through the same TxtID code the header was
                    ' inserted with.
                    CMD.Parameters(0).Value = TxtID.Text
                    ' A cell whose Value is Nothing makes .ToString throw, which goes to the Catch
                    ' and rolls back the header together with any lines already inserted.
                    CMD.Parameters(1).Value = ROW.Cells("ItemID").Value.ToString
                    CMD.Parameters(2).Value = ROW.Cells("UnitID").Value.ToString
                    CMD.Parameters(3).Value = ROW.Cells("WarehouseID").Value.ToString
                    ' Val reads only a leading number, so "" gives 0 and "12.5kg" gives 12.5; the
                    ' numeric columns never throw on bad text the way the ToString columns do on
                    ' Nothing.
                    CMD.Parameters(4).Value = Val(ROW.Cells("Quantity").Value)
                    CMD.Parameters(5).Value = Val(ROW.Cells("QuantityBouns").Value)
                    CMD.Parameters(6).Value = Val(ROW.Cells("QuantityFull").Value)
                    CMD.Parameters(7).Value = Val(ROW.Cells("Price").Value.ToString)
                    CMD.Parameters(8).Value = Val(ROW.Cells("TotalDetails").Value.ToString)

                    CMD.Parameters(9).Value = Val(ROW.Cells("DiscountDetails").Value.ToString)
                    CMD.Parameters(10).Value = Val(ROW.Cells("NetDetails").Value.ToString)
                    CMD.Parameters(11).Value = Val(ROW.Cells("CostPrice").Value.ToString)
                    CMD.Parameters(12).Value = 0
                    CMD.Parameters(13).Value = ROW.Cells("OfferItem").Value.ToString
                    CMD.Parameters(14).Value = ROW.Cells("ProductItem").Value.ToString
                    CMD.Parameters(15).Value = ROW.Cells("SerialNo").Value.ToString
                    CMD.Parameters(16).Value = ROW.Cells("NotesItem").Value.ToString
                    CMD.Parameters(17).Value = Val(ROW.Cells("TaxDetails").Value.ToString)
                    CMD.Parameters(18).Value = Val(ROW.Cells("TaxPerItem").Value.ToString)

                    CMD.Parameters(19).Value = ""
                    CMD.Parameters(20).Value = 0
                    CMD.Parameters(21).Value = 0
                    CMD.Parameters(22).Value = 0
                    CMD.Parameters(23).Value = 0
                    CMD.Parameters(24).Value = ROW.Cells("BatchNo").Value.ToString
                    CMD.Parameters(25).Value = 0
                    CMD.Parameters(26).Value = 0
                    CMD.Parameters(27).Value = 0
                    CMD.Parameters(28).Value = ""
                    CMD.Parameters(29).Value = 0
                    CMD.Parameters(30).Value = 0
                    CMD.Parameters(31).Value = ROW.Cells("TaxCode").Value.ToString
                    CMD.Parameters(32).Value = ""
                    ' The line sequence comes from the grid position: with three data rows at
                    ' indexes 0, 1 and 2, the lines are stored as 1, 2 and 3.
                    CMD.Parameters(33).Value = ROW.Index + 1
                    ' n is overwritten on every row, so after the loop it reflects only the last
                    ' line's insert; with no data rows it still holds the header's result.
                    n = CMD.ExecuteNonQuery
                End If
            Next
            ' The commit happens before the logging and UI refresh below, so those calls run
            ' outside the transaction.
            TR.Commit()
            ' The success branch depends on the last value of n, so the UI is refreshed only when
            ' the final insert reported affected rows.
            If n > 0 Then
                ' Locking the number box after a save makes any later save of a new record draw
                ' its number through MaxRecord8.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                If Not X Then
                    ' A new record is logged with SaveAllTransfer, the number list is refilled for
                    ' this branch and FrmValue "11", and the form moves to the last record.
                    Clsmain.SaveAllTransfer("إضافة طلب شراء", 41, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "11", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    ' An edit is logged with the before values (AmountBefer, RecordBefer,
                    ' DateBefer) next to the current net, row count and date. Rows.Count includes
                    ' the new-row placeholder when the grid shows one.
                    Clsmain.SaveAllTransferDoc("تعديل طلب شراء", 41, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    ' The list number is set to the saved invoice before ListNoShow reloads, so
                    ' the display stays on the record just edited.
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                BtnNew.Focus()
            End If
        Catch ex As Exception
            ' Any exception from the delete, either insert, a conversion or a null cell undoes all
            ' database writes made in this call; the exception is not rethrown.
            TR.Rollback()
        End Try
        ' Disposal and closing run after both the committed and the rolled-back paths.
        CMD.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Enter moves focus to the item combo, and Ctrl opens a search dialog to pick a cost center;
    ''' On Error Resume Next skips any failing step, such as an invalid SelectedValue.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()

            Case Keys.ControlKey
                ' This local X is a FrmSearchData instance and hides the form-level X only inside
                ' this handler.
                Dim X As New FrmSearchData
                X.Frm = "1"
                X.ShowDialog()
                ' NOR equal to "0" is treated as no choice, so the current cost center is kept;
                ' any other value is applied as the combo's SelectedValue.
                If X.NOR <> "0" Then CmbCostCenter.SelectedValue = X.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Reloads the invoice display with LoadDispayInvoices, then runs RecordCount.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()

    End Sub
End Class
