' Lists discount vouchers for the current branch and financial year, filtered by date, voucher
' number, amount, account name, cost center, invoice number, salesman and document type.
' FillGridSearch builds a filter string and an ORDER BY clause from the controls, fills the shared
' DataSet Tb through a SqlDataAdapter and binds it to the grid. It then appends a separator row
' and a totals row to the same table. The Shown handler loads the permission string, sets the
' button states and runs the first search. Printing hands the same Tb to the report classes, so it
' prints whatever the last search produced, appended rows included.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData

Public Class FrmReportOfVouchersDiscount
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the table "ViewAllVouchers" shared by FillGridSearch, SumTotal, ADDTotal and
    ''' BTNPRINTED; it is cleared before each fill so old rows do not accumulate.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfVouchersDiscount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CmbTypeDiscount index 0 adds no TypeDoc filter, and DUOrder index 4 falls to the Else
        ' branch in FillGridSearch, which orders by DateGr.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeDiscount.SelectedIndex = 0
        DUOrder.SelectedIndex = 4
        FillComboBoxes()
    End Sub
    Public Sub FillComboBoxes()
        Dim SqlString As String
        Dim ds As New DataSet
        ' Cost centers are the MainData rows with MFrmValue=5 for this branch; a selected value of
        ' 0 is what FillGridSearch treats as no cost-center filter.
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Call Clsmain.filldataset(CmbCostCenter, ds, SqlString, "1")
        CmbCostCenter.SelectedValue = 0

        ' When CostCenterPosID is not "0", the combo is locked to that center, so every search
        ' filters by it; the salesman combo below follows the same rule with SalesmanPosID.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        SqlString = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Call Clsmain.filldataset(CmbNameSalesman, ds, SqlString, "1")
        CmbNameSalesman.SelectedValue = 0

        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim p As New ClsPermissions

        ' ProcessCmdKey checks these same Enabled flags, so F7 and F4 obey permissions 319 and 320
        ' as the buttons do.
        BtnShow.Enabled = p.HasPermission(PermissionString, 319)
        BtnPrint.Enabled = p.HasPermission(PermissionString, 320)
    End Sub
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    Private Sub FillGridSearch()
        Dim frmMsg As New FrmPleaseWait()
        ' DoEvents lets the wait form paint before the query blocks the UI thread. Any exception
        ' inside the Try is swallowed; DBOperation and closing the wait form still run afterwards.
        frmMsg.Show()
        Application.DoEvents()
        Try
            Dim str As String = ""
            Dim strOrder As String = ""
            Dim strAccount As String = ""
            ' strAccount selects the language's account-name column and is reused in the name
            ' filter, the ordering and the AccName alias.
            If currentLanguage = "ar-Sa" Then
                strAccount = " ToAccount"
            ElseIf currentLanguage = "en-Us" Then
                strAccount = " ToAccountEng"
            End If
            ' "/  /" is the trimmed text of an empty date mask, so the date range applies only
            ' when both dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                str = str & " And DateGr  BETWEEN '" & DTFrom.Text.Replace("'", "''") & "' AND '" & DTTo.Text.Replace("'", "''") & "'"
            End If
            ' Example: From 10 and To 25 give "VoucherCode BETWEEN 10 AND 25"; From 10 alone gives
            ' "= 10"; To alone adds no filter. Val reads the leading number, so "12a" becomes 12.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                str = str & " And VoucherCode  BETWEEN " & Val(TxtFromNo.Text) & " AND " & Val(TxtToNo.Text) & ""
            ElseIf TxtFromNo.Text <> "" Then
                str = str & " And VoucherCode  =" & Val(TxtFromNo.Text) & ""
            End If
            ' The amount range applies only when both bounds are given; a single bound is ignored.
            If TxtAmountFrom.Text <> "" And TxtAmountTo.Text <> "" Then
                str = str & " And VoucherTotal  BETWEEN " & Val(TxtAmountFrom.Text) & " AND " & Val(TxtAmountTo.Text) & ""
            End If
            If TxtCusProv.Text = "" Then
            Else
                ' Partial match on the account name; the N prefix makes the literal Unicode, and
                ' quotes are doubled.
                str = str & "  And " & strAccount & " like N'%" & TxtCusProv.Text.Replace("'", "''") & "%'"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim strBranches, strCondition As String
                ' The string returned for the selected center is placed inside an IN list on
                ' CostCenterID.
                strBranches = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                strCondition = " and  CostCenterID  in (" & strBranches & ") "
                str = str & strCondition
            End If
            If TxtPurNo.Text.Trim <> "" Then
                str = str & "  And InvoiceNo=" & Val(TxtPurNo.Text.Trim) & ""
            End If
            If CmbNameSalesman.SelectedValue <> "0" Then
                str = str & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbTypeDiscount.SelectedIndex = 1 Then
                str = str & " And TypeDoc=1"
            ElseIf CmbTypeDiscount.SelectedIndex = 2 Then
                str = str & " And TypeDoc=2"
            End If
            ' The same strOrder feeds both ROW_NUMBER() OVER and the final ORDER BY, so Sr matches
            ' the displayed order. Index 3 casts VoucherCode to int, so 10 sorts after 9 rather
            ' than after 1.
            If DUOrder.SelectedIndex = 0 Then
                strOrder = strOrder & " Order By " & strAccount & ""
            ElseIf DUOrder.SelectedIndex = 1 Then
                strOrder = strOrder & " ORDER BY VoucherTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                strOrder = strOrder & " Order By VoucherTotal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                strOrder = strOrder & " Order By Cast(VoucherCode as int)"
            Else
                strOrder = strOrder & " Order By DateGr"
            End If
            ' Fixed conditions are branch, financial year and FrmValueVoucher=2; VouNo is exposed
            ' as VoucherCode, which MoveRow and the double-click handler read.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & strOrder & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr,ToAccID," & strAccount & " as AccName ,VoucherDetails,TaxAmountExp,VoucherTotal from dbo.ViewAllVouchers_VouchersDetails where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=2" & str & " " & strOrder & " ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ' ADDTotal must follow Fill so its sums cover the fetched rows; MoveRow comes last so
            ' it lands on the new totals row.
            ADDTotal()
            Call MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Call frmMsg.Close()
    End Sub
    ''' <summary>
    ''' Selects the VoucherCode cell of the last row, which after ADDTotal is the totals row; errors
    ''' are ignored.
    ''' </summary>
    Private Sub MoveRow()

        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp

        ' Pressing Ctrl opens the search form; an NOR of "0" means nothing was picked, otherwise
        ' it becomes the selected cost center.
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim search As New FrmSearchData()
                search.Frm = "1"
                search.ShowDialog()
                If search.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = search.NOR
                End If
                CmbCostCenter.Focus()

        End Select

    End Sub
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Shades the VoucherTotal cell of each formatted row; any exception is ignored.
            DGVINVOICE(DGVINVOICE.Columns("VoucherTotal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' DataTable.Compute sums column T over every row currently in the table; the result goes
    ''' through Val and is rounded to 2 places. Example: 1234.567 gives 1234.57. An empty table
    ''' yields DBNull, whose text "" gives Val 0; any error also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try

            Return Math.Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)

        Catch ex As Exception
            Return 0

        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim row As DataRow
            ' The separator row has 0 in both summed columns, so adding it before SumTotal runs
            ' leaves the totals unchanged.
            row = Tb.Tables("ViewAllVouchers").NewRow
            row("AccName") = "================" & ""
            row("ToAccID") = "=========" & ""
            row("DateGr") = "=======" & ""
            row("VoucherDetails") = "================" & ""
            row("VoucherTotal") = 0
            row("TaxAmountExp") = 0
            row("VoucherCode") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(row)
            ' The totals row leaves VoucherCode empty, so its cell text is "" and a double-click
            ' on it opens nothing.
            row = Tb.Tables("ViewAllVouchers").NewRow
            row("AccName") = Clsmain.GetMsg("TotalN") & ""
            row("VoucherTotal") = SumTotal("VoucherTotal")
            row("TaxAmountExp") = SumTotal("TaxAmountExp")
            Tb.Tables("ViewAllVouchers").Rows.Add(row)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints only if the matching button is enabled; Escape closes. With no
    ''' Return the function yields False, so keys still reach normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.F7) Then

            If BtnShow.Enabled Then
                Call FillGridSearch()
            Else

            End If

        End If
        If (keyData = Keys.F4) Then

            If BtnPrint.Enabled Then
                Call BTNPRINTED()
            Else

            End If

        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If

    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' Rows with empty VoucherCode text are skipped; otherwise the voucher reference is
            ' looked up from the code.
            If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString() = "" Then

            Else

                Dim F As New FrmDiscountVouchers()

                ' A stored width for "Vou" other than "0" resizes the voucher form before it opens
                ' as a child of this form's MDI parent.
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    F.Width = Clsmain.GetSizeWForm("Vou")
                End If
                F.GetTypeAddj("0", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString()))
                F.MdiParent = Me.MdiParent
                F.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Picks the Arabic or English report file from the startup folder, along with a title
    ''' containing the date range, then passes Tb under the table name "ViewAllVouchers".
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim strCondition As String = ""
            Dim str As String = ""
            Dim strTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                str = Application.StartupPath & "\ReportOfPaymentVouchers.rpt"
                strTitle = "كشف سندات الخصم  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                str = Application.StartupPath & "\ReportOfPaymentVouchersEng.rpt"
                strTitle = "Report Discount Vouchers From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Clsmain As New Reports.ClsReport()
            Clsmain.SetvaluesForReport(strCondition, Tb, str, "ViewAllVouchers")
            Dim frm As New Reports.FrmMainReport
            frm.GetValue(CInt(2), strTitle, "", "", "")
            frm.Show()
        Catch ex As Exception

        End Try
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows Enter (13), NUL (0), backspace (8) and digits; every other key is swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Accepts digits (48–57), the period (46) and backspace (8); other keys are marked handled
        ' and dropped.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FrmeportOfVouchersDiscount_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The permission string must be loaded before SetThisFormPermissions reads it; the first
        ' search then fills the grid as the form appears.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        Call FillGridSearch()
    End Sub
End Class
