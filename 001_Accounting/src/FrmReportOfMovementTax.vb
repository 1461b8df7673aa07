' Builds a VAT movement report. FillGridSearchInvoice turns the form's filter controls into SQL
' and loads grouped sales and purchase invoices into the shared dataset table "ViewAllInvoice". It
' then calls the journal-entry, expense and voucher loaders, which append their own rows to that
' same table under identical column aliases, each row tagged with a FrmValue code for its source
' kind. ADDTotal then appends a separator row, per-kind subtotal rows and a net VAT row, all
' summed by FrmValue. The grid is bound to that table, numbered by RowsAdded and coloured by
' CellFormatting, and a double click opens the source document form chosen by FrmValue; printing
' hands the same dataset to the report viewer.
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmReportOfMovementTax
    ''' <summary>
    ''' Helper used throughout for settings, localized messages, combo filling, cost-center trees
    ''' and lookup counts.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds a single table, "ViewAllInvoice". Every loader appends to it and ADDTotal adds summary
    ''' rows to it. FillGridSearchInvoice empties it at the start of each run, and BTNPRINTED sends
    ''' the whole dataset, summary rows included, to the report.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Shared by all four loaders; each one assigns a fresh adapter before calling Fill, so only
    ''' the last query's adapter stays here after a run.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Rebuilt for every new adapter. The only adapter calls in this form are Fill calls.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Runs the setup steps in this order. FillCombox must run before CmbTax.SelectedIndex is set,
    ''' because that change raises CmbTax_SelectedIndexChanged, which resets CmbVAT to index 0. The
    ''' report itself is first produced on Shown, not here.
    ''' </summary>
    Private Sub FrmReportOfMovementTax_Load(sender As Object, e As EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillCombox()
        DUOrder.SelectedIndex = 0
        CmbTypeDoc.SelectedIndex = 0
        CmbTax.SelectedIndex = 0
        FillCostCenter()
    End Sub
    ''' <summary>
    ''' Fills the account combo and the VAT-rate combo from the database, each through filldataset
    ''' with a three-column select.
    ''' </summary>
    Sub FillCombox()
        Dim ssql As String = ""
        Dim DS As DataSet = New DataSet
        ssql = "SELECT AccID,AccName,AccNameEng  FROM TreeAccount where MainOrSub=1 "
        Clsmain.filldataset(CmbAccountName, DS, ssql, "1")
        ' A selected value of "0" is the sentinel every loader reads as "no account filter".
        CmbAccountName.SelectedValue = 0
        ' Lists each distinct non-zero rate once. Casting to FLOAT sorts numerically, so 5 comes
        ' before 15 rather than after it as text would. The column is repeated three times to give
        ' the same three-column shape as the account query.
        ssql = "SELECT DISTINCT TaxPerItem,TaxPerItem,TaxPerItem FROM AllInvoicesDetails Where TaxPerItem<>0 ORDER BY CAST(TaxPerItem AS FLOAT)"
        Clsmain.filldataset(CmbVAT, DS, ssql, "1")
        ' The loaders and ADDTotal all treat index 0 as "no rate filter".
        CmbVAT.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Puts the current cell on the InvoiceID cell of the last row, which after ADDTotal is the net
    ''' VAT row, so the grid scrolls to the totals. Any exception from setting CurrentCell is
    ''' swallowed.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "1". A returned NOR other than "0" becomes the
    ''' selected cost center. On Error Resume Next lets a value that isn't in the list pass without
    ''' an error.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
                CmbCostCenter.Focus()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Same pattern as the cost-center combo, but in search mode "2" for accounts, and focus is not
    ''' put back on the combo afterwards.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "2"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbAccountName.SelectedValue = Frm.NOR
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Renumbers the Sr column from 1 every time rows are added, stopping at the first row whose
    ''' DateGr is the "========" separator. For example, three data rows followed by the separator
    ''' get Sr 1, 2, 3, and the separator and every summary row below it stay unnumbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim a As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    If r.Cells("DateGr").Value = "========" Then Exit For
                    r.Cells("Sr").Value = a
                    a += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Main report run. It shows a wait form, builds one WHERE/GROUP/ORDER tail (stWh), picks one
    ''' of several SELECT variants by CmbTax, fills Tb and then chains the other loaders, ADDTotal
    ''' and MoveRow. Any exception skips the remaining steps but still reaches DBOperation and
    ''' closes the wait form.
    ''' </summary>
    Private Sub FillGridSearchInvoice()
        Dim frmrp As New Classes.FrmPleaseWait
        frmrp.Show()
        ' Lets the wait form paint before the blocking queries start.
        Application.DoEvents()
        Try
            Dim PcName As String = ""
            Dim DateFr As String = ""
            Dim DateTo As String = ""
            DateFr = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & "00:00")
            DateTo = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & "23:59")
            ' The name column depends on the UI language. The same name goes into the GROUP BY
            ' below, because it is a non-aggregated select column.
            If currentLanguage = "ar-Sa" Then
                PcName = " PCName"
            ElseIf currentLanguage = "en-Us" Then
                PcName = " PCNameEng"
            End If

            Dim stWh As String = ""
            ' CmbBranch.Text is placed directly inside IN (...), so the combo text must read as
            ' one ID or a comma-separated ID list.
            stWh = " And BranchID in (" & CmbBranch.Text & ")"

            ' If both numbers are given, a parameterized BETWEEN is used. If only From is given,
            ' it is an exact match through Val; for example "120" gives InvoiceID =120. A To
            ' number on its own is ignored.
            If Not TxtFromNo.Text = "" And Not TxtToNo.Text = "" Then
                stWh = stWh & " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf Not TxtFromNo.Text = "" Then
                stWh = stWh & " And InvoiceID  =" & Val(TxtFromNo.Text) & ""
            End If
            ' "/  /" is the text of an empty masked date box; either box being empty drops the
            ' date filter.
            If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                stWh = stWh & " And DateGr +' '+ TimeIN  BETWEEN '" & DateFr & "' AND '" & DateTo & "'"
            End If
            ' Index 0 covers all four invoice kinds (9, 10, 12, 13), and 1–4 pick one each. Higher
            ' indices are document kinds handled by the other loaders, so the invoice query is
            ' pointed at FrmValue 100 instead.
            If CmbTypeDoc.SelectedIndex = 0 Then
                stWh &= "  And FrmValue in (9,10,12,13)"
            ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                stWh &= "  And FrmValue =9"
            ElseIf CmbTypeDoc.SelectedIndex = 2 Then
                stWh &= "  And FrmValue =10"
            ElseIf CmbTypeDoc.SelectedIndex = 3 Then
                stWh &= "  And FrmValue =12"
            ElseIf CmbTypeDoc.SelectedIndex = 4 Then
                stWh &= "  And FrmValue =13"
            Else
                stWh &= "  And FrmValue =100"
            End If

            ' An account filter keeps invoices whose customer or provider is linked to that
            ' account through ProviderCustomers.
            If CmbAccountName.SelectedValue = "0" Then
            Else
                stWh &= "  And PrCuID In (Select ProviderCustomerID from ProviderCustomers where AccID ='" & CmbAccountName.SelectedValue & "')"
            End If

            If Not TxtTaxNo.Text.Trim = "" Then
                stWh &= "  And TaxNo  =@TaxNo"
            End If
            ' LoadTreeCostCenter returns the ID list placed in the IN clause for the chosen
            ' center.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostF As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim strCostF As String = " And CostCenterID  in (" & CostF & ") "
                stWh = stWh & strCostF
            End If
            ' The selected rate text is placed directly into the comparison with TaxPerItem.
            If Not CmbVAT.SelectedIndex = 0 Then
                stWh &= " And TaxPerItem=" & CmbVAT.Text & ""
            End If

            ' Collapses detail lines into one row per invoice, with quantities and amounts summed
            ' in the select. Every non-aggregated select column, including the language-dependent
            ' name column, must be listed here or the query fails.
            stWh = stWh & " Group by InvoiceCode,BranchCode,InvNo,InvoiceID,DateGr,TimeIN,FrmValue,PayType," & PcName & ",TaxNo,ProvInvNo,ReturnInvoiceID,BranchID,RInvNo"

            ' Indices 2 and 3 sort by the aggregate aliases TotalInv and TaxAmount, which SQL
            ' Server allows in ORDER BY.
            If DUOrder.SelectedIndex = 0 Then
                stWh = stWh & " Order By BranchCode,Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 1 Then
                stWh = stWh & " Order By DateGr,TimeIN"
            ElseIf DUOrder.SelectedIndex = 2 Then
                stWh = stWh & " Order By TotalInv"
            ElseIf DUOrder.SelectedIndex = 3 Then
                stWh = stWh & " Order By TaxAmount"
            End If
            ' Every variant has the same column list and differs only in its extra WHERE terms.
            ' Index 0 adds none. Indices 1–5 are sales and sales returns (9, 10) split by PCType,
            ' TaxCode and exemption reason, and 7–11 are purchase-side variants. Indices 6, 12, 13
            ' and 14 restrict the query to FrmValue 100, leaving their rows to the entry, expense
            ' and voucher loaders.
            If CmbTax.SelectedIndex = 0 Then
                ' These aliases (InvoiceCode through BraID) must match the ones the other loaders
                ' use, since all of them fill the same table. ProvInvNo holds ProvInvNo for 9 and
                ' 12 and otherwise RInvNo converted to text, so both CASE branches are strings.
                ' TotalInv is the net minus the tax, rounded to 2 places.
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                       "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                       "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                       "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
                    "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
                    "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 1 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                       "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                       "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                       "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
                   "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
                   "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =0 and  TaxCode ='S' and FrmValue in (9,10) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 2 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                       "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                       "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                       "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
                   "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
                   "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =0 and  TaxCode ='Z' and FrmValue in (9,10) and TaxExempReasonID in (13,14) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 3 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                       "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                       "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                       "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
               "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
               "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =0 and  TaxCode ='Z' and FrmValue in (9,10) and TaxExempReasonID not in (13,14)" & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 4 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                       "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                       "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                       "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
               "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
               "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =1 and  FrmValue in (9,10) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 5 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                   "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                   "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                   "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
                "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
                "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & "               and  TaxCode In ('E','O')  and FrmValue in (9,10) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 6 Or CmbTax.SelectedIndex = 12 Or CmbTax.SelectedIndex = 13 Or CmbTax.SelectedIndex = 14 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                      "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                      "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                      "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
                   "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
                   "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and FrmValue in (100)  " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 7 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                      "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                      "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                      "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
                   "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
                   "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =0 and  TaxCode ='S'   and FrmValue in (12,13) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 8 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
                      "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
                      "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
                      "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
               "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
               "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & "               and  TaxCode ='Z'   and FrmValue in (12,13) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 9 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
            "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
            "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
            "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
        "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
        "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =1 and  TaxCode ='S' and FrmValue in (12,13) " & stWh & " ", SqlConstring)

            ElseIf CmbTax.SelectedIndex = 10 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
             "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
             "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
             "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
         "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
         "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & " and PCType =1 and  TaxCode ='S' and FrmValue in (100) " & stWh & " ", SqlConstring)
            ElseIf CmbTax.SelectedIndex = 11 Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when FrmValue=9  then N'" & Clsmain.GetMsg("SalesInvoice") & "' " & _
             "when FrmValue=10 then N'" & Clsmain.GetMsg("RSalesInvoice") & "' when FrmValue=12 then N'" & Clsmain.GetMsg("PurchaseInvoice") & "' " & _
             "else N'" & Clsmain.GetMsg("RPurchaseInvoice") & "' end as TypeDoc,case when  PayType =0 then N'" & Clsmain.GetMsg("Cash") & "' " & _
             "else N'" & Clsmain.GetMsg("Credit") & "' End Type ," & PcName & " as PCName,TaxNo,Case When FrmValue in (9,12) then  ProvInvNo else CONVERT(nvarchar(50), RInvNo) end As " & _
         "ProvInvNo,Sum(Quantity+QuantityBouns) as Quantity,Round(Sum(NetDetails-TaxDetails),2) as TotalInv,Round(Sum(TaxDetails),2) as TaxAmount,FrmValue,PayType," & _
         "BranchID as BraID from ViewAllInvoice_InvoiceDetails where  FinancialID= " & FinancialID & "               and  TaxCode In ('E','O') and FrmValue in (12,13) " & stWh & " ", SqlConstring)
            End If
            ' The three parameters are always added; when stWh doesn't reference one, it is simply
            ' sent unused.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@TaxNo", TxtTaxNo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Removes the rows of the previous run, totals included, while keeping the table's
            ' columns, so this Fill starts from an empty table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")

            ' The other loaders append their rows after the invoice rows. They must run before
            ' binding and before ADDTotal so the subtotals include their rows. Each block keeps
            ' its own ORDER BY only within that block.
            FillGridSearchGaid()
            FillGridSearchExpenses()
            FillGridSearchVoucher()
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Runs after the grid is bound. The summary rows reach the grid through the binding,
            ' and RowsAdded stops numbering at their separator.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after both success and a swallowed failure.
        Clsmain.DBOperation()
        frmrp.Close()
    End Sub
    ''' <summary>
    ''' Appends journal-entry rows of general type 16, posted to the account read from setting 34 of
    ''' MainAccCompany. Credit entries get FrmValue 1 and debit entries FrmValue 2.
    ''' </summary>
    Private Sub FillGridSearchGaid()
        Try
            Dim stWh As String = ""

            ' Runs only when the document type is "all" (0) or entries (10). Within that, it runs
            ' for tax option 0 (both sides), 6 (credit only) or 12 (debit only); any other tax
            ' option exits without adding rows.
            If CmbTypeDoc.SelectedIndex = 0 Or CmbTypeDoc.SelectedIndex = 10 Then
                If CmbTax.SelectedIndex = 0 Then
                ElseIf CmbTax.SelectedIndex = 6 Then
                    stWh = stWh & " And CreditLocal>0"
                ElseIf CmbTax.SelectedIndex = 12 Then
                    stWh = stWh & " And DebitLocal>0"
                Else
                    Exit Sub
                End If
                If CmbCostCenter.SelectedValue = "0" Then
                Else
                    Dim CostF As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                    Dim strCostF As String = " And CostCenterID  in (" & CostF & ") "
                    stWh = stWh & strCostF
                End If


                ' Order index 2 has no counterpart here, so no ORDER BY is added.
                If DUOrder.SelectedIndex = 0 Then
                    stWh = stWh & " Order By BranchCode,Cast(MoveCode as int)"
                ElseIf DUOrder.SelectedIndex = 1 Then
                    stWh = stWh & " Order By DateGrD,TimeGa"
                ElseIf DUOrder.SelectedIndex = 2 Then
                ElseIf DUOrder.SelectedIndex = 3 Then
                    stWh = stWh & " Order By DebitLocal+CreditLocal"
                End If
                Dim Cust As String = ""
                Dim DateFr As String = ""
                Dim DateTo As String = ""
                DateFr = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & "00:00")
                DateTo = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & "23:59")
                ' The account ID comes back from GetEnter4 and is quoted so it can sit inside IN
                ' (...).
                Cust = "'" & Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 34) & "'"
                ' TaxAmount is abs(CreditLocal-DebitLocal). For example, credit 0 and debit 40
                ' gives FrmValue 2 and TaxAmount 40. TotalInv and Quantity are fixed at 0. This
                ' query always applies the date range and ignores the number, account, tax-number
                ' and rate filters.
                Ad = New SqlDataAdapter("Select  MoveCode as InvoiceCode,EntNo as InvoiceID,DateGrD as DateGr,N'" & Clsmain.GetMsg("VochersGaid") & "' as TypeDoc," & _
            "'-----' as Type ,Details as PCName,'' as TaxNo,DocNo as ProvInvNo,0 as Quantity,0 as TotalInv, abs(CreditLocal-DebitLocal) as TaxAmount," & _
                "Case when  CreditLocal>0 then 1 else 2 end as FrmValue,2 as PayType,BranchID as BraID  From ViewMovementsEntry where FinancialID=" & FinancialID & " And  " & _
            "DateGr +' '+ TimeGa BETWEEN '" & DateFr & "' AND '" & DateTo & "' and Done='True' and " & _
            "BranchID in (" & CmbBranch.Text & ") and AccID in (" & Cust & ") and GaneralType in (16) " & stWh & "", SqlConstring)
                cmd = New SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "ViewAllInvoice")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends taxed expense lines from View_ExpenssInvoice. Lines of sales-type expenses get
    ''' FrmValue 19 and all others 20.
    ''' </summary>
    Private Sub FillGridSearchExpenses()
        Try
            Dim stWh As String = ""
            ' Runs only for tax option 0 (all) or 13.
            If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 13 Then
                Dim PcName As String = ""
                If currentLanguage = "ar-Sa" Then
                    PcName = " AccExpName"
                ElseIf currentLanguage = "en-Us" Then
                    PcName = " AccExpNameEng"
                End If
                ' Type 0 takes both expense kinds, 5 sales-side only and 6 purchase-side only. Any
                ' other type forces TypeFrm 100.
                If CmbTypeDoc.SelectedIndex = 0 Then
                    stWh &= " And TypeFrm in (9,12)"
                ElseIf CmbTypeDoc.SelectedIndex = 5 Then
                    stWh &= " And TypeFrm in (9) "
                ElseIf CmbTypeDoc.SelectedIndex = 6 Then
                    stWh &= " And TypeFrm in (12) "
                Else
                    stWh &= " And TypeFrm in (100) "
                End If

                If Not TxtFromNo.Text = "" And Not TxtToNo.Text = "" Then
                    stWh &= " And InvoiceID  BETWEEN @FromNo AND @ToNo"
                ElseIf Not TxtFromNo.Text = "" Then
                    stWh &= " And InvoiceID  =" & Val(TxtFromNo.Text) & ""
                End If

                ' This filter compares DateGr alone against the raw box texts, with no time part,
                ' unlike the invoice and voucher loaders.
                If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                    stWh &= " And DateGr  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
                End If
                If CmbAccountName.SelectedValue = "0" Then
                Else
                    stWh &= "  And AccIDExp ='" & CmbAccountName.SelectedValue & "'"
                End If
                If CmbCostCenter.SelectedValue = "0" Then
                Else
                    Dim CostF As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                    Dim strCostF As String = " And CostCenterID  in (" & CostF & ") "
                    stWh = stWh & strCostF
                End If
                If Not CmbVAT.SelectedIndex = 0 Then
                    stWh &= " And PerTaxExp=" & CmbVAT.Text & ""
                End If

                If DUOrder.SelectedIndex = 0 Then
                    stWh = stWh & " Order By BranchCode,Cast(InvoiceID as int)"
                ElseIf DUOrder.SelectedIndex = 1 Then
                    stWh = stWh & " Order By DateGr"
                ElseIf DUOrder.SelectedIndex = 2 Then
                    stWh = stWh & " Order By Amount"
                ElseIf DUOrder.SelectedIndex = 3 Then
                    stWh = stWh & " Order By TaxAmountExp"
                End If
                ' TaxAmountExp>0 keeps only lines that carry tax. TotalInv is the expense amount
                ' and TaxNo comes from the view.
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID,DateGr,Case when TypeFrm=9  then N'" & Clsmain.GetMsg("ExpSalesInvoice") & "' When TypeFrm=12 then " & _
                  "N'" & Clsmain.GetMsg("ExpPurchaseInvoice") & "' end as TypeDoc,'-----' as Type ," & PcName & " as PCName,TaxNo,'' as ProvInvNo,0 as Quantity," & _
                  "Amount as TotalInv,TaxAmountExp as TaxAmount,case When TypeFrm=9 then 19 else 20 end as FrmValue ,PayType,BranchID as BraID from View_ExpenssInvoice " & _
                  "where  FinancialID= " & FinancialID & " and TaxAmountExp>0 and BranchID in (" & CmbBranch.Text & ") " & stWh & " ", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
                Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
                cmd = New SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "ViewAllInvoice")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends voucher lines that carry tax. Payment vouchers get FrmValue 14, receipts 15, and
    ''' discount vouchers 17 when their TypeDoc is 1 or 18 otherwise.
    ''' </summary>
    Private Sub FillGridSearchVoucher()
        Try
            ' Runs only for tax options 0, 1, 7, 13 and 14. These are the options whose voucher
            ' filter is set below.
            If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 1 Or CmbTax.SelectedIndex = 7 Or CmbTax.SelectedIndex = 13 Or CmbTax.SelectedIndex = 14 Then
                Dim stWh As String = ""
                Dim Cust As String = ""
                Dim TxtType As String = ""
                Dim DateFr As String = ""
                Dim DateTo As String = ""
                If currentLanguage = "ar-Sa" Then
                    Cust = " ToAccount"
                    TxtType = " MDDName"
                ElseIf currentLanguage = "en-Us" Then
                    Cust = " ToAccountEng"
                    TxtType = " MDDNameEng"
                End If
                DateFr = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & "00:00")
                DateTo = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & "23:59")

                If Not TxtFromNo.Text = "" And Not TxtToNo.Text = "" Then
                    stWh = stWh & " And VoucherCode  BETWEEN @FromNo AND @ToNo"
                ElseIf Not TxtFromNo.Text = "" Then
                    stWh = stWh & " And VoucherCode  =" & Val(TxtFromNo.Text) & ""
                End If

                If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                    stWh = stWh & " And DateGr +' '+ DateVoucher  BETWEEN '" & DateFr & "' AND '" & DateTo & "'"
                End If
                If Not CmbVAT.SelectedIndex = 0 Then
                    stWh &= " And PerTaxExp=" & CmbVAT.Text & ""
                End If
                ' The document-type filter and the tax-option filter are ANDed. Conflicting
                ' choices therefore return no vouchers; for example, type 7 (FrmValueVoucher=0)
                ' with tax option 14 (=1) yields nothing.
                If CmbTypeDoc.SelectedIndex = 0 Then
                    stWh &= "  And FrmValueVoucher in (0,1,2)"
                ElseIf CmbTypeDoc.SelectedIndex = 7 Then
                    stWh &= "  And FrmValueVoucher=0"
                ElseIf CmbTypeDoc.SelectedIndex = 8 Then
                    stWh &= "  And FrmValueVoucher=1"
                ElseIf CmbTypeDoc.SelectedIndex = 9 Then
                    stWh &= "  And FrmValueVoucher=2"
                Else
                    stWh &= "  And FrmValueVoucher=100"
                End If
                ' Option 1 takes discount vouchers with TypeDoc 1, option 7 those with TypeDoc 2,
                ' option 13 payments and option 14 receipts.
                If CmbTax.SelectedIndex = 0 Then
                    stWh &= "  And FrmValueVoucher in (0,1,2)"

                ElseIf CmbTax.SelectedIndex = 1 Then
                    stWh &= "  And FrmValueVoucher=2 and TypeDoc=1"

                ElseIf CmbTax.SelectedIndex = 7 Then
                    stWh &= "  And FrmValueVoucher=2 and TypeDoc=2"

                ElseIf CmbTax.SelectedIndex = 13 Then
                    stWh &= "  And FrmValueVoucher=0"
                ElseIf CmbTax.SelectedIndex = 14 Then
                    stWh &= "  And FrmValueVoucher=1"
                End If

                If CmbAccountName.SelectedValue = "0" Then
                Else
                    stWh &= "  And ToAccID ='" & CmbAccountName.SelectedValue & "'"
                End If
                If Not TxtTaxNo.Text.Trim = "" Then
                    stWh &= "  And TaxNo  =@TaxNo"
                End If
                If CmbCostCenter.SelectedValue = "0" Then
                Else
                    Dim CostF As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                    Dim strCostF As String = " And CostCenterID  in (" & CostF & ") "
                    stWh = stWh & strCostF
                End If
                If Not CmbVAT.SelectedIndex = 0 Then
                    stWh &= " And PerTaxExp=" & CmbVAT.Text & ""
                End If
                If DUOrder.SelectedIndex = 0 Then
                    stWh = stWh & " Order By BranchCode,Cast(VoucherCode as int)"
                ElseIf DUOrder.SelectedIndex = 1 Then
                    stWh = stWh & " Order By DateGr,DateVoucher"
                ElseIf DUOrder.SelectedIndex = 2 Then
                    stWh = stWh & " Order By VoucherAmount"
                ElseIf DUOrder.SelectedIndex = 3 Then
                    stWh = stWh & " Order By TaxAmountExp"
                End If
                ' TotalInv is VoucherAmount-TaxAmountExp; for example, 115 with tax 15 gives 100.
                ' PayType carries TypeDoc, and the Type column shows the localized "Discount" text
                ' for discount vouchers and the language-dependent type name otherwise.
                Ad = New SqlDataAdapter("Select  VoucherID as InvoiceCode,VouNo as InvoiceID,DateGr,Case when FrmValueVoucher=0  then N'" & Clsmain.GetMsg("VochersPayment") & "' " & _
               "when FrmValueVoucher=1 then N'" & Clsmain.GetMsg("VochersRecipet") & "' when FrmValueVoucher=2 then case When TypeDoc=1 then N'" & Clsmain.GetMsg("VochersDiscountCu") & "' " & _
               "else N'" & Clsmain.GetMsg("VochersDiscountPr") & "' End End as TypeDoc,Case When FrmValueVoucher=2 then N'" & Clsmain.GetMsg("Discount") & "' else  " & TxtType & " End as Type ," & Cust & " as PCName," & _
           "TaxNo,CheckNo as ProvInvNo,0 as Quantity,VoucherAmount-TaxAmountExp as TotalInv,TaxAmountExp as TaxAmount,Case When FrmValueVoucher=0 then 14 " & _
       "when FrmValueVoucher=1 then 15 when FrmValueVoucher=2 then case When TypeDoc=1 then 17 else 18 End  End as FrmValue,TypeDoc as PayType,BranchID as BraID from dbo.ViewAllVouchers_VouchersDetails " & _
       "where  FinancialID= " & FinancialID & " and TaxAmountExp>0 and BranchID in (" & CmbBranch.Text & ") " & stWh & " ", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
                Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
                Ad.SelectCommand.Parameters.AddWithValue("@TaxNo", TxtTaxNo.Text)
                cmd = New SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "ViewAllInvoice")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over the rows whose FrmValue is in the comma list FrmV, rounded to 2 places.
    ''' With no matching rows, Compute returns DBNull, whose text Val reads as 0. Any exception,
    ''' such as a missing table, also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String, ByVal FrmV As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", "FrmValue in (" & FrmV & ")").ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Tints only the PCName cell of summary rows: light red for "+++" rows (sales side) and light
    ''' green for "---" rows (purchase and expense side). Other rows keep default colours, and
    ''' errors are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("Type").Value = "+++" Then
                DGVINVOICE(DGVINVOICE.Columns("PCName").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Type").Value = "---" Then
                DGVINVOICE(DGVINVOICE.Columns("PCName").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends the totals block. It adds a "========" separator row, one subtotal row per document
    ''' kind allowed by the current type and tax options, a second separator, and a net VAT row
    ''' marked "===".
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim VatS As String = ""
            ' When a rate is chosen, its text is appended to each subtotal label; for example "15"
            ' becomes " 15%".
            If Not CmbVAT.SelectedIndex = 0 Then
                VatS = " " & CmbVAT.Text & "%"
            End If
            Dim dr As DataRow
            ' The DateGr value "========" is what RowsAdded stops numbering at. FrmValue stays
            ' DBNull on this and every summary row, so later SumTotal calls never count summary
            ' rows.
            dr = Tb.Tables("ViewAllInvoice").NewRow
            dr("InvoiceID") = DBNull.Value
            dr("DateGr") = "========"
            dr("PCName") = "====================="
            dr("Type") = "======="
            dr("TaxNo") = "=============="
            dr("TypeDoc") = "==========="
            Tb.Tables("ViewAllInvoice").Rows.Add(dr)
            ' Each subtotal appears only when the document type is "all" (0) or that row's own
            ' kind, and the tax option is one that can return rows of that kind.
            If CmbTypeDoc.SelectedIndex = 1 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 1 Or CmbTax.SelectedIndex = 2 Or CmbTax.SelectedIndex = 3 Or CmbTax.SelectedIndex = 4 Or CmbTax.SelectedIndex = 5 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalSalesVat") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "9")
                    dr("TotalInv") = SumTotal("TotalInv", "9")
                    dr("Type") = "+++"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 2 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 1 Or CmbTax.SelectedIndex = 2 Or CmbTax.SelectedIndex = 3 Or CmbTax.SelectedIndex = 4 Or CmbTax.SelectedIndex = 5 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalReturnSalesVat") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "10")
                    dr("TotalInv") = SumTotal("TotalInv", "10")
                    dr("Type") = "+++"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 9 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 1 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalSalesDiscountVat") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "17")
                    dr("TotalInv") = SumTotal("TotalInv", "17")
                    dr("Type") = "+++"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            ' Journal credit rows carry TotalInv 0 from their query, so only the tax is summed
            ' here.
            If CmbTypeDoc.SelectedIndex = 10 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 6 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalTaxUpdateSales")
                    dr("TaxAmount") = SumTotal("TaxAmount", "1")
                    dr("TotalInv") = 0
                    dr("Type") = "+++"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 8 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 14 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("IncomeTax") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "15")
                    dr("TotalInv") = SumTotal("TotalInv", "15")
                    dr("Type") = "+++"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 3 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 7 Or CmbTax.SelectedIndex = 8 Or CmbTax.SelectedIndex = 9 Or CmbTax.SelectedIndex = 10 Or CmbTax.SelectedIndex = 11 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalPurchaseVat") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "12")
                    dr("TotalInv") = SumTotal("TotalInv", "12")
                    dr("Type") = "---"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 4 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 7 Or CmbTax.SelectedIndex = 8 Or CmbTax.SelectedIndex = 9 Or CmbTax.SelectedIndex = 10 Or CmbTax.SelectedIndex = 11 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalReturnPurchaseVat") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "13")
                    dr("TotalInv") = SumTotal("TotalInv", "13")
                    dr("Type") = "---"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 9 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 7 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalPurchaseDiscountVat") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "18")
                    dr("TotalInv") = SumTotal("TotalInv", "18")
                    dr("Type") = "---"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            If CmbTypeDoc.SelectedIndex = 10 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 12 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("TotalTaxUpdatePurchases")
                    dr("TaxAmount") = SumTotal("TaxAmount", "2")
                    dr("TotalInv") = 0
                    dr("Type") = "---"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            ' Types 5, 6 and 7 cover expenses and payment vouchers, which is why codes 14, 19 and
            ' 20 are summed together here.
            If CmbTypeDoc.SelectedIndex = 5 Or CmbTypeDoc.SelectedIndex = 6 Or CmbTypeDoc.SelectedIndex = 7 Or CmbTypeDoc.SelectedIndex = 0 Then
                If CmbTax.SelectedIndex = 0 Or CmbTax.SelectedIndex = 13 Then
                    dr = Tb.Tables("ViewAllInvoice").NewRow
                    dr("PCName") = Clsmain.GetMsg("ExpensesTax") & VatS
                    dr("TaxAmount") = SumTotal("TaxAmount", "14,19,20")
                    dr("TotalInv") = SumTotal("TotalInv", "14,19,20")
                    dr("Type") = "---"
                    Tb.Tables("ViewAllInvoice").Rows.Add(dr)
                End If
            End If
            ' A second separator sits between the subtotals and the net row. Its InvoiceID and
            ' FrmValue are left empty like the first.
            dr = Tb.Tables("ViewAllInvoice").NewRow
            dr("InvoiceID") = DBNull.Value
            dr("DateGr") = "ــــــــــــــــــــــــ"
            dr("PCName") = "ـــــــــــــــــــــــــــــــــــــــــــــ"
            dr("Type") = "ــــــــــــــــــــ"
            dr("TaxNo") = "ــــــــــــــــــــــــــــــــــــــ"
            dr("TypeDoc") = "ـــــــــــــــــــــــــــــ"
            Tb.Tables("ViewAllInvoice").Rows.Add(dr)
            ' Net VAT is the codes 1, 9, 13, 15 and 18 minus the codes 2, 10, 12, 14, 17, 19 and
            ' 20. For example, sales tax 150 (9) and purchase-return tax 20 (13), against
            ' sales-return tax 15 (10) and purchase tax 60 (12), gives 170 − 75 = 95.
            dr = Tb.Tables("ViewAllInvoice").NewRow
            dr("InvoiceID") = DBNull.Value
            dr("PCName") = Clsmain.GetMsg("TotalVat")
            dr("TaxAmount") = Math.Round(Val(SumTotal("TaxAmount", "1,9,13,15,18")) - Val(SumTotal("TaxAmount", "2,10,12,14,17,19,20")), 2)
            dr("TotalInv") = Math.Round(Val(SumTotal("TotalInv", "1,9,13,15,18")) - Val(SumTotal("TotalInv", "2,10,12,14,17,19,20")), 2)
            dr("Type") = "==="
            Tb.Tables("ViewAllInvoice").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 reruns the report and F4 prints, each only while its button is enabled; Escape closes the
    ''' form. The function never assigns a return value, so it returns False and the key continues
    ''' through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearchInvoice()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Searches this form's MDI children by name, ignoring case. On a match it shows that child,
    ''' brings it to front and returns True; otherwise it returns False.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim x As Boolean = False
        For Each ChildForm As Form In Me.MdiChildren
            If UCase(ChildForm.Name) = UCase(frm) Then
                x = True
                ChildForm.Show()
                ChildForm.BringToFront()
                Exit For
            End If
        Next
        Return x
    End Function
    ''' <summary>
    ''' Opens the source document of the double-clicked row in a form chosen by FrmValue, as an MDI
    ''' child of this form's parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Only rows of the current branch open. Summary rows have a DBNull BraID whose text is
            ' empty, so they stop here.
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
            Else
                Exit Sub
            End If
            ' Rows with an empty InvoiceID, such as separators, open nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "9" Then
                    Dim Frm As New PointOfSales.FrmSalesInvoices
                    ' The stored width for each document form is applied only when GetSizeWForm
                    ' returns something other than "0".
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("Sales")
                    End If
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "10" Then
                    Dim Frm As New PointOfSales.FrmReturnSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("Sales")
                    End If
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "12" Then
                    Dim Frm As New Purchases.FrmPurchaseInvoices
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("Purch")
                    End If
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "13" Then
                    Dim Frm As New Purchases.FrmReturnPurchasesInvoices
                    If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("RPurch")
                    End If
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "17" Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "18" Then
                    Dim Frm As New FrmDiscountVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "1" Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "2" Then
                    Dim Frm As New FrmMovementsEntry
                    Frm.DocNoR = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "19" Then
                    Dim Frm As New PointOfSales.FrmExpeesSales
                    Frm.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "20" Then
                    Dim Frm As New Purchases.FrmExpPurchases_Sales
                    Frm.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()

                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "14" Then
                    ' When GetCount9 returns exactly 1 for this voucher code, type 0, branch and
                    ' financial period, the simple payment form opens; any other count opens the
                    ' composite form.
                    If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                        Dim Frm As New FrmPaymentVouchers
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            Frm.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                        Frm.MdiParent = Me.MdiParent
                        Frm.Show()
                    Else
                        Dim Frm As New FrmPaymentVouchersComposite
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            Frm.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                        Frm.MdiParent = Me.MdiParent
                        Frm.Show()
                    End If

                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = "15" Then
                    ' Same rule for receipts, with voucher type 1 and the receipt forms.
                    If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                        Dim Frm As New FrmReceiptVouchers
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            Frm.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                        Frm.MdiParent = Me.MdiParent
                        Frm.Show()
                    Else
                        Dim Frm As New FrmReceiptVouchersComposite
                        If Clsmain.GetSizeWForm("Vou") <> "0" Then
                            Frm.Width = Clsmain.GetSizeWForm("Vou")
                        End If
                        Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                        Frm.MdiParent = Me.MdiParent
                        Frm.Show()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearchInvoice()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current dataset through the report viewer. The .rpt file and title language
    ''' follow currentLanguage, and the title holds the date range, plus the tax option text on a
    ''' new line when a tax option other than 0 is chosen.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim stitle As String = ""
            Dim ReportName As String = ""
            Dim SPath As String = ""
            If currentLanguage = "ar-Sa" Then
                SPath = Application.StartupPath & "\ReportOfMovementTax.rpt"
                If CmbTax.SelectedIndex = 0 Then
                    stitle = " تقرير حركة ضريبة القيمة المضافة من تاريخ  : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                Else
                    stitle = " تقرير حركة ضريبة القيمة المضافة من تاريخ  : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & vbCr & "" & CmbTax.Text
                End If

            ElseIf currentLanguage = "en-Us" Then
                SPath = Application.StartupPath & "\ReportOfMovementTaxEng.rpt"
                If CmbTax.SelectedIndex = 0 Then
                    stitle = " Report Of VAT Movement From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                Else
                    stitle = " Report Of VAT Movement From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & vbCr & "" & CmbTax.Text
                End If
            End If
            Dim C As New Reports.ClsReport
            ' ReportName is passed empty. The whole dataset goes to the report, so the summary
            ' rows print as well.
            C.SetvaluesForReport(ReportName, Tb, SPath, "ViewAllInvoice")
            Dim vFrm As New Reports.FrmMainReport
            vFrm.GetValue(2, stitle, "", "", "")
            vFrm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Shared by both number boxes. It allows only Enter, the null character, Backspace and digits;
    ''' any other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If Not Asc(e.KeyChar) = Keys.Enter AndAlso
            Not Asc(e.KeyChar) = 0 AndAlso
            Not Asc(e.KeyChar) = Keys.Back AndAlso
            Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The branch combo can be edited only when the user's permission string grants permission 372.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Sec As New Classes.ClsPermissions

        CmbBranch.Enabled = Sec.HasPermission(PermissionString, 372)
    End Sub
    ''' <summary>
    ''' The first report run uses the default filters and happens before the permission string is
    ''' loaded, so the branch combo's enabled state is applied only after that run.
    ''' </summary>
    Private Sub FrmReportOfMovementTax_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearchInvoice()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString",
                                    "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Loads cost centers (MainData rows with MFrmValue 5) for the branches in CmbBranch.Text,
    ''' which is placed directly into IN (...). The selection starts at the "0" sentinel, which
    ''' means no cost-center filter.
    ''' </summary>
    Sub FillCostCenter()
        Dim stSQl As String
        Dim DS As DataSet = New DataSet
        stSQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, DS, stSQl, "2")
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" CostCenterPosID fixes the selection to that center and disables the combo, so
        ' every loader filters by it.
        If Not CostCenterPosID = "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' The rate combo is enabled only for tax options 1, 7, 9, 13 and 14. Any other option resets
    ''' it to index 0 ("no rate") and disables it, so an earlier rate choice cannot keep filtering
    ''' those options.
    ''' </summary>
    Private Sub CmbTax_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTax.SelectedIndexChanged
        If CmbTax.SelectedIndex = 1 Or CmbTax.SelectedIndex = 7 Or CmbTax.SelectedIndex = 9 Or CmbTax.SelectedIndex = 13 Or CmbTax.SelectedIndex = 14 Then
            CmbVAT.Enabled = True
        Else
            CmbVAT.SelectedIndex = 0
            CmbVAT.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving the branch combo reloads the cost centers for the new branch text.
    ''' </summary>
    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub
End Class
