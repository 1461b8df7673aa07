' Saves a branch-transfer document (form value 5) as one invoice header plus one detail row per
' grid line, using one connection, one SQL transaction and one reused stored-procedure command. In
' edit mode (X True) the stored invoice is deleted first and then inserted again under the same
' code and number. For a new record, fresh codes are fetched first; if the header insert reports
' no rows and the number is automatic, new codes are fetched and the insert is tried again. Detail
' rows are written only after the header insert, and the transaction is committed after the last
' detail. After a commit that reports rows, the document is posted to accounts when configured and
' the add or edit is logged, split between same-branch and cross-branch transfers, while any
' exception in the Try block rolls the database work back.
Imports System.Data.SqlClient
Imports Accounting.Posting

Partial Public Class FrmTransferBranches
    Inherits Form

    ''' <summary>
    ''' Works entirely from form state: X chooses edit or new, TxtID holds the invoice code,
    ''' TxtInvoiceNo the document number and DGVINVOICE the lines. Nothing is returned, so success
    ''' is visible only through the UI, posting and logging calls made at the end.
    ''' </summary>
    Sub SaveRecord()
        Dim con As New SqlConnection 'تعريف اتصال قاعده البيانات 
        con.ConnectionString = SqlConstring          'نص الاتصال 
        If con.State = ConnectionState.Closed Then con.Open() 'فحص الاتصال اذا كان مغلق ثم يتم امر الاتصال 
        Dim tran As SqlTransaction 'كائن يسمح بإلغاء التنفيذ التراجع 
        Dim cmd As New SqlCommand 'تعريف الامر للتعليمات البرمجيه 
        Dim RowsAffected As Integer 'لمعرفة عدد السجلات المنفذة 
        cmd.Connection = con 'تعريف المتغير بقاعده البيانات 
        ' The transaction starts before any command runs, so the delete, the header insert and
        ' every detail insert either all persist together or are all undone together.
        tran = con.BeginTransaction() 'في المتغير للأمر TRAN بدايه الكائن الجديد 
        ' A command on a connection with a pending local transaction must carry that transaction,
        ' or ExecuteNonQuery throws instead of running.
        cmd.Transaction = tran
        cmd.CommandType = CommandType.StoredProcedure 'تحديد نوع الاستعلام اجرائي 
        Try
            ' Edit mode removes the stored invoice by its code before re-inserting it. Because
            ' this happens inside the transaction, a later failure restores the old invoice
            ' through the rollback.
            If X = True Then
                cmd.CommandText = "Delete_AllInvioces"
                cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                RowsAffected = cmd.ExecuteNonQuery 'تنفيذ الامر لمعرفة عدد السجلات 
                ' Jumps straight to building the insert, so an edit keeps the existing TxtID and
                ' TxtInvoiceNo instead of allocating new ones.
                GoTo begining
            End If
            If X Then GoTo begining


' Allocation point for a new record, also re-entered when a new header insert reports no rows, so
' each retry gets freshly computed codes.
vv:
            ' The new invoice code comes from Clsmain.MaxRecord2 over AllInvoices.InvoiceCode and
            ' is written into TxtID, so the header, every detail row and the posting call all use
            ' the same code.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            ' The document number is only recomputed while the field is read-only; an editable
            ' number keeps what the user typed. The lookup is narrowed by FrmValue 5, the current
            ' BranchID and the FinancialID.
            If TxtInvoiceNo.ReadOnly = True Then
                TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 5, "BranchID", BranchID, "FinancialID", FinancialID)
            End If
begining:

            ' Clearing is required because the edit-mode delete left @InvoiceCode at index 0, and
            ' a retry arrives with the full header list already added; without it, new Add calls
            ' would append and every index below would point at stale parameters.
            cmd.Parameters.Clear()
            ' Parameters are addressed by position, so each Value index must match the order of
            ' the Add calls: the header has 85 parameters at indices 0 to 84, and inserting an Add
            ' in the middle shifts every later index.
            cmd.CommandText = "Insert_AllInvoices"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' TxtID.Text is assigned as text and converted to Int when the command executes;
            ' non-numeric text raises an exception, which ends in the rollback.
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(2).Value = 0
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = BranchID
            cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(4).Value = 0
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new record is stamped with the logged-in user. An edit keeps the original user
            ' UserOldNo only when ChangeUserNo is exactly the string "True", and otherwise uses
            ' the current user.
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
            cmd.Parameters(7).Value = ""
            cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = 0
            cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = ""
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The first date is stored as the picker text unchanged, while the second date below
            ' is converted from it.
            cmd.Parameters(10).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' CalnderID 0 selects ConvertDateCalendarH and any other value ConvertDateCalendarG.
            ' CDate parses DTInvoice.Text with the current culture, so text that does not parse
            ' throws and rolls back.
            If CalnderID = 0 Then
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
            Else
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
            End If
            cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' TotalInv and NetInv both receive the same GetDisNo(TxtTotal.Text) value and
            ' DiscountInv is fixed at 0, so a transfer's net always equals its total.
            cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtTotal.Text)
            cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = 0
            cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = Clsmain.GetDisNo(TxtTotal.Text)
            cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(15).Value = TxtNote.Text
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(16).Value = False
            cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(17).Value = 0
            cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The destination warehouse's SelectedValue is stored in @PayType, so code that
            ' reloads this document must read the warehouse back from that field.
            cmd.Parameters(18).Value = CmbWarehouseTo.SelectedValue
            cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CmbType.SelectedIndex decides which reference field receives TxtTypeOrderNo: 1 goes
            ' to @ReturnInvoiceID, 2 to @BookingID, 3 to @OrderPurchase and 4 to @DeliveryID, and
            ' any other index leaves all four at 0. For example, index 3 with "42" typed gives
            ' @OrderPurchase 42 and 0 in the other three; Val turns non-numeric text into 0.
            If CmbType.SelectedIndex = 3 Then
                cmd.Parameters(19).Value = Val(TxtTypeOrderNo.Text)
            Else
                cmd.Parameters(19).Value = 0
            End If
            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(20).Value = 5
            cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = ""
            cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = CmbPrice.SelectedIndex
            cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The destination branch's SelectedValue is stored in @QutationID, so it is later
            ' compared with BranchID to choose the same-branch or cross-branch path.
            cmd.Parameters(23).Value = CmbBranchTo.SelectedValue
            cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            If CmbType.SelectedIndex = 1 Then
                cmd.Parameters(24).Value = Val(TxtTypeOrderNo.Text)
            Else
                cmd.Parameters(24).Value = 0
            End If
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
            If CmbType.SelectedIndex = 4 Then
                cmd.Parameters(37).Value = Val(TxtTypeOrderNo.Text)
            Else
                cmd.Parameters(37).Value = 0
            End If
            cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(38).Value = 0
            cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(39).Value = 0
            cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(40).Value = 0
            cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(41).Value = 0
            cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The raw type index is also stored, so the same index that routed TxtTypeOrderNo can
            ' be read back.
            cmd.Parameters(42).Value = CmbType.SelectedIndex
            cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(43).Value = ""
            cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(44).Value = ""
            cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            If CmbType.SelectedIndex = 2 Then
                cmd.Parameters(45).Value = Val(TxtTypeOrderNo.Text)
            Else
                cmd.Parameters(45).Value = 0
            End If
            cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(46).Value = 0
            cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(47).Value = 0
            cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(48).Value = ""
            cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(49).Value = 0
            cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(50).Value = 0
            cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(51).Value = ""
            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            cmd.Parameters(52).Value = DBNull.Value
            cmd.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Copies the value already set on index 10 (the DTInvoice text), so this assignment
            ' must stay after that one.
            cmd.Parameters(53).Value = cmd.Parameters(10).Value
            cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(54).Value = ""
            cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(55).Value = ""
            cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(56).Value = DBNull.Value
            cmd.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(57).Value = 0
            cmd.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(58).Value = 0
            cmd.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(59).Value = ""
            cmd.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters(60).Value = ""
            cmd.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(61).Value = ""
            cmd.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(62).Value = ""
            cmd.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(63).Value = ""
            cmd.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(64).Value = CmbCarrirGoods.SelectedValue
            cmd.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(65).Value = 0
            cmd.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(66).Value = 0
            cmd.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(67).Value = ""
            cmd.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(68).Value = ""
            cmd.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(69).Value = ""
            cmd.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(70).Value = 0
            cmd.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            cmd.Parameters(71).Value = DBNull.Value
            cmd.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(72).Value = ""
            cmd.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(73).Value = False
            cmd.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(74).Value = 0
            cmd.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(75).Value = ""
            cmd.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(76).Value = 0
            cmd.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(77).Value = True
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
            ' The row count from the header insert decides whether details are written, a retry is
            ' made, or the method returns.
            RowsAffected = cmd.ExecuteNonQuery()
            If RowsAffected > 0 Then GoTo AdList
            ' Zero rows on a new record with an automatic number loops back to allocate fresh
            ' codes and try again, repeating until an insert reports rows. A manually typed number
            ' returns without writing details. In edit mode, zero rows falls through to the
            ' details anyway.
            If X = False Then
                If TxtInvoiceNo.ReadOnly = True Then
                    GoTo vv
                Else
                    Exit Sub
                End If
            End If
AdList:
            ' The detail parameter list is built once (34 parameters, indices 0 to 33), and only
            ' the values change per grid row, so one execution runs for each line.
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

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' The grid's placeholder row for new input holds no data and is skipped.
                If Not row.IsNewRow Then

                    ' Every detail row is keyed by the same TxtID as the header just inserted.
                    cmd.Parameters(0).Value = TxtID.Text
                    ' Calling ToString on a cell whose Value is Nothing throws. The catch then
                    ' rolls back the whole save, including the header and, in edit mode, the
                    ' earlier delete.
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    cmd.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    ' Val reads only the leading number, so "12abc" gives 12 and a blank cell
                    ' gives 0.
                    cmd.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    cmd.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    cmd.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    cmd.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    cmd.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    cmd.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    cmd.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    cmd.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    cmd.Parameters(12).Value = 0
                    cmd.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    cmd.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    cmd.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    cmd.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    cmd.Parameters(17).Value = 0
                    cmd.Parameters(18).Value = 0
                    cmd.Parameters(19).Value = ""
                    cmd.Parameters(20).Value = 0
                    cmd.Parameters(21).Value = 0
                    cmd.Parameters(22).Value = 0
                    cmd.Parameters(23).Value = 0
                    cmd.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    cmd.Parameters(25).Value = 0
                    cmd.Parameters(26).Value = 0
                    cmd.Parameters(27).Value = 0
                    cmd.Parameters(28).Value = ""
                    cmd.Parameters(29).Value = 0
                    cmd.Parameters(30).Value = 0
                    cmd.Parameters(31).Value = ""
                    cmd.Parameters(32).Value = ""
                    ' The line number is the 1-based grid position. For example, the third row has
                    ' Index 2 and is stored as 3.
                    cmd.Parameters(33).Value = row.Index + 1

                    ' RowsAffected is overwritten on each row, so after the loop it reflects the
                    ' last detail insert. If the grid has no data rows, it still holds the header
                    ' insert's count.
                    RowsAffected = cmd.ExecuteNonQuery() 'حفظ الاستعلام في قاعده البيانات 
                End If

            Next


            ' Committed only after every line is written. From here the delete and inserts are
            ' permanent, and the posting and logging calls below run outside the transaction.
            tran.Commit()

            If RowsAffected > 0 Then
                BtnNew.Focus()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' Posting runs when GetPostDoc("5") is set. Otherwise it runs only if GetEnter10
                ' finds a movement entry for this document number, branch, year and type 5, so an
                ' already-posted document is posted again with the current code and total.
                If Clsmain.GetPostDoc("5") Then
                    ClsPoAcc.ValdationPostDoc("5", TxtID.Text, (Clsmain.GetDisNo(TxtTotal.Text)))
                ElseIf Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", "5").ToString <> "" Then
                    ClsPoAcc.ValdationPostDoc("5", TxtID.Text, (Clsmain.GetDisNo(TxtTotal.Text)))
                End If
                ' A destination equal to the current branch is logged as a same-branch transfer;
                ' any other destination uses the item-level calls that also receive the
                ' destination branch.
                If CmbBranchTo.SelectedValue = BranchID Then
                    If X = False Then
                        ' In all four logging calls, the third argument is 0 for a new record and
                        ' 1 for an edit, and 27 is passed unchanged.
                        Clsmain.SaveAllTransfer("إضافة تحويلات فروع", 27, 0, TxtInvoiceNo.Text, BranchID)
                        ' Only a new record refreshes the document list for this branch and form
                        ' value and then moves to the last record, so the saved document is shown.
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        ' The edit log receives the before values AmountBefer, RecordBefer and
                        ' DateBefer alongside the current total, row count and date. Rows.Count
                        ' includes the placeholder row when the grid allows adding rows.
                        Clsmain.SaveAllTransferDoc("تعديل تحويلات فروع", 27, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If
                Else
                    If X = False Then
                        ' The cross-branch add log also passes CmbBranchTo.SelectedValue as the
                        ' receiving branch.
                        Clsmain.SaveAllTransferItems("إضافة تحويلات فروع", 27, 0, TxtInvoiceNo.Text, BranchID, CmbBranchTo.SelectedValue)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        Clsmain.SaveAllTransferItemsDoc("تعديل تحويلات فروع", 27, 1, TxtInvoiceNo.Text, BranchID, CmbBranchTo.SelectedValue, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If
                End If
                Beep()
                ' Runs last, and only after a commit that reported rows.
                PostGaid(UserLoginID)
            End If

        Catch ex As Exception
            ' The rollback undoes the delete and all inserts, so a failed edit leaves the previous
            ' invoice as it was. The exception is neither rethrown nor shown, so the caller gets
            ' no signal of the failure.
            tran.Rollback()
        End Try
        ' Reached after both a successful save and a caught exception, releasing the command and
        ' closing the connection.
        cmd.Dispose()
        con.Close()
    End Sub
End Class
