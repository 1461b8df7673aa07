' Builds a VAT return summary for a date range, branch list, cost centre and optional tax rate,
' shows it in a grid and passes it to a report for printing. FillGridSearch calls SumNet many
' times. Each call runs one aggregate SQL query chosen by a type code, and the results are
' combined into sales, purchase and adjustment totals. Those totals are written as rows into the
' "CashBook" table of the shared DataSet Tb, which the grid displays and BTNPRINTED hands to the
' report, so a print always reflects the latest fill. Load must run before the first fill because
' it sets the start date and the account lists used by the balance and adjustment queries. Shown
' then performs the first fill. RowsAdded numbers the rows and CellFormatting colours them from
' that numbering and from GaneralType.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmReportTaxBook
    ''' <summary>
    ''' Shared helper used for settings, lookups, combo filling and caption text throughout the
    ''' form.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' FillGridSearch clears and refills this DataSet, the grid binds to its "CashBook" table, and
    ''' BTNPRINTED passes it to the report. It therefore carries state from one fill to the next
    ''' print.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Recreated on every fill. It only loads the empty "CashBook" schema that the report rows are
    ''' added to.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Quoted, comma-separated list of two account IDs built on Load. It is spliced into the IN
    ''' clause of SumNet's "B" query, so it must be set before any fill.
    ''' </summary>
    Dim AccNoTax As String = ""
    ''' <summary>
    ''' Single quoted account ID built on Load and spliced into the IN clause of SumNet's "Ed"
    ''' query.
    ''' </summary>
    Dim AccNoTaxAdjest As String = ""
    Private Sub FrmReportTaxBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the start date is taken from settings. The end date keeps whatever value the
        ' control already has.
        Me.DTFrom.Text = Clsmain.GetSetting("D")
        ' Each GetEnter4 value is wrapped in single quotes and the two values are joined by a
        ' comma, so lookups returning A and B give 'A','B'. That form is ready for an SQL IN list.
        AccNoTax = "'" & Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 32) & "','" & Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 33) & "'"
        AccNoTaxAdjest = "'" & Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 34) & "'"
        ' The VAT rate combo is filled before the cost centres. The cost-centre query reads
        ' CmbBranch.Text, so the branch combo must already hold a usable value here.
        FillBranch()
        FillCostCenter()
    End Sub
    Public Sub FillBranch()
        Dim ds As New DataSet
        Dim str As String
        ' The rate column is repeated so the result has the same three-column shape as the
        ' cost-centre query passed to the same helper. CAST to FLOAT sorts rates numerically, so 5
        ' comes before 15.
        str = "SELECT DISTINCT TaxPerItem,TaxPerItem,TaxPerItem FROM AllInvoicesDetails Where TaxPerItem<>0 ORDER BY CAST(TaxPerItem AS FLOAT)"
        Clsmain.filldataset(Me.CmbVAT, ds, str, "1")
        ' Index 0 is the no-rate-filter state. FillGridSearch and SumNet add a rate clause or
        ' caption suffix only when the index is not 0.
        Me.CmbVAT.SelectedIndex = 0
    End Sub
    Public Sub FillCostCenter()
        Dim ds As New DataSet
        Dim str As String
        ' CmbBranch.Text is placed directly inside IN (...), so its text must be a list SQL Server
        ' accepts there, such as 1 or 1,2. SumNet relies on the same rule.
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & Me.CmbBranch.Text & ")"
        Clsmain.filldataset(Me.CmbCostCenter, ds, str, "2")
        ' 0 is the value SumNet treats as "all cost centres".
        Me.CmbCostCenter.SelectedValue = 0
        ' When a fixed cost centre is configured, the combo is locked to it, so every query in
        ' SumNet is limited to that cost-centre tree.
        If CostCenterPosID <> "0" Then Me.CmbCostCenter.Enabled = False : Me.CmbCostCenter.SelectedValue = CostCenterPosID
    End Sub
    ''' <summary>
    ''' Renumbers every row on each insertion so that Sr runs 1..n in display order, skipping the
    ''' new-row placeholder. CellFormatting's colour bands depend on these numbers.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Computes every total first and then rebuilds the table in a fixed order: sales block,
    ''' purchase block, then the due-tax lines. The order matters because CellFormatting colours
    ''' rows by their Sr position. Each value is kept as a string rounded to two places and
    ''' converted back with Val when combined.
    ''' </summary>
    Private Sub FillGridSearch()
        Try
            Dim str As String = ""
            ' Caption suffix for header rows when a rate is chosen. For example, rate 15 gives "
            ' 15%".
            If Me.CmbVAT.SelectedIndex <> 0 Then str = " " & Me.CmbVAT.Text & "%"
            ' Standard-rated (TaxCode S) sales net of tax: form value 9 minus form value 10. For
            ' example, 1000.456 and 200.1 give Math.Round(800.356, 2) = 800.36. A NULL sum comes
            ' back from SumNet as 0.
            Dim InvoiceTaxBS As String = Math.Round(Val(SumNet("NT", 9, "0S", "")) - Val(SumNet("NT", 10, "0S", "")), 2)
            ' In the tax variants the two SumNet results are subtracted first and Val is applied
            ' to the difference.
            Dim InvoiceTaxBSTax As String = Math.Round(Val(SumNet("TT", 9, "0S", "") - SumNet("TT", 10, "0S", "")), 2)
            ' Voucher amounts without their tax, for vouchers with FrmValueVoucher = 1 and a
            ' positive tax amount. They feed the sales side.
            Dim AmountVoucherPay As String = Math.Round(Val(SumNet("InVAm", "", "00P", "")), 2)
            Dim AmountVoucherTaxPay As String = Math.Round(Val(SumNet("InVAmTax", "", "00P", "")), 2)
            'خصومات مسموحة
            Dim DisPSerP As String = Math.Round(Val(SumNet("DisC", "", "00P", "")), 2)
            ' Tax on these discounts is subtracted from the sales tax total below.
            Dim DisTaxP As String = Math.Round(Val(SumNet("DisTaxC", "", "00P", "")), 2)
            ' Zero-rated (TaxCode Z) sales are split by exemption reason. "IDNo" keeps reasons 13
            ' and 14, and "NIDNo" keeps all others, so the two amounts land on separate rows.
            Dim InvoiceNotTaxBS As String = Math.Round(Val(SumNet("NT0", 9, "00S", "IDNo")) - Val(SumNet("NT0", 10, "00S", "IDNo")), 2)
            Dim InvoiceNotTaxBS1 As String = Math.Round(Val(SumNet("NT0", 9, "00S", "NIDNo")) - Val(SumNet("NT0", 10, "00S", "NIDNo")), 2)
            Dim InvoiceNotTaxBSTax As String = Math.Round(Val(SumNet("TT0", 9, "00S", "NIDNo") - SumNet("TT0", 10, "00S", "NIDNo")), 2)
            ' "NE" has no TaxCode filter, so every line of PCType = 1 invoices is counted. The tax
            ' comes from "TT", which only counts S lines of the same invoices.
            Dim InvoiceNotTaxBS3 As String = Math.Round(Val(SumNet("NE", 9, "1S", "")) - Val(SumNet("NE", 10, "1S", "")), 2)
            Dim InvoiceNotTaxBSTax3 As String = Math.Round(Val(SumNet("TT", 9, "1S", "") - SumNet("TT", 10, "1S", "")), 2)
            ' TaxCode E or O lines. CT "000" adds no customer-type clause but still allows the
            ' rate filter.
            Dim InvoiceNotTaxBS2 As String = Math.Round(Val(SumNet("NW", 9, "000", "")) - Val(SumNet("NW", 10, "000", "")), 2)
            Dim InvoiceNotTaxBSTax2 As String = Math.Round(Val(SumNet("TW", 9, "000", "") - SumNet("TW", 10, "000", "")), 2)
            ' Sales net total sums all five sales net amounts plus voucher amounts. For example,
            ' 800 + 100 + 50 + 0 + 20 + 30 gives 1000.
            Dim TotalTaxEndPeriod As String = Math.Round(Val(InvoiceTaxBS) + Val(InvoiceNotTaxBS1) + Val(InvoiceNotTaxBS) + Val(InvoiceNotTaxBS2) + Val(InvoiceNotTaxBS3) + Val(AmountVoucherPay), 2)
            Dim TotalTaxEndPeriod2 As String = Math.Round(Val(DisPSerP), 2)
            ' Output tax is standard-rated tax plus voucher tax minus discount tax. Zero-rated,
            ' export and E/O tax amounts are shown on their rows but are not added here.
            Dim TotalTaxRentyEndPeriod As String = Math.Round(Val(InvoiceTaxBSTax) + Val(AmountVoucherTaxPay) - Val(DisTaxP), 2)
            ' The purchase side uses form values 12 minus 13, the same pattern as sales' 9 minus
            ' 10.
            Dim InvoiceTaxBS4 As String = Math.Round(Val(SumNet("NT", 12, "0P", "")) - Val(SumNet("NT", 13, "0P", "")), 2)
            Dim InvoiceTaxBSTax4 As String = Math.Round(Val(SumNet("TT", 12, "0P", "") - SumNet("TT", 13, "0P", "")), 2)
            'قيد ضريبة على المصروفات
            Dim AmountVoucherPayExp As String = Math.Round(Val(SumNet("ExAm", "", "00P", "")), 2)
            Dim AmountVoucherTaxPayExp As String = Math.Round(Val(SumNet("ExAmTax", "", "00P", "")), 2)
            Dim AmountVoucherPaySer As String = Math.Round(Val(SumNet("ExVAm", "", "00P", "")), 2)
            Dim AmountVoucherTaxPaySer As String = Math.Round(Val(SumNet("ExVAmTax", "", "00P", "")), 2)
            Dim DisPSer As String = Math.Round(Val(SumNet("DisP", "", "00P", "")), 2)
            Dim DisTax As String = Math.Round(Val(SumNet("DisTaxP", "", "00P", "")), 2)
            ' TyIt "0" matches neither reason branch in SumNet, so no exemption filter applies. CT
            ' "1P" restricts to PCType = 1.
            Dim InvoiceNotTaxBS4 As String = Math.Round(Val(SumNet("NT", 12, "1P", "0")) - Val(SumNet("NT", 13, "1P", "0")), 2)
            Dim InvoiceNotTaxBSTax4 As String = Math.Round(Val(SumNet("TT", 12, "1P", "0") - SumNet("TT", 13, "1P", "0")), 2)
            ' Imports are fixed at 0 here, so the TaxImport row always shows zeros.
            Dim InvoiceNotTaxBS5 As String = 0
            Dim InvoiceNotTaxBSTax5 As String = 0
            Dim InvoiceNotTaxBS6 As String = Math.Round(Val(SumNet("NT0", 12, "00P", "")) - Val(SumNet("NT0", 13, "00P", "")), 2)
            Dim InvoiceNotTaxBSTax6 As String = Math.Round(Val(SumNet("TT0", 12, "00P", "") - SumNet("TT0", 13, "00P", "")), 2)
            ' CT "" adds no customer-type clause, but it is in the list that enables the rate
            ' filter.
            Dim InvoiceNotTaxBS21 As String = Math.Round(Val(SumNet("NW", 12, "", "")) - Val(SumNet("NW", 13, "", "")), 2)
            Dim InvoiceNotTaxBSTax21 As String = Math.Round(Val(SumNet("TW", 12, "", "") - SumNet("TW", 13, "", "")), 2)
            Dim TotalTaxEndPeriod3 As String = Math.Round(Val(InvoiceTaxBS4) + Val(InvoiceNotTaxBS6) + Val(InvoiceNotTaxBS21) + Val(InvoiceNotTaxBS4) + Val(InvoiceNotTaxBS5) + Val(AmountVoucherPayExp) + Val(AmountVoucherPaySer), 2)
            Dim TotalTaxEndPeriod4 As String = Math.Round(Val(DisPSer), 2)
            ' Input tax uses the same structure as output tax. Purchase discount tax (DisTax) is
            ' subtracted.
            Dim TotalTaxEndPeriod32 As String = Math.Round(Val(InvoiceTaxBSTax4) + Val(InvoiceNotTaxBSTax4) + Val(InvoiceNotTaxBSTax5) + Val(AmountVoucherTaxPayExp) + Val(AmountVoucherTaxPaySer) - Val(DisTax), 2)
            ' Opening balances (credit minus debit) of the AccNoTax accounts for the financial
            ' year and branch. This query has no date filter.
            Dim TotalTaxMoveAccBalance As String = Math.Round(Val(SumNet("B", 0, "", "")), 2)
            ' Credit minus debit of the AccNoTaxAdjest account within the date range, limited by
            ' branch and cost centre.
            Dim TotalTaxMoveAccNotBalance As String = Math.Round(Val(SumNet("Ed", 0, "", "")), 2)
            ' Current-period due tax is output minus input. For example, 1500 − 900 = 600, and a
            ' negative result means input tax exceeded output tax.
            Dim TotalTaxEndPeriodAdj As String = Math.Round(Val(TotalTaxRentyEndPeriod) - Val(TotalTaxEndPeriod32), 2)
            ' Remaining payable adds the previous-period balance and the adjustments. For example,
            ' 600 + 200 + (−50) = 750.
            Dim SumAdj As String = Math.Round(Val(TotalTaxEndPeriodAdj) + Val(TotalTaxMoveAccBalance) + Val(TotalTaxMoveAccNotBalance), 2)
            Dim tc3 As String = ""
            ' ID = 0 is used to fetch the column layout. DebitLocal is aliased a second time as
            ' DocNo, which gives a third numeric column used here for tax amounts.
            Ad = New SqlDataAdapter("Select Details,DebitLocal,CreditLocal,DebitLocal as DocNo,GaneralType from MoveGaidDetails where ID =0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing keeps the schema but drops the previous fill's rows, so repeated fills do
            ' not accumulate.
            Tb.Clear()
            Ad.Fill(Tb, "CashBook")
            ' Row layout used throughout: DebitLocal holds the net amount, CreditLocal the
            ' discounts, and DocNo the tax. GaneralType 0 marks total rows, which CellFormatting
            ' colours by sign, and −1 marks separators.
            Dim dr As DataRow = Tb.Tables("CashBook").NewRow
            'الاقرار الضريبي للبيع
            dr("Details") = Clsmain.GetMsg("TaxSalesReport") & str
            dr("DebitLocal") = Math.Round(Val(InvoiceTaxBS) + Val(AmountVoucherPay), 2)
            dr("CreditLocal") = Math.Round(Val(DisPSerP), 2)
            ' Same formula as TotalTaxRentyEndPeriod. With no zero-rated or other tax it matches
            ' the sales total row's tax.
            dr("DocNo") = Math.Round(Val(InvoiceTaxBSTax) + Val(AmountVoucherTaxPay) - Val(DisTaxP), 2)
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            'مبيعات غير خاضعة للضريبة
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("NotTaxSalesReportGalif")
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = 0
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            'مبيعات لاتخضع للضريبية (صفر)
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("NotTaxSalesReportZero")
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS1), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax), 2)
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("TaxExports")
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS3), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax3), 2)
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("NotTaxSalesReport")
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS2), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax2), 2)
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            '------------
            dr = Tb.Tables("CashBook").NewRow
            ' Separator rows leave the numeric columns NULL. SUMTotal skips NULL cells, so
            ' separators add nothing.
            dr("Details") = "------------"
            dr("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(dr)
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("SalesTotal") & str
            dr("DebitLocal") = Math.Round(Val(TotalTaxEndPeriod), 2)
            dr("CreditLocal") = Math.Round(Val(TotalTaxEndPeriod2), 2)
            dr("DocNo") = Math.Round(Val(TotalTaxRentyEndPeriod), 2)
            dr("GaneralType") = 0
            Tb.Tables("CashBook").Rows.Add(dr)
            ' ---------------
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = "ــــــــــــــــــــــــــــــــــــــــــــــــــ"
            dr("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(dr)
            'الاقرار الضريبي للمشتريات
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("TaxPurchsesReport") & str
            dr("DebitLocal") = Math.Round(Val(InvoiceTaxBS4) + Val(AmountVoucherPayExp) + Val(AmountVoucherPaySer), 2)
            dr("CreditLocal") = Math.Round(Val(DisPSer), 2)
            dr("DocNo") = Math.Round(Val(InvoiceTaxBSTax4) + Val(AmountVoucherTaxPayExp) + Val(AmountVoucherTaxPaySer) - Val(DisTax), 2)
            ' Only GaneralType 0 triggers colouring in CellFormatting. The values 1, 2 and 4 style
            ' nothing in the grid.
            dr("GaneralType") = 2
            Tb.Tables("CashBook").Rows.Add(dr)
            'مشتريات غير خاضعة
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("NotTaxPurchasReportGalif") & str
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS4), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax4), 2)
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            ' مشتريات مستورده
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("TaxImport") & str
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS5), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax5), 2)
            dr("GaneralType") = 1
            Tb.Tables("CashBook").Rows.Add(dr)
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("NotTaxPurchsesReportZero")
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS6), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax6), 2)
            dr("GaneralType") = 2
            Tb.Tables("CashBook").Rows.Add(dr)
            'مشتريات لا تحمل ضريبة (اعفاء)
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("NotTaxPurchsesReport") & str
            dr("DebitLocal") = Math.Round(Val(InvoiceNotTaxBS21), 2)
            dr("CreditLocal") = 0
            dr("DocNo") = Math.Round(Val(InvoiceNotTaxBSTax21), 2)
            dr("GaneralType") = 2
            Tb.Tables("CashBook").Rows.Add(dr)
            ' ------------
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = "------------"
            dr("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(dr)
            'اجمالي ضريبة المشتريات
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = Clsmain.GetMsg("PurchaseTotal") & str
            dr("DebitLocal") = Math.Round(Val(TotalTaxEndPeriod3), 2)
            dr("CreditLocal") = Math.Round(Val(TotalTaxEndPeriod4), 2)
            dr("DocNo") = Math.Round(Val(TotalTaxEndPeriod32), 2)
            dr("GaneralType") = 0
            Tb.Tables("CashBook").Rows.Add(dr)
            ' = =
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = "============"
            dr("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(dr)
            dr = Tb.Tables("CashBook").NewRow
            ' Any language other than "ar-Sa" gets the English caption.
            If currentLanguage = "ar-Sa" Then
                dr("Details") = "ــــ إجمالي قيمة الضريبة المسـتحقـة للفترة السابقة ــــ"
            Else
                dr("Details") = "ــــ Total Tax Amount Due For The Previous Period ــــ"
            End If

            ' Due-tax rows fill only DocNo and leave the net and discount columns NULL.
            dr("DocNo") = Math.Round(Val(TotalTaxMoveAccBalance), 2)
            dr("GaneralType") = 4
            Tb.Tables("CashBook").Rows.Add(dr)
            ' Once bound, every row added later to this table shows in the grid and raises
            ' RowsAdded, which keeps Sr numbering current.
            DGVINVOICE.DataSource = Tb.Tables("CashBook")
            dr = Tb.Tables("CashBook").NewRow
            If currentLanguage = "ar-Sa" Then
                dr("Details") = "ــــ إجمالي قيمة الضريبة المسـتحقـة للفترة الحـالية ــــ"
            Else
                dr("Details") = "ــــ Total Tax Amount Due For The Current Period ــــ"
            End If

            dr("DocNo") = Math.Round(Val(TotalTaxEndPeriodAdj), 2)
            dr("GaneralType") = 4
            Tb.Tables("CashBook").Rows.Add(dr)
            DGVINVOICE.DataSource = Tb.Tables("CashBook")
            dr = Tb.Tables("CashBook").NewRow
            If currentLanguage = "ar-Sa" Then
                dr("Details") = "ــــ إجمالي قيمة الضريبة التصحيحية للفترة السابقة ــــ"
            Else
                dr("Details") = "ــــ Total Tax Amount Adjustments For The Previous Period ــــ"
            End If

            dr("DocNo") = Math.Round(Val(TotalTaxMoveAccNotBalance), 2)
            dr("GaneralType") = 4
            Tb.Tables("CashBook").Rows.Add(dr)
            DGVINVOICE.DataSource = Tb.Tables("CashBook")
            dr = Tb.Tables("CashBook").NewRow
            dr("Details") = "------------"
            dr("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(dr)
            dr = Tb.Tables("CashBook").NewRow
            If currentLanguage = "ar-Sa" Then
                dr("Details") = "ــــ إجمالي قيمة الضريبة المستحقة ( المتبقية ) ــــ"
            Else
                dr("Details") = "ــــ Total Tax Payable ( Remaining ) ـــــ"
            End If

            ' Typed 0, so the final payable cell turns pink when positive and yellow when
            ' negative.
            dr("DocNo") = Math.Round(Val(SumAdj), 2)
            dr("GaneralType") = 0
            Tb.Tables("CashBook").Rows.Add(dr)
            DGVINVOICE.DataSource = Tb.Tables("CashBook")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Colours the tax cell of total rows by sign and the Details cell by position. Rows Sr 1–7 are
    ''' the sales block, from the header through the sales total. Rows 9–15 are the purchase block,
    ''' from the header through the purchase total. Row 8 and rows 16 onward stay uncoloured. Adding
    ''' or removing a report row shifts these bands.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("GaneralType").Value = 0 Then
                If Val(DGVINVOICE.Rows(e.RowIndex).Cells("DocNo").Value) > 0 Then
                    Me.DGVINVOICE(DGVINVOICE.Columns("DocNo").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.LightPink
                ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("DocNo").Value) < 0 Then
                    Me.DGVINVOICE(DGVINVOICE.Columns("DocNo").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.Yellow
                End If
            End If
            ' These bands follow the fixed row order written by FillGridSearch, not the row
            ' content.
            If DGVINVOICE.Rows(e.RowIndex).Cells("Sr").Value >= 1 And DGVINVOICE.Rows(e.RowIndex).Cells("Sr").Value <= 7 Then
                Me.DGVINVOICE(DGVINVOICE.Columns("Details").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Sr").Value >= 9 And DGVINVOICE.Rows(e.RowIndex).Cells("Sr").Value <= 15 Then
                Me.DGVINVOICE(DGVINVOICE.Columns("Details").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns one aggregate for the current filters. Type chooses the query, Frm is the invoice
    ''' form value, CT chooses the customer-type clause and whether the rate filter applies, and
    ''' TyIt chooses the exemption-reason clause. Each call opens its own connection. If an
    ''' exception occurs, the result is left unset, and callers' Val turns that into 0.
    ''' </summary>
    Public Function SumNet(ByVal Type As String, ByVal Frm As String, ByVal CT As String, ByVal TyIt As String)
        Try
            Dim dtfrm As String = Me.DTFrom.Text
            Dim dtTo As String = Me.DTTo.Text
            Dim StrSearch As String = ""
            Dim StrSearch3 As String = ""
            Dim StrSearch2 As String = ""
            Dim StrSearch33 As String = ""
            Dim Dscn As New SqlConnection
            Dscn.ConnectionString = SqlConstring
            Dim cmdcn As New SqlCommand
            cmdcn.Connection = Dscn
            If Dscn.State = ConnectionState.Closed Then Dscn.Open()
            ' The branch clause goes into every query. For "B" it filters AccountBalance directly,
            ' and for "Ed" it sits inside the MoveGaid subquery.
            StrSearch = StrSearch & " And BranchID in (" & Me.CmbBranch.Text & ")"
            ' "0" means all cost centres. Otherwise the ID list returned by LoadTreeCostCenter for
            ' the selection is placed in an IN clause. The "B" query does not use this clause.
            If Me.CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim ids As String
                Dim StrSearch30 As String
                ids = Clsmain.LoadTreeCostCenter(Me.CmbCostCenter.SelectedValue, "")
                StrSearch30 = " And CostCenterID  in (" & ids & ") "
                StrSearch2 += StrSearch30
            End If
            ' "0S" and "0P" both use PCType = 0 OR PrCuID = 0, and "1S" and "1P" use PCType = 1.
            ' The S/P letter only matters for which codes also get the rate filter.
            If CT = "0S" Or CT = "00S" Then
                StrSearch += " and (PCType=0 OR PrCuID=0)"
                If TyIt = "IDNo" Then
                    StrSearch33 += " and TaxExempReasonID in (13,14)"
                ElseIf TyIt = "NIDNo" Then
                    StrSearch33 += " and TaxExempReasonID not in (13,14)"
                End If
            ElseIf CT = "1S" Then
                StrSearch += " and PCType=1"
            ElseIf CT = "0P" Then
                StrSearch += " and (PCType=0 OR PrCuID=0)"
            ElseIf CT = "1P" Then
                StrSearch += " and PCType=1"
            ElseIf CT = "00P" Then
                ' "00P" deliberately adds nothing. All voucher queries are called with it.
                StrSearch = StrSearch
            End If
            ' Rate filter for invoice-line queries. It is appended after the subquery's closing
            ' parenthesis, so it filters individual lines by TaxPerItem rather than whole
            ' invoices. "00S", "00P" and "1S" never get it.
            If CT = "0S" Or CT = "000" Or CT = "0P" Or CT = "1P" Or CT = "" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And TaxPerItem=@TaxPer"
            End If
            ' Inner query: invoice codes whose header matches year, form value, dates, branch,
            ' cost centre and customer type. Outer query: sums lines per invoice, rounds each
            ' invoice to two places, then sums those. For example, two invoices of 10.004 give
            ' 10.00 + 10.00 = 20.00, not 20.01.
            If Type = "NT" Then
                'بيع بضائع خاضعة للضريبة
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(NetDetails-TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails  Where TaxCode = 'S' And InvoiceCode In " &
                          "(Select InvoiceCode  From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & ")" & StrSearch3 & " " &
                          "Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "TT" Then
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails  Where TaxCode = 'S' And InvoiceCode In " &
                          "(Select InvoiceCode  From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & ")" & StrSearch3 & " " &
                          "Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "NT0" Then
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(NetDetails-TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails  Where TaxCode = 'Z' And InvoiceCode In " &
                          "(Select InvoiceCode  From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & StrSearch33 & ")" & StrSearch3 & " " &
                          "Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "TT0" Then
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails  Where TaxCode = 'Z' And InvoiceCode In " &
                          "(Select InvoiceCode  From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & StrSearch33 & ")" & StrSearch3 & " " &
                          "Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "NW" Then
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(NetDetails-TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails Where TaxCode In ('E','O') And InvoiceCode In " &
                          "(Select InvoiceCode  From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & ")" & StrSearch3 &
                          " Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "TW" Then
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails Where TaxCode In ('E','O') And InvoiceCode In " &
                          "(Select InvoiceCode  From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & ")" & StrSearch3 &
                          " Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "NE" Then
                ' No TaxCode filter, so all tax codes of the matching invoices are included.
                cmdcn.CommandText = "Select SUM(InvoiceSum) As N FROM (" &
                          "SELECT InvoiceCode, ROUND(SUM(NetDetails-TaxDetails), 2) AS InvoiceSum " &
                          " From AllInvoicesDetails Where InvoiceCode In " &
                          "(Select InvoiceCode From ViewAllInvoice Where FinancialID = " & FinancialID & " And FrmValue = " & Frm &
                          "  And DateGr BETWEEN @DateFrom AND @DateTo" & StrSearch & StrSearch2 & ")" & StrSearch3 &
                          " Group BY InvoiceCode" &
                          ") AS RoundedSums "
            ElseIf Type = "B" Then
                ' Opening balances have no date range. The date parameters added later are simply
                ' not referenced.
                cmdcn.CommandText = "Select sum(StartCredit-StartDebit) as N From AccountBalance where " &
                                    "FinancialID=" & FinancialID & "  and AccID in (" & AccNoTax & ") " & StrSearch
            ElseIf Type = "Ed" Then
                cmdcn.CommandText = "Select Sum(CreditLocal-DebitLocal) as N From MoveGaidDetails where " &
                                    "MovementID in (select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & StrSearch & ")" &
                                    " And DateGr BETWEEN @DateFrom AND @DateTo" &
                                    " and AccID in (" & AccNoTaxAdjest & ") " & StrSearch2
            ElseIf Type = "ExAm" Then
                'قيود ضريبة على المصروفات
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                ' Expense invoices carrying tax, filtered by PerTaxExp when a rate is chosen,
                ' whatever CT is.
                cmdcn.CommandText = "Select Sum(Amount) as N From View_ExpenssInvoice where " &
                                    "FinancialID=" & FinancialID & " and TaxAmountExp>0 and DateGr BETWEEN @DateFrom AND @DateTo " & StrSearch & StrSearch2 & " " & StrSearch3
            ElseIf Type = "ExAmTax" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(TaxAmountExp) as N From View_ExpenssInvoice " &
                                    "where FinancialID=" & FinancialID & " and TaxAmountExp>0 and DateGr BETWEEN @DateFrom AND @DateTo " & StrSearch & StrSearch2 & " " & StrSearch3
            ElseIf Type = "ExVAm" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                ' The voucher queries differ only in FrmValueVoucher and TypeDoc. The values map
                ' to callers as follows: 0 for the purchase-side ExVAm/ExVAmTax, 1 for the
                ' sales-side InVAm/InVAmTax, 2 with TypeDoc 2 for purchase discounts, and 2 with
                ' TypeDoc 1 for sales discounts.
                cmdcn.CommandText = "Select Sum(VoucherAmount-TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher =0  " & StrSearch & StrSearch2 & " " & StrSearch3
            ElseIf Type = "ExVAmTax" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher =0" & StrSearch & StrSearch2 & " " & StrSearch3
            ElseIf Type = "InVAm" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(VoucherAmount-TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher =1 " & StrSearch & StrSearch2 & " " & StrSearch3
            ElseIf Type = "InVAmTax" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher =1" & StrSearch & StrSearch2 & " " & StrSearch3
            ElseIf Type = "DisP" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(VoucherAmount-TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher=2 and TypeDoc=2 " & StrSearch & StrSearch2 & StrSearch3
            ElseIf Type = "DisTaxP" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher=2 and TypeDoc=2 " & StrSearch & StrSearch2 & StrSearch3
            ElseIf Type = "DisC" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(VoucherAmount-TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher=2 and TypeDoc=1 " & StrSearch & StrSearch2 & StrSearch3
            ElseIf Type = "DisTaxC" Then
                If Me.CmbVAT.SelectedIndex <> 0 Then StrSearch3 += " And PerTaxExp=@TaxPer"
                cmdcn.CommandText = "Select Sum(TaxAmountExp) as N From ViewAllVouchers_VouchersDetails " &
                                    "where FinancialID=" & FinancialID & " and DateGr BETWEEN @DateFrom AND @DateTo and TaxAmountExp>0 and FrmValueVoucher=2 and TypeDoc=1 " & StrSearch & StrSearch2 & " " & StrSearch3
            End If
            ' All three parameters are always added, even when a query does not use them. @TaxPer
            ' is Val of the combo text, so "15" becomes 15.
            cmdcn.Parameters.AddWithValue("@DateFrom", dtfrm)
            cmdcn.Parameters.AddWithValue("@DateTo", dtTo)
            cmdcn.Parameters.AddWithValue("@TaxPer", Val(Me.CmbVAT.Text))
            Dim readr As SqlDataReader = cmdcn.ExecuteReader
            ' The aggregate returns one row. A NULL sum, when nothing matches, becomes "" through
            ' ToString and then 0 through Val.
            If readr.Read = True Then
                SumNet = Val(readr("N").ToString)
            End If
            readr.Close()
            cmdcn.Dispose()
            Dscn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Shows the wait form and calls DoEvents so it paints before the synchronous queries block the
    ''' UI thread. It then fills, enables printing, moves to the last row and closes the wait form.
    ''' </summary>
    Public Sub FillDataGrid()
        Dim FrmWait As New Classes.FrmPleaseWait
        FrmWait.Show()
        Application.DoEvents()
        FillGridSearch()
        ' Printing is enabled only after a fill. BTNPRINTED disables it again, so another show is
        ' needed before the next print.
        BtnPrint.Enabled = True
        MoveRow()
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                ' Making the last row current scrolls the grid to the final payable line.
                DGVINVOICE.CurrentCell = DGVINVOICE("Details", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds column G over all grid rows onto the starting value TN, skipping NULL cells, and rounds
    ''' to two places. For example, TN "0" with 10.5, NULL and 4.25 gives 14.75.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(R.Cells(G).Value) Then
            Else
                TN = Val(R.Cells(G).Value) + Val(TN)
            End If
        Next
        SUMTotal = Math.Round(Val(TN), 2)
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 shows the report, F4 prints when the print button is enabled, and Esc closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then FillDataGrid()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Handling the event suppresses the grid's default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillDataGrid()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the Arabic or English report file and header by language, then passes Tb's
    ''' "CashBook" table to the report classes. A language other than the two listed leaves the file
    ''' path empty.
    ''' </summary>
    Function BTNPRINTED()
        Try
            ' Disabled immediately so one fill yields one print request.
            Me.BtnPrint.Enabled = False
            Dim dtfrom As String = Me.DTFrom.Text
            Dim dtTo As String = Me.DTTo.Text
            Dim StrRPT As String = ""
            Dim StrRPTHead As String = ""
            If currentLanguage = "ar-Sa" Then
                StrRPT = System.Windows.Forms.Application.StartupPath & "\TaxBookDay.rpt"
                StrRPTHead = " نموذج إقرار ضريبة القيمة المضافة  من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                StrRPT = System.Windows.Forms.Application.StartupPath & "\TaxBookDayEng.rpt"
                StrRPTHead = " Report Approval Of VAT  From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
            End If
            Dim C As New Reports.ClsReport
            C.SetvaluesForReport("", Tb, StrRPT, "CashBook")
            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue(9, StrRPTHead, "", "", "")
            Frm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The first fill runs before permissions are loaded and applied, so the branch combo is locked
    ''' only after the initial report is built.
    ''' </summary>
    Private Sub FrmReportTaxBook_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        FillDataGrid()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Me.SetThisFormPermissions()
    End Sub

    Private Sub SetThisFormPermissions()
        Dim Permission As New ClsPermissions()
        ' The branch combo stays editable only when the user's permission string grants code 373.
        Me.CmbBranch.Enabled = Permission.HasPermission(PermissionString, 373)
    End Sub
    ''' <summary>
    ''' Releasing Ctrl opens the search form. A returned NOR of "0" means nothing was chosen, and
    ''' the selection is kept.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData()
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    Me.CmbCostCenter.SelectedValue = Frm.NOR
                End If
                Me.CmbCostCenter.Focus()
        End Select

    End Sub
    ''' <summary>
    ''' The cost-centre list depends on CmbBranch.Text, so it is rebuilt whenever focus leaves the
    ''' branch combo.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub
End Class
