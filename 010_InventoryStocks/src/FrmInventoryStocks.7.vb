' Saves an inventory document held on this form as one header row and one row per grid line inside
' a single SQL transaction, and also wires two labels to related screens. SaveRecord totals the
' grid with SUMTotalSave. When X is True it first deletes the existing rows for the current code.
' It then calls Insert_AllInvoices and Insert_AllInvoicesDetails on the same command and commits.
' Only after the commit, and only when the last statement reported affected rows, does it post the
' accounting entry, offer a price update, write the activity log and open the movement-edit
' dialog. The two click handlers open the accounting entry and the activity report for the same
' document, each behind a permission check.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports BasicData
Imports CrystalDecisions.Shared
Partial Public Class FrmInventoryStocks
    Inherits Form

    ''' <summary>
    ''' The header insert, every detail insert and the optional delete share one connection, one
    ''' command and one transaction, so the document is stored whole or not at all up to the commit.
    ''' Opening the connection happens before the Try, so a failure to connect propagates to the
    ''' caller instead of reaching the message box below.
    ''' </summary>
    Sub SaveRecord()

        ' The total is computed once, before any database work, and the same figure is reused for
        ' TotalInv, NetInv and the posting amount passed to ValdationPostDoc.
        Dim SerSave As Double = SUMTotalSave()
        ' Count is overwritten by every ExecuteNonQuery, so by the time of the check after the
        ' commit it holds only the result of the last statement that ran.
        Dim Count As Integer

        Dim ConnSave As New SqlConnection
        ConnSave.ConnectionString = SqlConstring
        If ConnSave.State = ConnectionState.Closed Then ConnSave.Open()

        Dim Cmd As New SqlCommand
        Cmd.Connection = ConnSave
        Dim InvoiceTrans2 As SqlTransaction
        ' The transaction is attached to the command before the first execute, as SqlClient
        ' requires for commands on a connection that has an open transaction.
        InvoiceTrans2 = ConnSave.BeginTransaction
        Cmd.Transaction = InvoiceTrans2
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True, the existing rows stored under the current TxtID code are removed
            ' and then re-inserted under that same code. When X is False, no delete runs and a
            ' code is fetched first.
            If X = True Then
                Cmd.CommandText = "Delete_AllInvioces"
                Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on a non-numeric TxtID, which jumps to the Catch and rolls the
                ' transaction back before anything is inserted.
                Cmd.Parameters(0).Value = CInt(TxtID.Text)
                Count = Cmd.ExecuteNonQuery
            ElseIf X = False Then
                ' The value from MaxRecord2 over AllInvoices.InvoiceCode is written into TxtID,
                ' and from here on TxtID is the key for the header and for every detail row.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            End If


            ' Parameters are cleared because the delete left @InvoiceCode at index 0. Every value
            ' below is set by position, so the Add order must match the index used in each
            ' following line exactly.
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert_AllInvoices"
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(0).Value = TxtID.Text
            Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(1).Value = TxtInvoiceNo.Text
            Cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(2).Value = 0
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(3).Value = BranchID
            Cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(4).Value = 0
            Cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The user recorded depends on X. When X is False it is the logged-in user. When X is
            ' True it is UserOldNo only if ChangeUserNo is the string "True", otherwise the
            ' logged-in user again.
            If X = False Then
                Cmd.Parameters(5).Value = UserLoginID
            ElseIf X = True Then
                If ChangeUserNo = "True" Then
                    Cmd.Parameters(5).Value = UserOldNo
                Else
                    Cmd.Parameters(5).Value = UserLoginID
                End If
            End If

            Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(6).Value = FinancialID
            Cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Cmd.Parameters(7).Value = ""
            Cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(8).Value = 0
            Cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(9).Value = ""
            Cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(10).Value = DTInvoice.Text
            Cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' DateGr stores the picker text as shown, while DateHi stores the converted date:
            ' ConvertDateCalendarH when CalnderID is 0 and ConvertDateCalendarG for any other
            ' value. CDate parses the text with the current culture, and text it cannot parse
            ' throws into the Catch.
            If CalnderID = 0 Then
                Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
            Else
                Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
            End If

            Cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Discount is fixed at 0, so total and net are both SerSave. For example, a grid
            ' summing to 1500 stores 1500 in TotalInv and 1500 in NetInv.
            Cmd.Parameters(12).Value = SerSave
            Cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(13).Value = 0
            Cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(14).Value = SerSave
            Cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(15).Value = TxtNote.Text
            Cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(16).Value = False
            Cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(17).Value = 0
            Cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(18).Value = 0
            Cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(19).Value = 0
            Cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The same number 7 is used for FrmValue here and as the document type in
            ' ValdationPostDoc, the GaneralType lookup and the list refresh after saving. These
            ' four uses must stay in step or the saved document will not be found by them.
            Cmd.Parameters(20).Value = 7
            Cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters(21).Value = ""
            Cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The selected index, not a value, is stored. With nothing selected a ComboBox reports
            ' -1, and that is what gets saved.
            Cmd.Parameters(22).Value = CmbPrice.SelectedIndex
            Cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(23).Value = 0
            Cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(24).Value = 0
            Cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(25).Value = ""
            Cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(26).Value = 0
            Cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(27).Value = False
            Cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(28).Value = 0
            Cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(29).Value = 0
            Cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(30).Value = 0
            Cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(31).Value = TxtTime.Text
            Cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(32).Value = CmbCostCenter.SelectedValue
            Cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(33).Value = 0
            Cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(34).Value = 0
            Cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(35).Value = 0
            Cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(36).Value = 0
            Cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(37).Value = 0
            Cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(38).Value = 0
            Cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(39).Value = 0
            Cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(40).Value = 0
            Cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(41).Value = 0
            Cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(42).Value = 0
            Cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(43).Value = ""
            Cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(44).Value = ""
            Cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(45).Value = 0
            Cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(46).Value = 0
            Cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters(47).Value = 0
            Cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(48).Value = ""
            Cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters(49).Value = 0
            Cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(50).Value = 0

            Cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(51).Value = ""
            Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            Cmd.Parameters(52).Value = DBNull.Value
            Cmd.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' SupplyInDate reuses the value already placed in parameter 10, so it always equals
            ' DateGr.
            Cmd.Parameters(53).Value = Cmd.Parameters(10).Value
            Cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(54).Value = ""
            Cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(55).Value = ""
            Cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(56).Value = DBNull.Value
            Cmd.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters(57).Value = 0
            Cmd.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(58).Value = 0
            Cmd.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(59).Value = ""

            Cmd.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd.Parameters(60).Value = ""
            Cmd.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(61).Value = ""
            Cmd.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(62).Value = ""
            Cmd.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(63).Value = ""
            Cmd.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(64).Value = 0
            Cmd.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(65).Value = 0
            Cmd.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(66).Value = 0
            Cmd.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(67).Value = ""
            Cmd.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(68).Value = ""


            Cmd.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(69).Value = ""
            Cmd.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(70).Value = 0
            Cmd.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            Cmd.Parameters(71).Value = DBNull.Value
            Cmd.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(72).Value = ""
            Cmd.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(73).Value = False
            Cmd.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(74).Value = 0
            Cmd.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(75).Value = ""
            Cmd.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(76).Value = 0

            Cmd.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(77).Value = True
            Cmd.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(78).Value = 0
            Cmd.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Cmd.Parameters(79).Value = ""
            Cmd.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(80).Value = ""
            Cmd.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(81).Value = ""
            Cmd.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(82).Value = False
            Cmd.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(83).Value = ""
            Cmd.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(84).Value = False
            ' This single execute writes the header. Any SQL error here skips the detail loop
            ' entirely and lands in the outer Catch.
            Count = Cmd.ExecuteNonQuery()

            ' The detail parameters are created once and only their values change per row. There
            ' are 34 of them, at indices 0 to 33, and the loop below relies on that exact order.
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert_AllInvoicesDetails"
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input


            Cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Each grid row, except the placeholder row for new entries, becomes one
            ' Insert_AllInvoicesDetails call under the header's code.
            For Each Rows0 As DataGridViewRow In DGVINVOICE.Rows

                If Not Rows0.IsNewRow Then
                    ' The Try inside the loop means a row that throws is not inserted while the
                    ' loop carries on with the next row. A typical throw is a cell whose Value is
                    ' Nothing reaching .ToString. Count then still holds the result of the last
                    ' row that did succeed.
                    Try
                        Cmd.Parameters(0).Value = TxtID.Text
                        Cmd.Parameters(1).Value = Rows0.Cells("ItemID").Value.ToString
                        Cmd.Parameters(2).Value = Rows0.Cells("UnitID").Value.ToString
                        Cmd.Parameters(3).Value = Rows0.Cells("WarehouseID").Value.ToString
                        ' Val reads the leading number with a period as the decimal separator
                        ' whatever the culture: "12.5" gives 12.5, "3 kg" gives 3 and an empty
                        ' value gives 0.
                        Cmd.Parameters(4).Value = Val(Rows0.Cells("Quantity").Value)
                        Cmd.Parameters(5).Value = Val(Rows0.Cells("QuantityBouns").Value)
                        Cmd.Parameters(6).Value = Val(Rows0.Cells("QuantityFull").Value)
                        Cmd.Parameters(7).Value = Val(Rows0.Cells("Price").Value.ToString)
                        Cmd.Parameters(8).Value = Val(Rows0.Cells("TotalDetails").Value.ToString)
                        Cmd.Parameters(9).Value = Val(Rows0.Cells("DiscountDetails").Value.ToString)
                        Cmd.Parameters(10).Value = Val(Rows0.Cells("NetDetails").Value.ToString)
                        Cmd.Parameters(11).Value = Val(Rows0.Cells("CostPrice").Value.ToString)
                        Cmd.Parameters(12).Value = 0
                        Cmd.Parameters(13).Value = 0
                        Cmd.Parameters(14).Value = 0
                        Cmd.Parameters(15).Value = ""
                        Cmd.Parameters(16).Value = ""
                        Cmd.Parameters(17).Value = 0
                        Cmd.Parameters(18).Value = 0
                        Cmd.Parameters(19).Value = ""
                        Cmd.Parameters(20).Value = 0
                        Cmd.Parameters(21).Value = 0
                        Cmd.Parameters(22).Value = 0
                        Cmd.Parameters(23).Value = 0
                        Cmd.Parameters(24).Value = Rows0.Cells("BatchNo").Value.ToString
                        Cmd.Parameters(25).Value = 0
                        Cmd.Parameters(26).Value = 0
                        Cmd.Parameters(27).Value = 0
                        Cmd.Parameters(28).Value = ""
                        Cmd.Parameters(29).Value = 0
                        Cmd.Parameters(30).Value = 0
                        Cmd.Parameters(31).Value = ""
                        Cmd.Parameters(32).Value = ""
                        ' InvoiceItemID is the grid position plus one, so the first row is stored
                        ' as 1, the second as 2, and so on in display order.
                        Cmd.Parameters(33).Value = Rows0.Index + 1
                        Count = Cmd.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try
                End If
            Next
            ' The commit comes before posting, the price prompt, logging and the dialogs.
            ' Everything from here on runs outside the transaction and cannot be undone by it.
            InvoiceTrans2.Commit()

            ' ExecuteNonQuery returns the affected row count, or -1 when the procedure suppresses
            ' counts. The follow-up work below therefore runs only when the last executed
            ' statement reported at least one row.
            If Count > 0 Then
                ' When the PostType setting is True, the document is always posted. Otherwise it
                ' is posted again only if ViewMovementsEntry already holds an entry matching this
                ' document number, branch, financial period and type 7.
                If Clsmain.GetEnter2("SettingSystem", "PostType") = True Then
                    ClsPoAcc.ValdationPostDoc(CStr(7), TxtID.Text, CStr(SerSave))
                Else
                    Dim CheckDocNo = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", CType(TxtInvoiceNo.Text, String), "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(7))
                    If CheckDocNo.ToString <> "" Then
                        ClsPoAcc.ValdationPostDoc(CStr(7), TxtID.Text, CStr(SerSave))
                    End If
                End If

                BtnNew.Focus()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()

                DGVINVOICE.Dock = DockStyle.Fill
                Dim Cash2 As String
                ' This prompt is independent of the save itself: answering Yes runs
                ' UPDATARECORDBALANCECARDACCOUNT after the data is already committed.
                Cash2 = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItemsStock"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Cash2 = vbYes Then
                    UPDATARECORDBALANCECARDACCOUNT()
                End If

                ' When X is False, an addition is logged, LisNo is refilled with the branch's
                ' type-7 documents and the form moves to the last record. When X is True, an edit
                ' is logged with the before values kept in AmountBefer, RecordBefer and DateBefer
                ' beside the current total, grid row count and date.
                If X = False Then
                    ' Log entries use the type number 15, which is the same FrmTypeID that
                    ' LblUserNo_Click passes to the activity report, so the report finds these
                    ' records.
                    Clsmain.SaveAllTransfer("إضافة جرد مخزني", 15, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "7", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                ElseIf X = True Then
                    Clsmain.SaveAllTransferDoc("تعديل جرد مخزني", 15, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotalInventory.Text), CType(RecordBefer, String), CStr(DGVINVOICE.Rows.Count), DateBefer, DTInvoice.Text)

                End If

                ' PostGaid runs for every save that reaches this point. The movement-edit dialog
                ' is then opened modally with Ty "1", so the method does not return until it is
                ' closed.
                PostGaid(UserLoginID)
                Dim Frm7 As New FrmEditMovementItems
                Frm7.Ty = "1"
                Frm7.ShowDialog()
                Beep()

            End If
        Catch err As Exception
            ' Any failure in the Try ends here, both a failure before the commit and one thrown by
            ' the post-commit steps. The full exception text, including the stack trace, is shown
            ' to the user.
            InvoiceTrans2.Rollback()

            MessageBox.Show(err.ToString)
        End Try
        ' Cleanup sits after the Try block and runs on both the success and error paths.
        Cmd.Dispose()
        ConnSave.Close()

    End Sub

    ''' <summary>
    ''' A label text of "0" is treated as meaning there is no accounting entry, so nothing opens.
    ''' Otherwise permission 44 is required before the entry screen opens as a sibling MDI child,
    ''' given the label's number through DocNoR.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim Frm As New Accounting.FrmMovementsEntry
                Frm.DocNoR = LblGaidNo.Text
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        End If

    End Sub


    ''' <summary>
    ''' With permission 477, this opens the user-activity report filtered to document type 15 and
    ''' the current document number, which are the values SaveRecord writes through SaveAllTransfer
    ''' and SaveAllTransferDoc.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim Frm = New BasicData.FrmReportOfAllTransUser()
                Frm.FrmTypeID = CStr(15)
                Frm.FrmInINo = TxtInvoiceNo.Text
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        End If
    End Sub


End Class
