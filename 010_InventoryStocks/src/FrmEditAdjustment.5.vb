' Saves a stock adjustment document, held in AllInvoices as a header row plus one detail row per
' grid line, inside a single SQL transaction. SaveRecord reads the form's controls and grid, calls
' the stored procedures Delete_AllInvioces, Insert_AllInvoices and Insert_AllInvoicesDetails in
' that order, and commits only if none of them throws. The flag X picks between a new document and
' an edit, which replaces the existing header and lines. adjuR picks one of two adjustment kinds,
' coded 1 or 2, and this code drives the numbering, the FrmValue column and the posting and
' logging calls made after the commit.
Imports System.Data.SqlClient
Imports Purchases.ClsPoAcc
Imports Inventory_Stocks.ModInventory
Imports Classes.Clsmain

Partial Public Class FrmEditAdjustment
    Inherits Form

    ''' <summary>
    ''' Writes the whole document in one pass. In edit mode (X True) the stored rows are deleted and
    ''' then inserted again under the same TxtID, so the header and every grid line are rewritten
    ''' together and nothing is patched. In new mode a code and, if needed, a number are fetched
    ''' first. Posting, audit logging and UI refresh run only after a successful commit, so any
    ''' failure inside the Try leaves the database unchanged.
    ''' </summary>
    Sub SaveRecord()

        ' The total is computed once, before any database work. The same value goes into the
        ' header's total and net fields and is passed on to the posting calls, so all of them
        ' agree.
        Dim TotalLast As Double = SUMTotalSave()
        ' Holds the affected-row count of the most recent ExecuteNonQuery. After the detail loop
        ' it reflects the last line inserted, or the header insert if the grid has no data rows.
        Dim Rows As Integer
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring

        ' The connection is created just above and is therefore closed, so this always opens it.
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
        End If

        Dim sqlTrans As SqlTransaction
        Dim Command As SqlCommand = New SqlCommand
        Command.Connection = Conn
        ' The transaction starts outside the Try, so an error while opening the connection or
        ' beginning the transaction is not rolled back here and reaches the caller.
        sqlTrans = Conn.BeginTransaction
        Command.Transaction = sqlTrans
        Command.CommandType = CommandType.StoredProcedure

        Try

            ' X True is the edit path. It removes the stored document by its InvoiceCode before
            ' reinserting it, and both steps run in the same transaction.
            If X = True Then
                Command.CommandText = "Delete_AllInvioces"
                Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws if TxtID is not a whole number. The Catch block then rolls back and
                ' nothing is deleted.
                Command.Parameters(0).Value = CInt(TxtID.Text)
                Rows = Command.ExecuteNonQuery

            Else

                If X = False Then
Regein:
                    ' Regein is the retry point for new documents. TxtID takes whatever
                    ' Clsmain.MaxRecord2 returns for AllInvoices.InvoiceCode, and a header insert
                    ' that affects no rows comes back here to fetch the values again.
                    TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")

                    ' The invoice number is fetched automatically only while the box is read-only.
                    ' If the user can type the number, their value is kept as it is.
                    If TxtInvoiceNo.ReadOnly = True Then
                        ' The number is looked up for this branch and financial period, filtered
                        ' by FrmValue. adjuR "0" uses code 1 and "1" uses code 2, the same codes
                        ' written to @FrmValue below.
                        If adjuR = "0" Then
                            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 1, "BranchID", BranchID, "FinancialID", FinancialID)

                        ElseIf adjuR = "1" Then
                            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 2, "BranchID", BranchID, "FinancialID", FinancialID)

                        End If

                    End If

                End If
            End If

            ' Clearing here matters for two reasons. It drops the delete's @InvoiceCode parameter,
            ' and on a Regein retry it drops the previous header set. Either way the indexes used
            ' below start again at 0.
            Command.Parameters.Clear()

            '-----------
            Command.CommandText = "Insert_AllInvoices"

            ' Values are set by position, so each Add must stay in the same order as the index
            ' that follows it. Inserting or removing an Add shifts every later index and sends
            ' values to the wrong parameters.
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(0).Value = TxtID.Text

            Command.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(1).Value = TxtInvoiceNo.Text

            Command.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(2).Value = 0

            Command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(3).Value = BranchID

            Command.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(4).Value = 0

            Command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' A new document always records the logged-in user. An edit keeps the previous owner
            ' UserOldNo only when ChangeUserNo is the text "True". Otherwise the editor becomes
            ' the recorded user.
            If X = False Then
                Command.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Command.Parameters(5).Value = UserOldNo
                Else
                    Command.Parameters(5).Value = UserLoginID
                End If

            End If

            Command.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(6).Value = FinancialID

            ' Many of the following parameters are fixed empty strings, zeros, False or DBNull.
            ' The procedure requires them, but this form has no field for them.
            Command.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Command.Parameters(7).Value = ""

            Command.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(8).Value = 0

            Command.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(9).Value = ""

            Command.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The date is sent as the picker's displayed text, not as a DateTime. It is reused
            ' below for @SupplyInDate.
            Command.Parameters(10).Value = DTInvoice.Text

            Command.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateHi holds the same date in the other calendar. CalnderID 0 converts with
            ' ConvertDateCalendarH, and any other value converts with ConvertDateCalendarG.
            If CalnderID = 0 Then
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            Command.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(12).Value = TotalLast

            Command.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(13).Value = 0

            Command.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The discount is fixed at 0, so net equals total. For example, TotalLast 150 gives
            ' TotalInv 150, DiscountInv 0 and NetInv 150.
            Command.Parameters(14).Value = TotalLast

            Command.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(15).Value = TxtNote.Text

            Command.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(16).Value = False

            Command.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(17).Value = 0

            Command.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The value stored is the combo's position in its list (0, 1 and so on), not its text
            ' or a bound value.
            Command.Parameters(18).Value = CmbTypeInvoice.SelectedIndex

            Command.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(19).Value = 0

            Command.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' FrmValue tells the two adjustment kinds apart in AllInvoices. adjuR "0" is stored as
            ' 1 and "1" as 2, matching the numbering filter above and the posting codes after the
            ' commit.
            If adjuR = "0" Then
                Command.Parameters(20).Value = 1

            ElseIf adjuR = "1" Then
                Command.Parameters(20).Value = 2
            End If

            Command.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters(21).Value = ""

            Command.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(22).Value = 1

            Command.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(23).Value = 0

            Command.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(24).Value = 0

            Command.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(25).Value = ""

            Command.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(26).Value = 0

            Command.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(27).Value = False

            Command.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(28).Value = 0

            Command.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(29).Value = 0

            Command.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(30).Value = 0

            Command.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(31).Value = TxtTime.Text

            Command.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' SelectedValue is passed as is. If no cost center is selected it may be Nothing.
            Command.Parameters(32).Value = CmbCostCenter.SelectedValue

            Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(33).Value = 0

            Command.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(34).Value = 0

            Command.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(35).Value = 0

            Command.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(36).Value = 0


            Command.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(37).Value = 0

            Command.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(38).Value = 0

            Command.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(39).Value = 0

            Command.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(40).Value = 0

            Command.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(41).Value = 0

            Command.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(42).Value = 0

            Command.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(43).Value = ""

            Command.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(44).Value = ""


            Command.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(45).Value = 0

            Command.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(46).Value = 0

            Command.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters(47).Value = 0

            Command.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(48).Value = ""

            Command.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(49).Value = 0

            Command.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(50).Value = 0

            Command.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(51).Value = ""

            Command.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            Command.Parameters(52).Value = System.DBNull.Value


            Command.Parameters.Add("@SupplyInDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' This copies the @DateGr value already assigned at index 10, so the supply date
            ' always equals the document date.
            Command.Parameters(53).Value = Command.Parameters(10).Value

            Command.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(54).Value = ""

            Command.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(55).Value = ""

            Command.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(56).Value = System.DBNull.Value

            Command.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters(57).Value = 0

            Command.Parameters.Add("@CustomerBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(58).Value = 0

            Command.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(59).Value = ""

            Command.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Command.Parameters(60).Value = ""

            Command.Parameters.Add("@IdentNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(61).Value = ""

            Command.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(62).Value = ""

            Command.Parameters.Add("@CouponNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(63).Value = ""

            Command.Parameters.Add("@CarrierGoodID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(64).Value = 0


            Command.Parameters.Add("@TaxExempReasonID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(65).Value = 0

            Command.Parameters.Add("@ApprovalsID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(66).Value = 0

            Command.Parameters.Add("@ReferenceNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(67).Value = ""

            Command.Parameters.Add("@ContractNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(68).Value = ""


            '---------------------------
            Command.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(69).Value = ""

            Command.Parameters.Add("@PaymentPolicyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(70).Value = 0

            Command.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            Command.Parameters(71).Value = System.DBNull.Value

            Command.Parameters.Add("@ContractDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(72).Value = ""

            Command.Parameters.Add("@TaxBounsQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(73).Value = False

            Command.Parameters.Add("@InvoiceOptionReturnID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(74).Value = 0

            Command.Parameters.Add("@EmailCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(75).Value = ""

            Command.Parameters.Add("@CategoryVatID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(76).Value = 0

            Command.Parameters.Add("@PaidTaxProvider", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(77).Value = True

            Command.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(78).Value = 0

            Command.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Command.Parameters(79).Value = ""

            Command.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(80).Value = ""

            Command.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(81).Value = ""

            Command.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(82).Value = False

            Command.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(83).Value = ""

            Command.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(84).Value = False

            '----------------------------------------------------------------------------------

            Rows = Command.ExecuteNonQuery

            ' A header insert that affects no rows is treated as a failed save only for new
            ' documents. In edit mode execution continues to the detail inserts.
            If Rows <= 0 Then

                If X = False Then

                    ' With an automatic number, the code jumps back to Regein to fetch a fresh
                    ' code and number and tries the header insert again. With a user-typed number,
                    ' the method ends here instead.
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo Regein
                    Else
                        Exit Sub
                    End If

                End If

            End If

            '-------------------------------------
            Command.Parameters.Clear()

            ' The detail parameters are created once, with no values. The loop below overwrites
            ' them for each row and reuses the same command, so the index order of these Adds must
            ' match the assignments in the loop.
            Command.CommandText = "Insert_AllInvoicesDetails"

            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input


            Command.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input

            Command.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input

            Command.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            Command.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ItemReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BranchReInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input


            Command.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SupplyItemDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@InvoiceItemID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Each grid row becomes one detail record linked to the header through TxtID. All rows
            ' are inserted under the same transaction as the header.
            For Each dr As DataGridViewRow In DGVINVOICE.Rows

                ' This skips the grid's blank new-entry row, which holds no data.
                If dr.IsNewRow = False Then


                    Command.Parameters(0).Value = TxtID.Text 'Code Master
                    ' Text columns call .Value.ToString. A cell whose value is Nothing therefore
                    ' throws, and the Catch rolls back the whole document, header included.
                    Command.Parameters(1).Value = dr.Cells("ItemID").Value.ToString
                    Command.Parameters(2).Value = dr.Cells("UnitID").Value.ToString
                    Command.Parameters(3).Value = dr.Cells("WarehouseID").Value.ToString

                    ' Val reads the leading number of the value and returns 0 when there is none.
                    ' For example, "12abc" gives 12 and an empty cell gives 0, so these numeric
                    ' columns do not throw on bad text.
                    Command.Parameters(4).Value = Val(dr.Cells("Quantity").Value)
                    Command.Parameters(5).Value = Val(dr.Cells("QuantityBouns").Value)
                    Command.Parameters(6).Value = Val(dr.Cells("QuantityFull").Value)

                    Command.Parameters(7).Value = Val(dr.Cells("Price").Value.ToString)
                    Command.Parameters(8).Value = Val(dr.Cells("TotalDetails").Value.ToString)
                    Command.Parameters(9).Value = Val(dr.Cells("DiscountDetails").Value.ToString)
                    Command.Parameters(10).Value = Val(dr.Cells("NetDetails").Value.ToString)
                    Command.Parameters(11).Value = Val(dr.Cells("CostPrice").Value.ToString)
                    ' The fixed 0 and "" values below fill the detail procedure's remaining
                    ' parameters, including tax, special-item and return fields, with neutral
                    ' values for every line.
                    Command.Parameters(12).Value = 0
                    Command.Parameters(13).Value = dr.Cells("OfferItem").Value.ToString
                    Command.Parameters(14).Value = dr.Cells("ProductItem").Value.ToString
                    Command.Parameters(15).Value = dr.Cells("SerialNo").Value.ToString
                    Command.Parameters(16).Value = dr.Cells("NotesItem").Value.ToString
                    Command.Parameters(17).Value = 0
                    Command.Parameters(18).Value = 0
                    Command.Parameters(19).Value = ""


                    Command.Parameters(20).Value = 0
                    Command.Parameters(21).Value = 0
                    Command.Parameters(22).Value = 0
                    Command.Parameters(23).Value = 0
                    Command.Parameters(24).Value = dr.Cells("BatchNo").Value.ToString
                    Command.Parameters(25).Value = 0
                    Command.Parameters(26).Value = 0
                    Command.Parameters(27).Value = 0
                    Command.Parameters(28).Value = ""
                    Command.Parameters(29).Value = 0
                    Command.Parameters(30).Value = 0
                    Command.Parameters(31).Value = ""
                    Command.Parameters(32).Value = ""


                    ' The line number is the row's grid position plus one. The third row, with
                    ' Index 2, is stored as 3, so stored lines follow the on-screen order.
                    Command.Parameters(33).Value = (dr.Index) + 1 'Details

                    ' Rows is overwritten on each pass, so only the last line's result is checked
                    ' after the loop.
                    Rows = Command.ExecuteNonQuery

                End If
            Next

            ' The commit happens before Rows is checked. Once execution reaches this point, the
            ' header and all lines are saved whatever the follow-up code does.
            sqlTrans.Commit()

            ' The follow-up steps (posting, logging, refreshing the list) run only when the last
            ' insert reported rows. If it did not, the committed data stays but the form is not
            ' updated.
            If Rows > 0 Then

                BtnNew.Focus()
                ' The number box is locked after a save, so the next new document gets an
                ' automatic number at Regein.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()

                If adjuR = "0" Then
                    ' If document type 1 is set for posting, ClsPoAcc.ValdationPostDoc runs at
                    ' once. Otherwise it runs only when GetEnter10 finds a matching
                    ' ViewMovementsEntry row for this number, branch, period and type 1. An empty
                    ' result means no entry exists, and nothing is posted.
                    If Clsmain.GetPostDoc("1") = True Then
                        ClsPoAcc.ValdationPostDoc(1, TxtID.Text, TotalLast)
                    Else
                        If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 1).ToString = "" Then
                        Else
                            ClsPoAcc.ValdationPostDoc(1, TxtID.Text, TotalLast)
                        End If
                    End If
                    ' New and edited documents are logged differently. A new save logs under code
                    ' 29 with flag 0, reloads the number list filtered by FrmValue "1", and moves
                    ' to the last record. An edit logs under 29 with flag 1.
                    If X = False Then
                        Clsmain.SaveAllTransfer("إضافة تعديل بالزياده", 29, 0, TxtInvoiceNo.Text, BranchID)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "1", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        ' The edit log records before and after values: AmountBefer against the
                        ' current TxtTotal, RecordBefer against the grid's row count, and
                        ' DateBefer against the current date text. These "before" fields must be
                        ' filled when the record is loaded.
                        Clsmain.SaveAllTransferDoc("تعديل تعديل بالزياده", 29, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If

                ElseIf adjuR = "1" Then
                    ' This mirrors the adjuR "0" branch with document type 2: post directly when
                    ' type 2 is set for posting, otherwise only when a type-2 movement entry
                    ' already exists for this number.
                    If Clsmain.GetPostDoc("2") = True Then
                        ClsPoAcc.ValdationPostDoc(2, TxtID.Text, TotalLast)
                    Else
                        If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 2).ToString = "" Then
                        Else
                            ClsPoAcc.ValdationPostDoc(2, TxtID.Text, TotalLast)
                        End If
                    End If

                    ' A new save logs under code 30 with flag 0 and reloads the list for FrmValue
                    ' "2". An edit logs under 30 with flag 1.
                    If X = False Then
                        Clsmain.SaveAllTransfer("إضافة تعديل بالنقصان", 30, 0, TxtInvoiceNo.Text, BranchID)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "2", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                    Else
                        ' This edit log has the same before and after arguments as the code-29
                        ' edit log above, so the same fields must be filled at load time.
                        Clsmain.SaveAllTransferDoc("تعديل تعديل بالنقصان", 30, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotal.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    End If

                End If

                ' Beep gives the user an audible signal that the save finished and the follow-up
                ' steps ran.
                Beep()

                ' PostGaid runs once per successful save, after the kind-specific posting and
                ' logging, and is passed the logged-in user rather than the recorded owner.
                PostGaid(UserLoginID)

            End If

        Catch ex As Exception
            ' Any exception from the delete, the inserts or the row reads undoes the whole
            ' transaction. The exception is not rethrown or shown, so the form remains as it was
            ' before the save.
            sqlTrans.Rollback()
        End Try

        ' The command and connection are released here after both success and rollback. Paths that
        ' leave the method earlier skip these two lines.
        Command.Dispose()
        Conn.Close()


    End Sub

End Class
