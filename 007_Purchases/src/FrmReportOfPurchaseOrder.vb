' Shows a filtered, sorted list of invoices from ViewAllInvoice for the current branch and
' financial period, limited to FrmValue 11, and can print that same list. FillGridSearch builds a
' WHERE and ORDER BY fragment from the filter controls, fills the form-level DataSet Tb, then
' ADDTotal appends a separator row and a totals row, and MoveRow selects the last row. BTNPRINTED
' sends Tb to the report as it stands, so a printout holds the last search, totals rows included.
' On Shown the first search runs before permissions are loaded.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Inventory_Stocks
Imports Reports
Public Class FrmReportOfPurchaseOrder
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED; each search clears it and
    ''' refills the "ViewAllInvoice" table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    ''' <summary>
    ''' The defaults chosen here mean no pay-type filter (index 0), no booking filter (index 0) and
    ''' ordering by date then time (index 5).
    ''' </summary>
    Private Sub FrmReportOfPurchaseOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
        DUOrder.SelectedIndex = 5
        CmbStatsBooking.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Both lists come from MainData for the current branch: MFrmValue 0 fills the fund list and
    ''' MFrmValue 5 fills the cost center list. SelectedValue 0 acts as "all", which FillGridSearch
    ''' tests for.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Str As String
        ' This local Tb hides the form-level one, so loading the combos leaves the grid data
        ' untouched.
        Dim Tb As New DataSet
        '************قائمة الصندوق
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Tb, Str, "1")
        CmbFund.SelectedValue = 0
        '************قائمة مركز التكلفة
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, Str, "1")
        CmbCostCenter.SelectedValue = 0
        ' When the session has a fixed cost center, the combo is locked to it, so every search is
        ' filtered to that center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' Because ProcessCmdKey checks these Enabled flags, permissions 250 and 251 also control F7
    ''' and F4.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsPerm As New Classes.ClsPermissions

        BtnShow.Enabled = clsPerm.HasPermission(PermissionString, 250)
        BtnPrint.Enabled = clsPerm.HasPermission(PermissionString, 251)

    End Sub
    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim MyWait = New Classes.FrmPleaseWait
        MyWait.Show()
        ' Lets the wait form paint before the blocking query runs.
        Application.DoEvents()

        Try
            Dim Order As String = ""
            Dim WhereSTR As String = ""
            Dim Params As New List(Of SqlParameter)
            ' With both numbers the search uses a range, and with only From it uses an exact
            ' match. A To number on its own is ignored.
            If Me.TxtFromNo.Text <> "" And Me.TxtToNo.Text <> "" Then
                WhereSTR = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", Me.TxtFromNo.Text))
                Params.Add(New SqlParameter("@ToNo", Me.TxtToNo.Text))
            ElseIf Me.TxtFromNo.Text <> "" Then
                WhereSTR = "And InvoiceID  =@FromNo"
                Params.Add(New SqlParameter("@FromNo", Me.TxtFromNo.Text))
            End If
            ' "/  /" is the text of an empty masked date box. The date range is applied only when
            ' both dates are filled.
            If Not Me.DTFrom.Text.Trim = "/  /" And Not Me.DTTo.Text.Trim = "/  /" Then
                WhereSTR = WhereSTR & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", Me.DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", Me.DTTo.Text))
            End If

            ' Added on every search, whatever the other filters are.
            WhereSTR = WhereSTR & "  And FrmValue=11"
            If Me.TxtProviderName.Text.Trim = "" Then
            Else
                ' The text goes to LIKE with no wildcards added, so it matches the whole name
                ' unless the user types % or _.
                WhereSTR = WhereSTR & "  And (PCName like @ProviderName OR PCNameEng like @ProviderName)"
                Params.Add(New SqlParameter("@ProviderName", Me.TxtProviderName.Text))
            End If
            If Me.CmbFund.SelectedValue = "0" Then
            Else
                WhereSTR = WhereSTR & "  And CashierID =" & Me.CmbFund.SelectedValue & ""
            End If
            If Me.CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim MoreCostCenterIDS As String
                Dim DsCosCenter As String

                ' The string returned here goes straight inside IN (...), so the filter covers
                ' every id it lists for the selected center.
                DsCosCenter = Clsmain.LoadTreeCostCenter(Me.CmbCostCenter.SelectedValue, "")
                MoreCostCenterIDS = " And CostCenterID  in (" & DsCosCenter & ") "
                WhereSTR = WhereSTR & MoreCostCenterIDS
            End If

            If Me.TxtRefNo.Text.Trim <> "" Then
                WhereSTR = WhereSTR & " And  ReferenceNo=@RefNo"
                Params.Add(New SqlParameter("@RefNo", Me.TxtRefNo.Text))
            End If
            ' Index 1 keeps rows whose InvoiceID appears as OrderPurchase on FrmValue 12 rows of
            ' the same branch and period, index 2 keeps rows that do not appear there, and index 0
            ' applies no filter.
            If Me.CmbStatsBooking.SelectedIndex = 1 Then
                WhereSTR = WhereSTR & " And  InvoiceID in (Select OrderPurchase from AllInvoices Where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=12)"
            ElseIf Me.CmbStatsBooking.SelectedIndex = 2 Then
                WhereSTR = WhereSTR & " And  InvoiceID not in (Select OrderPurchase from AllInvoices Where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=12)"
            End If
            If Me.TxtMobileCustomer.Text.Trim <> "" Then
                WhereSTR = WhereSTR & "  And (MobileCustomer =@Mobile OR Mobile=@Mobile)"
                Params.Add(New SqlParameter("@Mobile", Me.TxtMobileCustomer.Text))
            End If
            ' Index 1 keeps PayType 0, which the select labels as Cash, and index 2 keeps PayType
            ' 1 (Credit).
            If Me.CmbTypeInvoice.SelectedIndex = 1 Then
                WhereSTR = WhereSTR & "  And PayType=0"
            ElseIf Me.CmbTypeInvoice.SelectedIndex = 2 Then
                WhereSTR = WhereSTR & "  And PayType=1"
            End If


            ' The ORDER BY appended to WhereSTR ends the main query, while the copy kept in Order
            ' goes into ROW_NUMBER so that Sr follows the same order. Index 4 differs: the rows
            ' are sorted by Cast(InvoiceID as int) but Sr by text, so "10" is numbered before "9"
            ' yet shown after it.
            If Me.DUOrder.SelectedIndex = 0 Then
                WhereSTR = WhereSTR & " Order By ProvInvNo"
                Order = " Order By ProvInvNo"
            ElseIf Me.DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    WhereSTR = WhereSTR & " Order By PCName"
                    Order = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    WhereSTR = WhereSTR & " Order By PCNameEng"
                    Order = " Order By PCNameEng"
                End If

            ElseIf Me.DUOrder.SelectedIndex = 2 Then
                WhereSTR = WhereSTR & " ORDER BY NetInv  DESC "
                Order = " ORDER BY NetInv  DESC "
            ElseIf Me.DUOrder.SelectedIndex = 3 Then
                WhereSTR = WhereSTR & " Order By NetInv ASC"
                Order = " Order By NetInv ASC"
            ElseIf Me.DUOrder.SelectedIndex = 4 Then
                WhereSTR = WhereSTR & " Order By Cast(InvoiceID as int)"
                Order = " Order By InvoiceID"
            ElseIf Me.DUOrder.SelectedIndex = 5 Then
                WhereSTR = WhereSTR & " Order By DateGr,TimeIN"
                Order = " Order By DateGr,TimeIN"
            End If

            Dim PCNam As String = ""
            If currentLanguage = "ar-Sa" Then
                PCNam = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                PCNam = "PCNameEng"
            End If
            ' The filters run on the InvoiceID column, but the grid shows InvNo under the name
            ' InvoiceID, which the double-click handler and MoveRow read.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & Order & ") as Sr,InvoiceCode,InvNo as InvoiceID," & PCNam & " as PCName, case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,TotalInv,DiscountInv,TaxAmount,NetInv,PayType,Note from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & WhereSTR & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Removes the rows of the previous search, including its separator and totals rows,
            ' before the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Order matters: the totals are summed from the freshly filled rows, and MoveRow then
            ' lands on the totals row that ADDTotal just added.
            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception
        End Try

        Clsmain.DBOperation()
        MyWait.Close()
    End Sub
    ''' <summary>
    ''' Puts the current cell in the InvoiceID column of the last row, which after ADDTotal is the
    ''' totals row, so the grid scrolls to the bottom.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over every row in the table at that moment, then rounds to 2 places. For
    ''' example, NetInv values 100.25 and 49.5 plus the separator's 0 give 149.75. An empty table
    ''' gives DBNull, which becomes "" and then Val gives 0. Any error returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    ''' <summary>
    ''' Appends two display rows to the fetched data: a separator, then the totals. The separator's
    ''' numeric columns are 0, so it adds nothing to the sums taken after it.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewR1 As DataRow
            NewR1 = Tb.Tables("ViewAllInvoice").NewRow()
            NewR1.Item("PCName") = "=================="
            NewR1.Item("DateGr") = "======="
            NewR1.Item("Type") = "======"
            NewR1.Item("DiscountInv") = 0
            NewR1.Item("TotalInv") = 0
            NewR1.Item("NetInv") = 0
            ' Because the separator's InvoiceID is 0 and not empty, the double-click check does
            ' not skip it. The totals row leaves InvoiceID null, which reads as "" and is ignored.
            NewR1.Item("InvoiceID") = 0
            NewR1.Item("TaxAmount") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(NewR1)

            Dim NewR As DataRow


            NewR = Tb.Tables("ViewAllInvoice").NewRow()
            NewR.Item("PCName") = Clsmain.GetMsg("TotalN")
            NewR.Item("TotalInv") = SumTotal("TotalInv")
            NewR.Item("DiscountInv") = SumTotal("DiscountInv")
            NewR.Item("NetInv") = SumTotal("NetInv")
            NewR.Item("TaxAmount") = SumTotal("TaxAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(NewR)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled, and Escape closes the form.
    ''' The function sets no return value, so it returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()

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


    ''' <summary>
    ''' Opens FrmOrderPurchase under the same MDI parent, passing 0 and the reference that
    ''' GetInvoiceRef finds for the clicked row's number.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If Not Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                Dim frmedit As New FrmOrderPurchase
                frmedit.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                frmedit.MdiParent = Me.MdiParent
                frmedit.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData as a modal picker. A returned NOR of "0" means nothing was
    ''' picked, so the selection stays as it was.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmgetData As New FrmSearchData
                frmgetData.Frm = "1"
                frmgetData.ShowDialog()
                If frmgetData.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = frmgetData.NOR
                End If
                Me.CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the Arabic or English .rpt file in the startup folder and a matching caption built
    ''' from the date boxes. Tb is passed unchanged, so the report prints exactly what the last
    ''' search loaded, separator and totals rows included.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Strs As String = ""
            Dim PrintPath As String = ""
            Dim CriterDate As String = ""
            If currentLanguage = "ar-Sa" Then
                PrintPath = Application.StartupPath & "\ReportOfPurchasesOrder.rpt"
                CriterDate = " كشف طلبات الشراء من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ :" & Me.DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PrintPath = Application.StartupPath & "\ReportOfPurchasesOrderEng.rpt"
                CriterDate = " Report Of Purchase Order From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
            End If

            Dim clsrpt As New Reports.ClsReport
            clsrpt.SetvaluesForReport(Strs, Tb, PrintPath, "ViewAllInvoice")

            Dim MyFrom1 As New FrmMainReport
            MyFrom1.GetValue(2, CriterDate, "", "", "")
            MyFrom1.Show()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Shared by the two number boxes and the mobile box: only digits, Enter (13), Backspace (8)
    ''' and character 0 get through, and every other key is discarded.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtMobileCustomer.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' The grid is filled before PermissionString is read for this user and branch, so the first
    ''' search runs whatever permission 250 is. The buttons are enabled or disabled only after that.
    ''' </summary>
    Private Sub FrmReportOfPurchaseOrder_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        Call SetThisFormPermissions()

    End Sub
End Class
