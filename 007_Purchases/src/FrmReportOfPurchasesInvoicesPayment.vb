' Builds an on-screen report of invoices from ViewAllInvoice for the current branch and financial
' year, showing for each one the net amount after returns, the amounts settled, the payments and
' the remaining balance. On load it reads the user's permission string, sets filter defaults and
' fills the fund, user and cost-center combos. When the form is first shown, and on BtnShow or F7,
' FillGridSearch turns the filter controls into a WHERE and ORDER BY clause, fills the form-level
' DataSet Tb, then appends a separator row and a totals row. The grid's RowsAdded handler numbers
' rows until it reaches the separator. Printing hands the same Tb to the report classes, and
' double-clicking a real invoice row opens that invoice in a new form under the same MDI parent.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmReportOfPurchasesInvoicesPayment
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Holds the search results; it is shared by FillGridSearch, ADDLine, ADDTotal and BTNPRINTED.
    ''' FillComboBoxes declares its own local Tb, so loading the combos never touches this one.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmReportOfPurchasesInvoicesPayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PermissionString must be loaded before FillComboBoxes runs, because FillComboBoxes
        ' checks permission 134 against it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbStatus.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        CmbTypeBalance.SelectedIndex = 0
        ' Index 2 makes the default sort the numeric InvoiceID order in FillGridSearch.
        DUOrder.SelectedIndex = 2
        CmbTypeBalance.SelectedIndex = 0
        FillComboBoxes()
    End Sub
    Private Sub CmbUserName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmsr As New FrmSearchData
                frmsr.Frm = "24"
                frmsr.ShowDialog()
                ' A result of "0" from the search dialog leaves the current selection unchanged.
                If frmsr.NOR = "0" Then Exit Sub Else CmbUserName.SelectedValue = frmsr.NOR
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frmserch As New FrmSearchData
                Frmserch.Frm = "1"
                Frmserch.ShowDialog()
                If Frmserch.NOR = "0" Then Exit Sub
                CmbCostCenter.SelectedValue = Frmserch.NOR
        End Select
        ' Focus comes back to the combo whichever key was released.
        CmbCostCenter.Focus()
    End Sub
    Sub FillComboBoxes()
        Dim strsql As String
        Dim Tb As New DataSet
        'FUND
        strsql = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(Me.CmbFund, Tb, strsql, "1")
        ' Zero is the value FillGridSearch treats as "no fund filter"; the user and cost-center
        ' combos follow the same rule.
        Me.CmbFund.SelectedValue = 0
        'User
        strsql = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(Me.CmbUserName, Tb, strsql, "1")
        Me.CmbUserName.SelectedValue = 0
        ' Without permission 134 the user combo is locked to the logged-in user, so the report
        ' only shows that user's invoices.
        If Not ClsPer.HasPermission(PermissionString, 134) Then 'userall
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = UserLoginID

        End If
        'Cost Center
        strsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(Me.CmbCostCenter, Tb, strsql, "1")
        Me.CmbCostCenter.SelectedValue = 0
        ' When a cost center is bound to the point of sale, the combo is fixed to it and cannot be
        ' changed.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Shows a wait form, builds the query, fills Tb, adds the separator and totals rows, then
    ''' selects the last row. Any exception is swallowed, so on failure the grid keeps whatever Tb
    ''' last held.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmPL As New FrmPleaseWait
        FrmPL.Show()
        Application.DoEvents()
        Try
            Dim strwhr As String = ""
            Dim AmontPayment As String, Amounttotal As String, Amountreturninvoice As String, Amountreturninvoicepaytype0 As String
            ' Both numbers give a range, and only a From number gives an exact match. A To number
            ' on its own adds no filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                strwhr &= " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                strwhr &= " And InvoiceID  = CAST(@FromNo AS int)"
            End If
            ' "/  /" is the text of an empty masked date box. The range runs from 00:00 on the
            ' first day to 23:59 on the last, compared as date-plus-time text.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                strwhr += " And DateGr +' '+ TimeIN   BETWEEN @FromDate + ' 00:00' AND @ToDate + ' 23:59'"
            End If
            strwhr &= "  And FrmValue=12"
            If TxtProviderName.Text.Trim = "" Then

            Else
                ' No wildcards are added to the parameter, so LIKE matches the whole name unless
                ' the user types % or _ themselves.
                strwhr &= "  And (PCName like @ProviderName OR PCNameEng like @ProviderName)"

            End If
            If Me.CmbFund.SelectedValue = 0 Then
            Else
                strwhr &= "  And CashierID =" & CmbFund.SelectedValue & ""
            End If
            If Me.CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostcntersName As String
                ' Filters on the chosen cost center together with the IDs LoadTreeCostCenter
                ' returns for it, joined into an IN list.
                CostcntersName = " And CostCenterID  in (" & Clsmain.LoadTreeCostCenter(Me.CmbCostCenter.SelectedValue, "") & ") "
                strwhr &= CostcntersName
            End If
            If Me.CmbUserName.SelectedValue = 0 Then
            Else
                strwhr &= "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            ' These four correlated subqueries are reused in both the SELECT list and the balance
            ' filter. Each one returns 0 through isnull when no rows match on invoice, branch and
            ' financial year.
            AmontPayment = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID And ViewAllVouchers_VouchersDetails.TypeDoc=2),0)"
            Amounttotal = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=0 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID),0)"
            ' Sums only the returns with PayType 0, which the next fragment includes along with
            ' all other returns.
            Amountreturninvoicepaytype0 = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=13 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID and AllInvoices.PayType =0),0)"
            Amountreturninvoice = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=13 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID),0)"

            ' Index 0 applies no pay-type filter.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                strwhr &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                strwhr &= "  And PayType=1"
            End If
            If CmbStatus.SelectedIndex = 0 Then
            ElseIf CmbStatus.SelectedIndex = 1 Then
                strwhr &= "  And BookMark='True'"
            ElseIf CmbStatus.SelectedIndex = 2 Then
                strwhr &= "  And BookMark='False'"
            End If
            ' Balance = (NetInv − all returns) − (NetInv if PayType 0 else 0, + Amounttotal −
            ' PayType-0 returns) − payments, rounded to 2 places. Example: a credit invoice of
            ' 1000 with returns 200, Amounttotal 300 and payments 100 gives 800 − 300 − 100 = 400,
            ' which matches index 1 (>0). A PayType 0 invoice of 500 with nothing else gives 0
            ' (index 2).
            If CmbTypeBalance.SelectedIndex = 1 Then
                strwhr &= " and Round(((NetInv-" & Amountreturninvoice & ")-(Case when PayType =0 then isnull(NetInv,0) else 0 end + " & Amounttotal & "-" & Amountreturninvoicepaytype0 & ")-(" & AmontPayment & ")),2)>0"
            ElseIf CmbTypeBalance.SelectedIndex = 2 Then
                strwhr &= " and Round(((NetInv-" & Amountreturninvoice & ")-(Case when PayType =0 then isnull(NetInv,0) else 0 end + " & Amounttotal & "-" & Amountreturninvoicepaytype0 & ")-(" & AmontPayment & ")),2)=0"
            ElseIf CmbTypeBalance.SelectedIndex = 3 Then
                strwhr &= " and Round(((NetInv-" & Amountreturninvoice & ")-(Case when PayType =0 then isnull(NetInv,0) else 0 end + " & Amounttotal & "-" & Amountreturninvoicepaytype0 & ")-(" & AmontPayment & ")),2)<0"
            ElseIf CmbTypeBalance.SelectedIndex = 4 Then
                strwhr &= " and Round(((NetInv-" & Amountreturninvoice & ")-(Case when PayType =0 then isnull(NetInv,0) else 0 end + " & Amounttotal & "-" & Amountreturninvoicepaytype0 & ")-(" & AmontPayment & ")),2)<>0"
            End If
            ' ORDER BY is appended last because strwhr is concatenated after the WHERE conditions,
            ' so every filter must be added above this point. For index 1, a language other than
            ' the two listed adds no ordering.
            If DUOrder.SelectedIndex = 0 Then
                strwhr &= " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    strwhr &= " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    strwhr &= " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                strwhr &= " Order By Cast(InvoiceID as int)  "
            ElseIf DUOrder.SelectedIndex = 3 Then
                strwhr &= " Order By DateGr"
            End If

            Dim PCll As String = ""
            If currentLanguage = "ar-Sa" Then
                PCll = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                PCll = "PCNameEng"
            End If
            ' The DiscountInv column is the same balance expression used by the CmbTypeBalance
            ' filter, and the Type text comes from the Cash or Credit messages.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID," & PCll & " as PCName,DateGr, Case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type,PayType,(NetInv-" & Amountreturninvoice & ") as NetInv,case when PayType =0 then isnull(NetInv,0) else 0 end + " & Amounttotal & "-" & Amountreturninvoicepaytype0 & " as TotalInv," & AmontPayment & " as PaymentAmount,(NetInv-" & Amountreturninvoice & ")-(Case when PayType =0 then isnull(NetInv,0) else 0 end + " & Amounttotal & "-" & Amountreturninvoicepaytype0 & ")-(" & AmontPayment & ") as DiscountInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & strwhr & "  ", SqlConstring)
            ' All five parameters are added whether or not the clause refers to them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ProviderName", TxtProviderName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)

            ' Clearing first stops rows from earlier searches, including old separator and totals
            ' rows, from piling up.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' The separator is added before the totals are computed. Its zero amounts don't change
            ' the sums, and the totals row is added only after summing, so it isn't counted in
            ' itself.
            ADDLine()
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        FrmPL.Close()

    End Sub
    ''' <summary>
    ''' Renumbers every row on each addition and stops at the separator, so neither the separator
    ''' nor the totals row gets a serial number. An exception, such as a null PCName, is swallowed
    ''' and simply stops the numbering.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim I As Integer
        Try
            I = 1
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If Not R.IsNewRow Then
                    If R.Cells("PCName").Value.ToString <> "================" Then
                        R.Cells("Sr").Value = I
                        I += 1
                    Else
                        Exit For

                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last row, which after a search is the totals row.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ADDLine()
        Try
            Dim row As DataRow
            row = Tb.Tables("ViewAllInvoice").NewRow()
            ' A null InvoiceID turns into "" through ToString, which makes the double-click
            ' handler ignore this row. The "================" PCName is the marker the RowsAdded
            ' handler looks for.
            row("InvoiceID") = DBNull.Value
            row("DateGr") = "========"
            row("PCName") = "================"
            row("Type") = "======="
            row("DiscountInv") = 0
            row("TotalInv") = 0
            row("NetInv") = 0
            row("PaymentAmount") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(row)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds Val of the named column over every grid row, skipping DBNull cells, and starts from TN.
    ''' Example: cells 10.5 and 20.25 with TN 0 give 30.75.
    ''' </summary>
    Public Function SUMTotal(TN As String, G As String)
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(Row.Cells(G & "").Value) Then
            Else
                TN = Val(Row.Cells(G & "").Value) + Val(TN)
            End If
        Next
        Return (Math.Round(Val(TN), 2))
    End Function
    Private Sub ADDTotal()
        Try
            Dim row As DataRow
            row = Tb.Tables("ViewAllInvoice").NewRow()
            row("PCName") = Clsmain.GetMsg("TotalN")
            ' The totals row also has a null InvoiceID, so double-clicking it opens nothing.
            row("NetInv") = SUMTotal(0, "NetInv")

            row("DiscountInv") = SUMTotal(0, "DiscountInv")
            row("TotalInv") = SUMTotal(0, "TotalInv")
            row("PaymentAmount") = SUMTotal(0, "PaymentAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(row)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 act only while their buttons are enabled, so disabling a button also disables its
    ''' shortcut.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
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
    ''' <summary>
    ''' Looks for an MDI child of this form by case-insensitive name. If it finds one, it shows it,
    ''' brings it to the front and returns True.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each chil As Form In Me.MdiChildren
            If UCase(chil.Name) = UCase(frm) Then
                NOtOpen = True
                chil.Show()
                chil.BringToFront()
                Exit For
            End If
        Next
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then

            Else

                Dim FrmI As New FrmPurchaseInvoices
                ' The stored width is applied only when the setting isn't "0".
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    FrmI.Width = Clsmain.GetSizeWForm("Purch")
                End If
                ' Passes 0 and the reference GetInvoiceRef returns for the displayed invoice
                ' number.
                FrmI.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmI.MdiParent = Me.MdiParent
                FrmI.Show()

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog, for example when "========" lands
    ''' in the DateGr column.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the report file and header by language and passes Tb as it is, so the printout
    ''' includes the separator and totals rows from the last search. With any other language, Repurl
    ''' and Header stay empty.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim str As String = ""
            Dim Repurl As String = ""
            Dim Header As String = ""
            If currentLanguage = "ar-Sa" Then
                Repurl = Application.StartupPath & "\ReportOfPrchasesInvoicePayment.rpt"
                Header = "كشف دفعات فواتير المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Repurl = Application.StartupPath & "\ReportOfPrchasesInvoicePaymentEng.rpt"
                Header = "Report Of Purchases Invoice Payments From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim rp As New ClsReport
            rp.SetvaluesForReport(str, Tb, Repurl, "ViewAllInvoice")
            Dim FrmP As New FrmMainReport
            FrmP.GetValue(2, Header, "", "", "")
            FrmP.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        ' Allows only digits, Enter (13), Backspace (8) and character 0.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Running the search on Shown rather than Load lets the wait form appear over a form that is
    ''' already visible.
    ''' </summary>
    Private Sub FrmReportOfPurchasesInvoicesPayment_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub
End Class
