' Lists purchase or sales invoices that carry recorded expenses and offers them for viewing and
' printing. On load the combos are filled and the document type comes from adjuR; Shown then runs
' FillGridSearch once. FillGridSearch builds a SQL query from the filter controls, fills the
' shared Tb dataset, and appends a separator row and a totals row through ADDTotal and SumTotal.
' The same Tb then feeds the grid, the double-click that opens an invoice, and BTNPRINTED, which
' passes it to the report.
Imports System.Data.SqlClient
Public Class FrmReportOfPurchase_SalesInvoices
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the one "ViewAllInvoice" table shared by the grid, the totals rows and the printed
    ''' report. Each search clears it before refilling.
    ''' </summary>
    Dim Tb As DataSet = New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' A caller sets this before showing the form. "0" selects document type index 0 and "1"
    ''' selects index 1. Any other value leaves the combo as it was set in the designer.
    ''' </summary>
    Public adjuR As String = "0"

    Private Sub FrmReportOfPurchase_SalesInvoices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The date-from box takes the stored "D" setting. DTTo is left as it is.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
        ' Document type is set after FillComboBoxes on purpose. Its SelectedIndexChanged handler
        ' touches CmbNameSalesman, which must already be bound by then.
        DUOrder.SelectedIndex = 0

        If adjuR = "0" Then
            CmbTypeDoc.SelectedIndex = 0
        ElseIf adjuR = "1" Then
            CmbTypeDoc.SelectedIndex = 1
        End If
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        ' Any error in the search dialog is ignored, so the combo simply keeps its value.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                ' A result of "0" from the dialog means nothing was picked, so the current
                ' selection stays.
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub


    ''' <summary>
    ''' All three combos are bound from a single DSCOMBO dataset, each filtered to the current
    ''' BranchID. Selecting 0 after binding starts each combo on "no filter".
    ''' </summary>
    Sub FillComboBoxes()
        Dim Sql As String
        Dim DSCOMBO As New DataSet
        '----CmbFund-------
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, DSCOMBO, Sql, "1")
        CmbFund.SelectedValue = 0
        '--------CmbCostCenter-----------------
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, DSCOMBO, Sql, "1")
        CmbCostCenter.SelectedValue = 0
        ' When the session has a fixed cost center, the combo is locked to it. Every search is
        ' then limited to that cost center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        '--------CmbNameSalesman-----------------
        Sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, DSCOMBO, Sql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' The same locking applies to a fixed salesman.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub


    ''' <summary>
    ''' The WHERE text is assembled in Extt, and the ORDER BY is appended last. Extt1 carries only
    ''' the cost-center clause, because it also has to go inside the expense subqueries. User-typed
    ''' numbers and names are passed as parameters. Errors are swallowed, so the grid just keeps its
    ''' cleared state. The wait form is closed in every case.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        Application.DoEvents()
        Try
            Dim Extt As String = ""
            Dim Extt1 As String = ""
            Dim Extt2 As String = ""
            Dim Extt3 As String = ""
            Dim NameCust As String = ""
            Dim Params As New List(Of SqlParameter)

            If currentLanguage = "ar-Sa" Then
                NameCust = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                NameCust = "PCNameEng"
            End If

            ' A range needs both boxes filled. For example, from 5 to 9 gives BETWEEN 5 AND 9, and
            ' 5 alone gives InvoiceID = 5. A "to" value with no "from" value is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Extt &= "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                Params.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                Extt &= "And InvoiceID  =@FromNo"
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
            End If
            ' "/  /" is the empty date mask, so the date filter applies only when both dates are
            ' filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Extt &= "And DateGr  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If

            ' Index 0 filters FrmValue=12 and any other index filters 9. The same index picks the
            ' invoice form opened on double-click and the report file used for printing.
            If CmbTypeDoc.SelectedIndex = 0 Then
                Extt &= "  And FrmValue=12"
            Else
                Extt &= "  And FrmValue=9"
            End If

            ' A salesman value of 0 means all salesmen.
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                Extt &= "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If

            'name
            If TxtCustProvName.Text.Trim = "" Then
            Else
                Extt &= "  And (PCName like @CustName Or PCNameEng like @CustName)"
                Params.Add(New SqlParameter("@CustName", "%" & TxtCustProvName.Text & "%"))
            End If

            ' Fund and cost center use "0" as the all-values choice.
            If CmbFund.SelectedValue = "0" Then
            Else
                Extt &= "  And CashierID =" & CmbFund.SelectedValue & ""
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim codeT As String = CmbCostCenter.SelectedValue
                Dim Str As String = ""
                Dim Strsum As String = ""
                ' LoadTreeCostCenter returns a list of codes, which is used inside IN (...). The
                ' list can cover child centers of the chosen code.
                Str = Clsmain.LoadTreeCostCenter(codeT, Strsum)
                Strsum = " And CostCenterID  in (" & Str & ") "
                Extt &= Strsum
                Extt1 = Strsum
            End If

            If CmbTypeInvoice.SelectedIndex = 1 Then
                Extt &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Extt &= "  And PayType=1"
            End If

            ' Val turns an empty or non-numeric box into 0, which skips the filter. Any other
            ' value must match Amount exactly.
            If Val(TxtBalanceFrom.Text) <> 0 Then
                Extt &= "  And Amount  = " & Val(TxtBalanceFrom.Text) & ""
            End If

            If DUOrder.SelectedIndex = 0 Then
                Extt &= " ORDER BY TotalInv  DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                Extt &= " Order By TotalInv ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Extt &= " Order By Cast(InvoiceID as int)  "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Extt &= " Order By DateGr"
            End If
            ' The two queries differ only in the expense sum. With tax checked, TotalInv adds
            ' TaxAmountExp to Amount. Invoices whose summed expenses (within the cost-center
            ' filter) are not above 0 are dropped. DiscountInv is actually the sum of
            ' (Quantity+QuantityBouns)*QuantityFull over the invoice lines.
            If ChAddTax.Checked = True Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID," _
                                        & "Case When Customer ='' then " & NameCust & " else " & NameCust & " + ' | ' + Customer End as PCName," _
                                        & " case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'" _
                                        & "else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,NetInv ," _
                                        & "isnull((Select sum((Quantity+QuantityBouns)*QuantityFull) from ViewAllInvoice_InvoiceDetails where ViewAllInvoice_InvoiceDetails.InvoiceCode=ViewAllInvoice.InvoiceCode),0)" _
                                        & " as DiscountInv," _
                                        & "isnull((Select sum(Amount+TaxAmountExp) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode " & Extt1 & "),0)" _
                                        & " as TotalInv,PayType" _
                                        & " from dbo.ViewAllInvoice" _
                                        & " where BranchID =" & BranchID & " And FinancialID= " & FinancialID & "  and isnull((Select sum(Amount+TaxAmountExp) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode  " & Extt1 & "),0)>0 " & Extt & " ", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID," _
                                        & "Case When Customer ='' then " & NameCust & " else " & NameCust & " + ' | ' + Customer End as PCName," _
                                        & " case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'" _
                                        & "else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,NetInv ," _
                                        & "isnull((Select sum((Quantity+QuantityBouns)*QuantityFull) from ViewAllInvoice_InvoiceDetails where ViewAllInvoice_InvoiceDetails.InvoiceCode=ViewAllInvoice.InvoiceCode),0)" _
                                        & " as DiscountInv," _
                                        & "isnull((Select sum(Amount) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode  " & Extt1 & "),0)" _
                                        & " as TotalInv,PayType" _
                                        & " from dbo.ViewAllInvoice" _
                                        & " where BranchID =" & BranchID & " And FinancialID= " & FinancialID & "  and isnull((Select sum(Amount) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode  " & Extt1 & "),0)>0 " & Extt & " ", SqlConstring)
            End If
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())

            ' The command builder is bound to the adapter; the form itself only reads through it.
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first makes a repeated search replace the rows instead of adding to them.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' The totals must be added before MoveRow, so that the last row selected is the totals
            ' row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Frm.Close()
    End Sub

    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim k As Integer
            k = 1
            ' Every row is renumbered each time rows are added, so Sr stays 1..n after any refill.
            ' The separator and totals rows get numbers too.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow Then Continue For
                row.Cells("Sr").Value = k
                k = k + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums a column of the filled table and rounds to 2 places. For example, 100.5 and 49.25 give
    ''' 149.75. Any failure, such as a missing column, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    Private Sub ADDTotal()
        Try
            Dim RowTotals As DataRow
            ' The separator row sets its numeric columns to 0, so the sums taken next are not
            ' changed by it.
            RowTotals = Tb.Tables("ViewAllInvoice").NewRow
            RowTotals("PCName") = "======================="
            RowTotals("DateGr") = "========"
            RowTotals("Type") = "======="
            RowTotals("DiscountInv") = 0
            RowTotals("TotalInv") = 0
            RowTotals("NetInv") = 0
            RowTotals("InvoiceID") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(RowTotals)

            RowTotals = Tb.Tables("ViewAllInvoice").NewRow
            ' InvoiceID is left null on this row, which keeps double-click from opening anything
            ' for it.
            RowTotals("PCName") = Clsmain.GetMsg("TotalN")
            RowTotals("TotalInv") = SumTotal("TotalInv")
            RowTotals("DiscountInv") = SumTotal("DiscountInv")
            RowTotals("NetInv") = SumTotal("NetInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(RowTotals)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F4 only run when their buttons are enabled. The function returns no value, so it
    ''' yields False and the key is still passed on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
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


    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' A null InvoiceID converts to an empty string, so the totals row is skipped.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    Dim PurchaseInvoices As New FrmPurchaseInvoices
                    ' A stored width of "0" means the invoice form keeps its designed width.
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then PurchaseInvoices.Width = Clsmain.GetSizeWForm("Purch")
                    ' The displayed number is InvNo, so GetInvoiceRef maps it to the reference
                    ' that GetTypeAddj expects. The form opens in the same MDI parent.
                    PurchaseInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    PurchaseInvoices.MdiParent = Me.MdiParent
                    PurchaseInvoices.Show()
                Else
                    Dim SalesInvoices As New PointOfSales.FrmSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then SalesInvoices.Width = Clsmain.GetSizeWForm("Sales")
                    SalesInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    SalesInvoices.MdiParent = Me.MdiParent
                    SalesInvoices.Show()
                End If

            End If

        Catch ex As Exception
        End Try
    End Sub


    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub


    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub


    Function BTNPRINTED()
        Try
            Dim WhereRep As String = ""
            Dim pathnamerpt As String = ""
            Dim HeadAccount As String = ""

            ' The report file and its header follow both the language and the document type. For a
            ' language other than these two, the path stays empty.
            If currentLanguage = "ar-Sa" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    pathnamerpt = Application.StartupPath & "\ReportOfPurchasesExpree.rpt"
                    HeadAccount = " كشف مصروفات المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                Else
                    pathnamerpt = Application.StartupPath & "\ReportOfSalesExpree.rpt"
                    HeadAccount = " كشف مصروفات المبيعات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                End If
            ElseIf currentLanguage = "en-Us" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    pathnamerpt = Application.StartupPath & "\ReportOfPurchasesExpreeEng.rpt"
                    HeadAccount = " Report Of Purchases Expenses From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                Else
                    pathnamerpt = Application.StartupPath & "\ReportOfSalesExpreeEng.rpt"
                    HeadAccount = " Report Of Sales Expenses From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
            End If
            Dim SetRep As New Reports.ClsReport
            ' The dataset passed here already holds the separator and totals rows, so the report
            ' prints them too. The WHERE text is empty.
            SetRep.SetvaluesForReport(WhereRep, Tb, pathnamerpt, "ViewAllInvoice")
            Dim ShwRep As New Reports.FrmMainReport
            ShwRep.GetValue(2, HeadAccount, "", "", "")
            ShwRep.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Enter (13), NUL (0) and Backspace (8) are let through. Any other key that is not a digit
        ' is blocked.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
        ' Focus is returned to the combo after the dialog, even when the dialog call fails.
        CmbCostCenter.Focus()
    End Sub

    Private Sub FrmReportOfPurchase_SalesInvoices_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub TxtBalanceTo_KeyPress(sender As Object, e As KeyPressEventArgs)
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then 'if the character is numeric
        Else
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then 'if the character is FULL STOP Or BACKSPACE 
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtBalanceTo_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Allows digits 48–57, "." (46) and Backspace (8). This still lets more than one "." through,
    ''' and Val then reads only up to the second one.
    ''' </summary>
    Private Sub TxtBalanceFrom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalanceFrom.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then 'if the character is numeric
        Else
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then 'if the character is FULL STOP Or BACKSPACE 
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtBalanceFrom_TextChanged(sender As Object, e As EventArgs) Handles TxtBalanceFrom.TextChanged

    End Sub

    Private Sub CmbTypeDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeDoc.SelectedIndexChanged
        ' The salesman filter is shown only for non-zero types. Switching to one of them resets
        ' the salesman to 0, meaning all.
        If CmbTypeDoc.SelectedIndex = 0 Then
            Label12.Visible = False
            CmbNameSalesman.Visible = False
        Else
            Label12.Visible = True
            CmbNameSalesman.Visible = True
            CmbNameSalesman.SelectedValue = 0
        End If

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub
End Class
