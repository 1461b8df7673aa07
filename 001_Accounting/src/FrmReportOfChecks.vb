' Lists check payments from two database views, voucher lines and invoices, in one grid, with a
' separator row and a total row at the end; it can print the list or open the source document.
' Load fills the filter combos and Shown runs the first search. FillGridSearch1 builds two WHERE
' suffixes from the same controls and fills Tb from vouchers and Tb1 from invoices, both through
' AddSearchParameters. It merges Tb into Tb1, sorts the result into TbN, binds TbN and appends the
' summary rows. Printing sends TbN through Tb1, and double-click reads FrmValueVoucher and CNO
' from the current row to choose a form.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports

Public Class FrmReportOfChecks
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' The sorted search result that the grid is bound to, plus the separator and total rows that
    ''' ADDTotal appends; each search replaces it.
    ''' </summary>
    Dim TbN As New DataTable
    ''' <summary>
    ''' Holds the voucher-view rows from the first query; they are merged into Tb1 after each
    ''' search.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Holds the invoice-view rows, then the merged result before sorting; printing also reuses it
    ''' as the report's data set.
    ''' </summary>
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Private Sub FrmReportOfChecks_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Fills the From date from the stored setting "D"; the To date keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 0 filters payment vouchers together with purchase invoices (FrmValue 12); index 1
        ' filters receipt vouchers with sales invoices (FrmValue 9), matching the forms opened on
        ' double-click.
        CmbType.SelectedIndex = 0
        ' Index 4 sorts by DateGr ascending in FillGridSearch1.
        DUOrder.SelectedIndex = 4
    End Sub
    Public Sub FillComboBoxes()
        Dim Tbl As New DataSet

        Dim StrSql As String
        ' Fund list keyed by MAccID. The selected value is compared with FromAccID in vouchers and
        ' MAccID in invoices, and 0 means no fund filter.
        StrSql = "SELECT MAccID,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Tbl, StrSql, 1)
        CmbFund.SelectedValue = 0

        StrSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tbl, StrSql, 1)

        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost center is set, the combo is locked to it, so every search stays within
        ' that center's list.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID

        End If


    End Sub
    Dim adjuR As String = ""
    Public Function GetTypeAddjR(ByVal Addj As String)

        adjuR = Addj
    End Function

    ''' <summary>
    ''' Both adapters share these parameter names, so one helper serves both queries whatever
    ''' filters are active. Values are passed as raw text, and SQL Server converts them where they
    ''' are compared.
    ''' </summary>
    Private Sub AddSearchParameters(ByVal Command As SqlCommand)
        Command.Parameters.AddWithValue("@AmountFrom", TxtAmountFrom.Text)
        Command.Parameters.AddWithValue("@AmountTo", TxtAmountTo.Text)
        Command.Parameters.AddWithValue("@DateFrom", DTFrom.Text & "")
        Command.Parameters.AddWithValue("@DateTo", DTTo.Text & "")
        Command.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
        Command.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
        Command.Parameters.AddWithValue("@CheckNo", TxtChekNo.Text)
        Command.Parameters.AddWithValue("@CustName", CmbNameCustomers.Text & "")
    End Sub

    Private Sub FillGridSearch1()
        ' DoEvents lets the wait form paint before the blocking queries run; it is closed after
        ' the Try block, so it also closes when a query fails.
        Dim frm As New FrmPleaseWait
        frm.Show()
        Application.DoEvents()

        Try
            Dim StrSql1 As String = ""
            Dim StrSql2 As String = ""
            Dim ExpENg As String = ""
            Dim AccNameEng As String = ""
            ' The voucher view has separate Arabic and English account columns; the UI language
            ' picks which pair is aliased to FromAccount and AccName.
            If currentLanguage = "ar-Sa" Then
                ExpENg = " ToAccount"
                AccNameEng = " FromAccount"
            ElseIf currentLanguage = "en-Us" Then
                ExpENg = " ToAccountEng"
                AccNameEng = " FromAccountEng"

            End If

            '-----------------------------------------------------------------------------------

            If TxtAmountFrom.Text <> Nothing And TxtAmountTo.Text <> Nothing Then
                ' The amount range applies only when both bounds are filled; a single bound is
                ' ignored.
                StrSql1 += " And VoucherAmount  BETWEEN @AmountFrom AND @AmountTo"
            End If

            ' "/  /" is the text of an empty masked date box, so the date range applies only when
            ' both dates are entered.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrSql1 += "And DateGr  BETWEEN @DateFrom AND @DateTo"
            Else

            End If

            ' With only From filled, the filter is an exact match: From 15 with To blank gives
            ' VoucherCode = 15. With only To filled, no number filter is added.
            If TxtFromNo.Text <> Nothing And TxtToNo.Text <> Nothing Then
                StrSql1 += " And VoucherCode  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> Nothing Then
                StrSql1 += " And VoucherCode  =@FromNo"
            End If
            If CmbType.SelectedIndex = 0 Then
                StrSql1 += "  And FrmValueVoucher=0 AND TypeDoc=2"
            Else
                StrSql1 += "  And FrmValueVoucher=1 AND TypeDoc=2"

            End If
            ' The cost center value is passed to LoadTreeCostCenter, and its result is placed
            ' inside IN (...), so it must be a comma-separated ID list.
            If CmbCostCenter.SelectedValue = "0" Then
            Else

                Dim S = CmbCostCenter.SelectedValue

                Dim strsql As String = ""
                Dim Chart_list As String = Clsmain.LoadTreeCostCenter(S, strsql)
                strsql = " And CostCenterID  in (" & Chart_list & ") "
                StrSql1 += strsql

            End If


            'Checks
            If TxtChekNo.Text.Trim = "" Then
            Else
                StrSql1 += " And CheckNo  =@CheckNo"
            End If
            If CmbNameCustomers.Text = "" Then
            Else
                ' Substring match on either language's account name; the wildcards are added in
                ' SQL, so the user text stays a parameter.
                StrSql1 += "  And (ToAccount like N'%' + @CustName + N'%' OR ToAccountEng like N'%' + @CustName + N'%')"

            End If
            If CmbFund.SelectedValue = 0 Then
            Else
                StrSql1 += "  And FromAccID = " & CmbFund.SelectedValue & ""
            End If


            ' CheckNo is cast to int so sorting by CheckNo is numeric. CNO counts each voucher's
            ' detail lines, and double-click uses it to choose between the single and composite
            ' voucher forms.
            Ad = New SqlDataAdapter("Select VoucherCode,VoucherID,CAST(CheckNo AS Int) as CheckNo,DateGr ," & AccNameEng & " as FromAccount," & ExpENg & " as AccName,VoucherDetails,VoucherAmount as VoucherTotal,FrmValueVoucher,(Select Count(*) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers_VouchersDetails.VoucherID) as CNO from dbo.ViewAllVouchers_VouchersDetails where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & StrSql1 & " ", SqlConstring)
            AddSearchParameters(Ad.SelectCommand)
            cmd = New SqlCommandBuilder(Ad)

            ' Clearing before Fill stops rows from the previous search from piling up.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")



            If TxtAmountFrom.Text <> Nothing And TxtAmountTo.Text <> Nothing Then
                ' Invoices carry the check amount in AmountVBank, so the amount filter targets
                ' that column here.
                StrSql2 += " And AmountVBank  BETWEEN @AmountFrom AND @AmountTo"

            End If

            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrSql2 += " And DateGr  BETWEEN @DateFrom AND @DateTo"
            Else

            End If

            If TxtFromNo.Text <> Nothing And TxtToNo.Text <> Nothing Then
                StrSql2 += " And VoucherCode  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> Nothing Then
                StrSql2 += " And VoucherCode  =@FromNo"
            End If

            'Checks
            If TxtChekNo.Text.Trim = "" Then
            Else
                StrSql2 += " And CheckNo  =@CheckNo"
            End If

            ' Index 0 takes purchase invoices with QutationID=1; index 1 takes sales invoices with
            ' a nonzero bank amount.
            If CmbType.SelectedIndex = 0 Then
                StrSql2 += "  And FrmValue=12 and QutationID=1"
            ElseIf CmbType.SelectedIndex = 1 Then
                StrSql2 += "  And FrmValue=9 and AmountVBank<>0"

            End If
            If CmbNameCustomers.Text = "" Then
            Else
                StrSql2 += "  And (PCName like N'%' + @CustName + N'%' OR PCNameEng like N'%' + @CustName + N'%')"

            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim S = CmbCostCenter.SelectedValue

                Dim strsql As String = ""
                Dim Chart_list As String = Clsmain.LoadTreeCostCenter(S, strsql)
                strsql = " And CostCenterID  in (" & Chart_list & ") "
                StrSql2 += strsql

            End If

            If CmbFund.SelectedValue = 0 Then
            Else
                StrSql2 += "  And MAccID = " & CmbFund.SelectedValue & ""
            End If

            ' In the invoice view, MName/MNameEng give the fund account name and PCName/PCNameEng
            ' the party name, chosen by UI language.
            Dim PName As String = ""
            Dim PNameEng As String = ""
            If currentLanguage = "ar-Sa" Then
                PName = " MName"
                PNameEng = " PCName"
            ElseIf currentLanguage = "en-Us" Then
                PName = " MNameEng"
                PNameEng = " PCNameEng"
            End If

            '----------------------------------------------------\\
            Ad1 = New SqlDataAdapter("Select InvoiceCode as VoucherCode,InvoiceID as  VoucherID,CAST(CheckNo AS Int) as CheckNo,DateGr," & PName & " as FromAccount," & PNameEng & " as AccName,Note as VoucherDetails,AmountVBank as VoucherTotal,FrmValue as FrmValueVoucher from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & StrSql2 & "  ", SqlConstring)
            AddSearchParameters(Ad1.SelectCommand)
            cmd1 = New SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1, "ViewAllVouchers")

            ' DataTable.Merge adds columns missing from the target by default, and without primary
            ' keys the voucher rows are appended after the invoice rows.
            Tb1.Tables("ViewAllVouchers").Merge(Tb.Tables("ViewAllVouchers"))

            ' Sorting through the DefaultView and ToTable produces a new table in sorted order, so
            ' the summary rows added later stay at the bottom instead of being re-sorted.
            Dim OrderBY As DataView = Tb1.Tables("ViewAllVouchers").DefaultView
            If DUOrder.SelectedIndex = 0 Then
                OrderBY.Sort = "AccName Asc"
            ElseIf DUOrder.SelectedIndex = 1 Then
                OrderBY.Sort = "VoucherTotal DESC"

            ElseIf DUOrder.SelectedIndex = 2 Then
                OrderBY.Sort = "VoucherTotal Asc"

            ElseIf DUOrder.SelectedIndex = 3 Then
                OrderBY.Sort = "CheckNo Asc"

            ElseIf DUOrder.SelectedIndex = 4 Then
                OrderBY.Sort = "DateGr Asc"

            End If

            TbN = OrderBY.ToTable
            '-----------------------------------------------------------------\\

            DGVINVOICE.DataSource = TbN


            ' Totals are appended after binding; TbN is the DataSource, so the new rows appear in
            ' the grid.
            ADDTotal()
            ' Runs after ADDTotal so the last row, the total, becomes current and the grid scrolls
            ' to the end.
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        frm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Setting CurrentCell on the last row's VoucherCode cell is what brings the grid
                ' to the bottom.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers every row on each addition. Numbering stops at the separator row, so with three
    ''' data rows the Sr values are 1, 2, 3 and the separator and total rows stay blank.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded

        Try
            Dim xx As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    If row.Cells("AccName").Value = ("========") Then
                        Exit For
                    End If
                    row.Cells("Sr").Value = xx
                    xx += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Function SumTotal(ByVal T As String)
        Try
            ' Compute sums the column over every row present, including the separator whose
            ' VoucherTotal is 0. An empty table yields DBNull, which becomes "" and Val gives 0.
            ' Example: 100.456 + 50 gives 150.46 after rounding.
            Return Math.Round(Val(TbN.Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row and a total row; the separator marks where RowsAdded stops
    ''' numbering.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim D As DataRow

            D = TbN.NewRow
            D.Item("AccName") = "========"
            D.Item("DateGr") = "========"
            D.Item("FromAccount") = "========"
            D.Item("VoucherDetails") = "========"
            ' The separator gets 0 so it does not change the sum computed next.
            D.Item("VoucherTotal") = "0"
            TbN.Rows.Add(D)

            D = TbN.NewRow
            D.Item("AccName") = Clsmain.GetMsg("TotalN")
            ' The total is computed after the separator is added, so it covers only the data rows.
            D.Item("VoucherTotal") = SumTotal("VoucherTotal")
            TbN.Rows.Add(D)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch1()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Separator and total rows have an empty FrmValueVoucher, so double-clicking them
            ' opens nothing.
            If DGVINVOICE.CurrentRow.Cells("FrmValueVoucher").Value.ToString <> "" Then

                If DGVINVOICE.CurrentRow.Cells("FrmValueVoucher").Value.ToString = 0 Then

                    ' A voucher with exactly one detail line opens in the simple form; more lines
                    ' open the composite form.
                    If Val(DGVINVOICE.CurrentRow.Cells("CNO").Value.ToString) = 1 Then
                        Dim _Frm As New FrmPaymentVouchers
                        ' Applies a stored form width only when the setting is not "0".
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then _Frm.Width = Clsmain.GetSizeWForm("Vou")
                        ' Voucher forms are loaded by VoucherCode, while the invoice forms below
                        ' get VoucherID, which holds InvoiceID for invoice rows.
                        _Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString)
                        _Frm.MdiParent = Me.MdiParent
                        _Frm.Show()
                    Else
                        Dim _Frm As New FrmPaymentVouchersComposite
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then _Frm.Width = Clsmain.GetSizeWForm("Vou")
                        _Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString)
                        _Frm.MdiParent = Me.MdiParent
                        _Frm.Show()
                    End If

                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValueVoucher").Value.ToString = 1 Then

                    If Val(DGVINVOICE.CurrentRow.Cells("CNO").Value.ToString) = 1 Then
                        Dim _Frm As New FrmReceiptVouchers
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then _Frm.Width = Clsmain.GetSizeWForm("Vou")
                        _Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString)
                        _Frm.MdiParent = Me.MdiParent
                        _Frm.Show()

                    Else
                        Dim _Frm As New FrmReceiptVouchersComposite
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then _Frm.Width = Clsmain.GetSizeWForm("Vou")
                        _Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString)
                        _Frm.MdiParent = Me.MdiParent
                        _Frm.Show()
                    End If
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValueVoucher").Value.ToString = 12 Then

                    ' FrmValue 12 rows come from the purchase-invoice branch of the second query.
                    Dim _Frm As New Purchases.FrmPurchaseInvoices
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then _Frm.Width = Clsmain.GetSizeWForm("Purch")
                    _Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("VoucherID").Value.ToString)
                    _Frm.MdiParent = Me.MdiParent
                    _Frm.Show()

                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValueVoucher").Value.ToString = 9 Then

                    ' FrmValue 9 rows come from the sales-invoice branch.
                    Dim _Frm As New PointOfSales.FrmSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then _Frm.Width = Clsmain.GetSizeWForm("Sales")
                    _Frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("VoucherID").Value.ToString)
                    _Frm.MdiParent = Me.MdiParent
                    _Frm.Show()


                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch1()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim Title As String = ""
            Dim Reportname As String = ""
            Dim Note1 As String = ""

            If currentLanguage = "ar-Sa" Then
                ' The report file and heading are chosen by UI language, and the heading includes
                ' the entered date range.
                Reportname = Application.StartupPath & "\ReportOfCheckVouchers.rpt"
                Note1 = "كشف حركة الشيكات  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""

            ElseIf currentLanguage = "en-Us" Then

                Reportname = Application.StartupPath & "\ReportOfCheckVouchersEng.rpt"
                Note1 = "Report Of Movement Checks From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""


            End If
            Dim r As New ClsReport()
            ' Tb1 is emptied and refilled from TbN, so the report gets the sorted rows with the
            ' separator and total, under the table name passed next.
            Tb1.Clear()
            Tb1.Merge(TbN)
            r.SetvaluesForReport(Title, Tb1, Reportname, "ViewAllVouchers")
            Dim F As New FrmMainReport()

            F.GetValue(2, Note1, "", "", "")
            F.Show()
            Exit Function
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Number boxes accept only digits, plus Enter, backspace and the NUL character.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 8 Then Exit Sub
        If Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmountFrom.KeyPress, TxtAmountTo.KeyPress
        ' Amount boxes accept digits, the period and backspace, and block every other key.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then Exit Sub
            e.Handled = True
        End If
    End Sub

    Private Sub FrmReportOfChecks_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs a search with the default filters as soon as the form is first displayed.
        Call FillGridSearch1()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                ' Pressing Ctrl opens the search dialog in mode "1". A returned NOR of "0" means
                ' nothing was chosen, so the selection is kept.
                Dim frmSearch As FrmSearchData = New FrmSearchData
                frmSearch.Frm = "1"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frmSearch.NOR
                End If
                CmbCostCenter.Focus()
        End Select

    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub CmbFund_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbFund.SelectedIndexChanged

    End Sub

    Private Sub TxtAmountFrom_TextChanged(sender As Object, e As EventArgs) Handles TxtAmountFrom.TextChanged

    End Sub
End Class
