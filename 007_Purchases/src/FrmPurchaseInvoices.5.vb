' Runs the invoice form's editing lifecycle: setting up a new record, totalling the grid, checking
' credit before save, and deleting a record together with its journal entry. New starts at
' NEWRECORD, which clears the form, takes the next codes and calls BtnEnableFalse to lock
' navigation and unlock editing. Save runs BTNSAVEANDUPDATERECORD, which calls Validations and,
' for invoice type index 1, GetMinDateProvider before SaveRecord. Delete runs DELETERECORDmESSGE,
' which checks GetInvoiceExpensesTotal and permissions before DeleteRecord. All queries are scoped
' by the shared BranchID and FinancialID and by the form value 12, and the X flag decides whether
' BtnEnableFalse overwrites the cost center and fund selections.
Imports System.Data.SqlClient
Imports BasicData.ClsMainData
Imports Classes
Imports Reports.FrmPrintingRules

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into editing mode: only Save and Undo stay active, navigation and printing are
    ''' locked, and the grid is docked at the bottom with its headers hidden.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnEditPrice.Enabled = False
        TxtInvoiceNo.ReadOnly = True
        ChkBons.Enabled = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        BTNCONTRALFALSE()
        EnableTrueTextBox(Me)
        ToolStripMenuItem8.Enabled = False
        ' Bonus quantity and both date pickers are enabled only with the matching permission
        ' codes. The bonus box is hidden further down either way, so this only takes effect once
        ' it is shown again.
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 660)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 716)
        DTDue.Enabled = ClsPer.HasPermission(PermissionString, 716)
        TxtTime.Enabled = False
        Panel4.Enabled = False
        ChPayTax.Enabled = False
        ' A CostCenterPosID of "0" means no fixed cost center. Any other value locks the combo to
        ' that value, which is only written when X is False, as NEWRECORD sets it.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        ' The fund follows the same rule as the cost center, except that with no fixed cashier it
        ' falls back to the first list entry rather than to value 0.
        If CashierPosID <> "0" Then
            If X = False Then
                CmbFund.SelectedValue = CashierPosID
            End If
            CmbFund.Enabled = False
        Else
            If X = False Then
                CmbFund.SelectedIndex = 0
            End If
        End If
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
        TypePayment()

    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' Maps TypeIn 1 to index 0 and 2 to index 1, and any other value leaves the selection as it
    ''' is. Index 1 is the case that turns on the credit checks at save time.
    ''' </summary>
    Public Sub GetTypeIn()
        If TypeIn = 1 Then
            CmbTypeInvoice.SelectedIndex = 0
        ElseIf TypeIn = 2 Then
            CmbTypeInvoice.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Full reset for a new invoice. X is set to False so BtnEnableFalse applies the default cost
    ''' center and fund, and any exception is swallowed, which can leave the form half set up.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            TbD.Clear()
            ' TxtID takes the next global InvoiceCode, the internal key used later for deletion
            ' and the expense lookup. TxtInvoiceNo takes the next InvoiceID counted within form
            ' value 12, the branch and the financial year.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DtProvdDate.Text = Format(Now, "yyyy/MM/dd")
            DTDue.Text = Format(Now, "yyyy/MM/dd")
            CmbUpdatePrice.SelectedIndex = 0
            CmbPayments.SelectedIndex = 0
            CmbNameProvider.SelectedValue = 0
            BtnEnableFalse()
            GetTypeIn()
            GetDateTypeIn()
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            ChPayTax.Checked = True
            ProTax = "1"
            PostGaid(UserLoginID)
            GetCurrencyDefult()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lighter variant of NEWRECORD: it does not run CLEARDATA, empty TbD, or reset the supplier,
    ''' due date or provider date, so those carry over. Focus ends on the supplier combo.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            X = False
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            CmbUpdatePrice.SelectedIndex = 0
            CmbPayments.SelectedIndex = 0
            BtnEnableFalse()
            GetTypeIn()
            GetDateTypeIn()
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            ProTax = "1"
            ChPayTax.Checked = True
            PostGaid(UserLoginID)
            GetCurrencyDefult()
            CmbNameProvider.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Me.Controls holds only the form's direct children, so text and combo boxes inside panels are
    ''' not reached by the loop. The fields listed after it are reset one by one.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
        Next
        TsPeriodProvider.Text = 0
        LblProviderBalance.Text = 0
        TsMaxCreditProvider.Text = 0
        TxtPerCu.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblReturnInNo.Text = 0
        LblQtyUnit.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        DtProvdDate.Text = ""
        DtCheck.Text = ""
        TxtCheckNo.Text = ""
        TxtContractNo.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the footer totals from the grid. Gross is Quantity*Price per row, and discount, tax
    ''' and net are summed from the row cells. Rows with TaxPerItem 0 add to T0/TxtVat0, other rows
    ''' to T1/TxtVat1; T holds amounts after discount and TxtVat holds gross. Example: rows 10×5
    ''' (discount 5, tax 6.75) and 2×10 untaxed give totals 70, T1 45, T0 20, discount% 5*100/70 =
    ''' 7.14, tax% 6.75*100/45 = 15.0.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtBefNet.Text = "0"
        TxtNet.Text = "0"
        LbLItemQty.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        T0 = "0"
        T1 = "0"
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            ' Sums accumulate through the text boxes. Val reads them correctly because they are
            ' reset to "0" above and only formatted by GetDis after the loop.
            TxtTotals.Text = Val(r.Cells("Quantity").Value) * Val(r.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(r.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(r.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(r.Cells("NetDetails").Value) + Val(TxtNet.Text)
            ' Item quantity counts bonus units, while SumQtyNet counts only paid quantity.
            LbLItemQty.Text = Val(r.Cells("Quantity").Value) + Val(r.Cells("QuantityBouns").Value) + Val(LbLItemQty.Text)
            If Val(r.Cells("TaxPerItem").Value) = 0 Then
                T0 = Val(T0) + Val(r.Cells("Quantity").Value) * Val(r.Cells("Price").Value) - Val(r.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + Val(r.Cells("Quantity").Value) * Val(r.Cells("Price").Value)
            Else
                T1 = Val(T1) + Val(r.Cells("Quantity").Value) * Val(r.Cells("Price").Value) - Val(r.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + Val(r.Cells("Quantity").Value) * Val(r.Cells("Price").Value)
            End If
        Next
        ' Guards against division by zero when the grid is empty or all prices are zero.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round((Val(TxtDiscountAmount.Text) * 100) / Val(TxtTotals.Text), 2)
        End If

        ' The tax percentage is measured against the taxed amount after discount (T1), not the
        ' gross total. It is 0 when no row carries tax.
        If Val(T1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round((Val(TxtTaxTotal.Text) * 100) / Val(T1), 1)
        End If
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        ' Before-net is computed from the still unformatted totals, before TxtTotals is rewritten
        ' through GetDis on the next line.
        TxtBefNet.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text) - Val(TxtDiscountAmount.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
    End Sub
    ''' <summary>
    ''' Sums only the Quantity column, without bonus, rounded to 2 places. The untyped function
    ''' returns Object, and on an exception it returns whatever had been summed so far.
    ''' </summary>
    Public Function SumQtyNet()
        Try
            SumQtyNet = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                SumQtyNet = Val(r.Cells("Quantity").Value) + Val(SumQtyNet)
            Next
            SumQtyNet = Math.Round(Val(SumQtyNet), 2)
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' For invoice type index 1 only, returns the earliest DateGr among this supplier's form-12
    ''' invoices in the branch and year that are still partly unpaid. Otherwise it returns "0",
    ''' including on error.
    ''' </summary>
    Public Function GetMinDateProvider() As String
        Try
            Dim connetionString As String
            Dim cnn1 As SqlConnection
            Dim Cm As SqlCommand
            Dim Dr2 As SqlDataReader
            ' Subtracts from each invoice's NetTotal the vouchers matched on invoice, branch and
            ' year with FrmValueVoucher 2 and TypeDoc 2. Example: net 1000 with 400 paid leaves
            ' 600 > 0, so the invoice counts; with 1000 paid it is excluded.
            Dim AParim1 As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID and ViewAllVouchers_VouchersDetails.TypeDoc=2),0)"

            GetMinDateProvider = "0"
            If CmbTypeInvoice.SelectedIndex = 1 Then
                connetionString = SqlConstring
                cnn1 = New SqlConnection(connetionString)
                Cm = New SqlCommand
                Cm.Connection = cnn1
                cnn1.Open()
                Cm.CommandText = "Select Min(DateGr) As Date from ViewDueDate where BranchID = @BranchID and FinancialID=@FinancialID And Round((NetTotal-" & AParim1 & "),2)>0 and PrCuID=@PrCuID and FrmValue=12"
                Cm.Parameters.Add("@BranchID", SqlDbType.NVarChar).Value = BranchID
                Cm.Parameters.Add("@FinancialID", SqlDbType.NVarChar).Value = FinancialID
                Cm.Parameters.Add("@PrCuID", SqlDbType.NVarChar).Value = Convert.ToString(CmbNameProvider.SelectedValue)
                Dr2 = Cm.ExecuteReader()
                If Dr2.Read Then
                    GetMinDateProvider = Dr2("Date").ToString
                End If
                ' With no open invoices, Min returns NULL, which gives an empty string, which is
                ' not a date, so the result becomes "0".
                If IsDate(GetMinDateProvider) = False Then
                    GetMinDateProvider = "0"
                End If
                Dr2.Close()
                cnn1.Close()
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Blocks the save when the supplier would exceed the credit limit or the oldest open invoice
    ''' is past the credit period. A limit or period of 0 switches that check off, and an empty grid
    ''' shows a message instead of saving.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        Dim Date1 As String = "0"
        Dim Period As String = "0"
        Dim Credit As String = "0"
        Dim ValidDate1 As String = ""
        If Validations() Then
            If DGVINVOICE.Rows.Count > 0 Then
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    Date1 = GetMinDateProvider()
                    Period = Val(TsPeriodProvider.Text)
                    Credit = Val(Clsmain.GetDisNo(TsMaxCreditProvider.Text))
                    If Val(Credit) <> 0 Then
                        ' Example: net 5000, supplier balance 2000, limit 2500: 3000 > 2500, so
                        ' the save stops and the message shows the excess of 500.
                        If Val(Clsmain.GetDisNo(TxtNet.Text)) - Val(Clsmain.GetDisNo(LblProviderBalance.Text)) > Val(Credit) Then
                            MessageBox.Show(Clsmain.GetMsg("DebitCredit") & vbNewLine & Clsmain.GetMsg("CreditDebitAmount") & " = " & Val(Clsmain.GetDisNo(TxtNet.Text)) - Val(Clsmain.GetDisNo(LblProviderBalance.Text)) - Val(Credit), Clsmain.GetMsg("HeaderRepN"))
                            Exit Sub
                        End If
                    End If
                    If Val(Period) <> 0 Then
                        ' A Date1 of "0" means no open invoice, so there is nothing to age
                        ' against. Otherwise the invoice date may not pass the oldest open date
                        ' plus Period days.
                        If Date1 <> "0" Then
                            If DTInvoice.Text > DateAdd("d", CDbl(Period), Date1) Then
                                MessageBox.Show(Clsmain.GetMsg("DebitPeriodLimit") & vbNewLine & Clsmain.GetMsg("CreditPeriod") & "=" & DateAdd("d", CDbl(Period), Date1), Clsmain.GetMsg("CreditPeriod"))
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletion needs all of these: Delete enabled, a loaded TxtID, a Yes answer, no linked
    ''' expenses, and either permission 581 or a PIN dialog whose P is non-zero. GetReturnNo runs
    ''' before any of these checks.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        Dim Result As String
        GetReturnNo()
        If BtnDelete.Enabled = True Then
            If TxtID.Text <> "" Then

                Result = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If Result = vbYes Then
                    ' Any non-zero expense total, negative included, blocks the deletion.
                    If GetInvoiceExpensesTotal() = 0 Then
                        If ClsPer.HasPermission(PermissionString, 581) = False Then
                            Dim frmCon As New FrmConfimPasswordPIN
                            frmCon.ShowDialog()
                            If frmCon.P = 0 Then Exit Sub
                        End If
                        DeleteRecord()
                    Else
                        MessageBox.Show(Clsmain.GetMsg("SelectExpee"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                Else
                    Exit Sub
                End If

            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums expense amounts plus their tax for this InvoiceCode and branch under TypeFrm 12. No
    ''' rows gives NULL, which returns 0, and any error also returns 0, which the caller treats as
    ''' no expenses.
    ''' </summary>
    Private Function GetInvoiceExpensesTotal() As Double
        Try
            Using cnn As New SqlConnection(SqlConstring)
                Using Cm As New SqlCommand("Select sum(Amount+TaxAmountExp) As D from ExpensesPurchase_Sales where InvoiceID=@InvoiceID and BranchID=@BranchID and TypeFrm=12", cnn)
                    Cm.Parameters.Add("@InvoiceID", SqlDbType.NVarChar).Value = TxtID.Text
                    Cm.Parameters.Add("@BranchID", SqlDbType.NVarChar).Value = BranchID
                    cnn.Open()
                    Dim V As Object = Cm.ExecuteScalar()
                    If V Is Nothing OrElse IsDBNull(V) Then Return 0
                    Return Convert.ToDouble(V)
                End Using
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Removes the invoice and its accounting entry in one transaction. MoveID is the journal entry
    ''' found for this document number. When GetCountGaid returns "0" the whole entry is deleted;
    ''' otherwise only this document's lines are removed and the entry is rebalanced after commit.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim MoveID As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 12).ToString

        Dim CountGaitvb As String = Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 12)
        Dim Result As Integer
        Dim Transaction As SqlTransaction

        Dim connetionString As String
        Dim cnn As SqlConnection
        Dim Cm As New SqlCommand
        connetionString = SqlConstring
        cnn = New SqlConnection(connetionString)
        cnn.Open()
        Cm.Connection = cnn
        Transaction = cnn.BeginTransaction
        Cm.Transaction = Transaction
        ' A single command is reused for each stored procedure. Parameters.Clear before each one
        ' keeps the positional indexes 0 to 2 pointing at the parameters just added.
        Cm.CommandType = CommandType.StoredProcedure
        Try
            Cm.Parameters.Clear()
            Cm.CommandText = "Delete_AllInvioces"
            'Parameter Deleted Code
            Cm.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cm.Parameters(0).Value = CInt(TxtID.Text)
            Result = Cm.ExecuteNonQuery
            'End Paramert Deleted Code

            If MoveID <> "" Then
                If CountGaitvb = "0" Then
                    Cm.Parameters.Clear()
                    Cm.CommandText = "Delete_MoveGaid"
                    Cm.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters(0).Value = CInt(MoveID)
                    Result = Cm.ExecuteNonQuery
                Else
                    Cm.Parameters.Clear()
                    Cm.CommandText = "Delete_MoveGaidDetail"
                    Cm.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters(0).Value = CInt(MoveID)
                    Cm.Parameters(1).Value = TxtInvoiceNo.Text
                    Cm.Parameters(2).Value = 12
                    Result = Cm.ExecuteNonQuery
                End If


            End If
            Transaction.Commit()

            ' The rebalance, the log entry, the list refill and the move to the last record run
            ' after Commit and are not part of the transaction.
            If MoveID <> "" Then
                If CountGaitvb <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If
            End If
            ' Records the deletion in the document transfer log with codes 18 and 2, the document
            ' number, the net amount, the grid row count and the invoice date.
            Clsmain.SaveAllTransferDoc("حذف فاتوره مشتريات", 18, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")

            'FillCombBox
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "12", LisNo, "", PermissionString)

            'Move Last Record

            BTNLASTRECORD()
            Beep()


        Catch ex As Exception
            'Response for Errors
            Transaction.Rollback()
        End Try
        ' The command and the connection are released after both the committed path and the
        ' caught-failure path.
        Cm.Dispose()
        cnn.Close()
    End Sub

End Class
