' Lists vouchers with FrmValueVoucher 3 for the current branch and financial year, filtered by
' amount, voucher date, due date, voucher number, account name and cost center, in a chosen order.
' When the form is shown, it loads the user's permission string, enables Show and Print from it,
' then runs a first search. FillGridSearch builds the filters and the ORDER BY, refills the shared
' DataSet Tb, and adds a separator row and a total row before binding the grid. Printing passes
' that same Tb to the report, so the printout matches the grid, totals included. Double-clicking a
' voucher row opens that voucher in its own form.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData

Public Class FrmReportOfVouchersPromissory
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the last search result, total rows included; the grid, SumTotal and printing all read
    ''' it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfVouchersPromissory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The due-date filter starts at the beginning of the financial year, and the voucher-date
        ' filter starts from the stored "D" setting.
        Dim DateFY As String = Clsmain.GetEnter2("FinancialYear", "BeginingFYGr")
        DTDueFrom.Text = DateFY
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 4 matches the "Order By DateGr" branch in FillGridSearch.
        DUOrder.SelectedIndex = 4
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        Dim strsql As String
        Dim dt As New DataSet
        ' Loads the MainData rows with MFrmValue 5 for the current branch into the cost center
        ' combo.
        strsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dt, strsql, "1")
        ' A value of 0 tells FillGridSearch not to filter by cost center.
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is set, the combo is fixed to that value, so every search is
        ' filtered by it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim Pm As New ClsPermissions
        ' Codes 685 and 686 control the buttons, and ProcessCmdKey checks the same Enabled flags
        ' for F7 and F4.
        Me.BtnShow.Enabled = Pm.HasPermission(PermissionString, 685)
        Me.BtnPrint.Enabled = Pm.HasPermission(PermissionString, 686)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the query blocks the UI thread; the form is
        ' closed after the Try, even if the search throws.
        Dim FPW As New FrmPleaseWait
        FPW.Show()
        Application.DoEvents()
        Try
            Dim strwmainhere As String = ""
            Dim strOrderBy As String = ""
            Dim stringName As String = ""
            Dim Params As New List(Of SqlParameter)
            ' The name column chosen here is used in the name filter, in the select list (aliased
            ' as AccName) and in name ordering.
            If currentLanguage = "ar-Sa" Then
                stringName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                stringName = " AccNameEng"
            End If
            ' The amount range applies only when both bounds are filled; Val turns "100" and
            ' "250.5" into BETWEEN 100 AND 250.5.
            If TxtAmountFrom.Text <> "" And TxtAmountTo.Text <> "" Then strwmainhere = " And VoucherTotal  BETWEEN " & Val(TxtAmountFrom.Text) & " AND " & Val(TxtAmountTo.Text) & ""
            ' "/  /" is what an empty masked date box returns, so a date range applies only when
            ' both ends are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                strwmainhere &= " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            If DTDueFrom.Text.Trim <> "/  /" And DTDueTo.Text.Trim <> "/  /" Then
                strwmainhere &= " And RefDocDate  BETWEEN @DueFrom AND @DueTo"
                Params.Add(New SqlParameter("@DueFrom", DTDueFrom.Text))
                Params.Add(New SqlParameter("@DueTo", DTDueTo.Text))
            End If
            ' Both numbers give a range; only From gives an exact match; only To gives no filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                strwmainhere &= " And VoucherCode  BETWEEN " & Val(TxtFromNo.Text) & " AND " & Val(TxtToNo.Text) & ""
            ElseIf TxtFromNo.Text <> "" Then
                strwmainhere &= " And VoucherCode  =" & Val(TxtFromNo.Text) & ""
            End If
            If CmbNameCustomers.Text = "" Then
            Else
                strwmainhere &= " And  " & stringName & " like N'%' + @CustomerName + '%'"
                Params.Add(New SqlParameter("@CustomerName", CmbNameCustomers.Text.Trim()))
            End If
            ' Keeps vouchers that have at least one detail line whose CostCenterID is in the ID
            ' list returned by LoadTreeCostCenter for the selected center.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim MainID As String = CmbCostCenter.SelectedValue
                Dim TreeCostCenterID As String
                Dim ListAcc As String = ""
                TreeCostCenterID = Clsmain.LoadTreeCostCenter(MainID, ListAcc)
                Dim StrCos = " And CostCenterID  in (" & TreeCostCenterID & ") "
                strwmainhere &= "  And VoucherID in (Select VoucherID from AllVouchersDetails where VoucherID<>0" & StrCos & ")"
            End If
            ' Options: 0 by account name, 1 by total descending, 2 by total ascending, 3 by
            ' voucher code as an integer, 4 by date.
            If DUOrder.SelectedIndex = 0 Then
                strOrderBy &= " Order By " & stringName
            ElseIf DUOrder.SelectedIndex = 1 Then
                strOrderBy &= " ORDER BY VoucherTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                strOrderBy &= " Order By VoucherTotal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                strOrderBy &= " Order By Cast(VoucherCode as int)"
            ElseIf DUOrder.SelectedIndex = 4 Then
                strOrderBy &= " Order By DateGr"
            End If
            ' The same ORDER BY drives ROW_NUMBER, so Sr follows the displayed order; TaxAmountExp
            ' holds the count of the voucher's detail lines, and Mobile is the smallest matching
            ' mobile.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & strOrderBy & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr,RefDocDate,FromAccID," & stringName & " as AccName,(Select Min(Mobile) from ProviderCustomers Where AccID=ViewAllVouchers.FromAccID and BranchID=ViewAllVouchers.BranchID) as Mobile,(Select Count(*) from AllVouchersDetails where VoucherID=dbo.ViewAllVouchers.VoucherID) as TaxAmountExp, VoucherTotal from dbo.ViewAllVouchers where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=3" & strwmainhere & " " & strOrderBy & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first makes a repeat search replace the rows instead of adding to them.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ADDTotal()
            ' Run after ADDTotal, this puts the current cell on the last row, which is the total
            ' row.
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        FPW.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums a column of the result table and rounds it to 2 places, so totals of 100.456 and 50
    ''' give 150.46; any failure returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            ' The separator row has 0 in its numeric columns, so the sums computed next are not
            ' changed by it.
            Dim R = Tb.Tables("ViewAllVouchers").NewRow
            R("AccName") = "================"
            R("DateGr") = "======="
            R("FromAccID") = "=========="
            R("VoucherTotal") = 0
            R("TaxAmountExp") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(R)
            R = Tb.Tables("ViewAllVouchers").NewRow
            ' The totals are computed before this row is added, so they cover only the fetched
            ' rows and the zero separator.
            R("AccName") = Clsmain.GetMsg("TotalN")
            R("TaxAmountExp") = SumTotal("TaxAmountExp")
            R("VoucherTotal") = SumTotal("VoucherTotal")
            Tb.Tables("ViewAllVouchers").Rows.Add(R)
        Catch ex As Exception: End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 and F4 act like Show and Print, but only while those buttons are enabled; Escape
        ' closes the form.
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
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' The separator and total rows have no VoucherCode, so it converts to "" and
        ' double-clicking them does nothing.
        If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString <> "" Then
            Dim F As New FrmPromissoryVouchers
            If Clsmain.GetSizeWForm("Vou") <> "0" Then F.Width = Clsmain.GetSizeWForm("Vou")
            ' Passes the reference that GetInvoiceRef returns for the clicked voucher code to the
            ' voucher form.
            F.GetTypeAddj("0", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString))
            F.MdiParent = Me.MdiParent
            F.Show()
        End If
    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The report is built from Tb as currently displayed, not from a new query (SQLstring stays
    ''' empty); the heading uses the raw text of the voucher-date boxes.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SQLstring As String = ""
            Dim Reppath As String = ""
            Dim PrintHead As String = ""
            If currentLanguage = "ar-Sa" Then
                Reppath = Application.StartupPath & "\ReportOfPromissoryVouchers.rpt"
                PrintHead = " كشف سندات الامر تجميعي  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Reppath = Application.StartupPath & "\ReportOfPromissoryVouchersEng.rpt"
                PrintHead = "Report Promissory Vouchers Summary From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim cls As New Reports.ClsReport
            cls.SetvaluesForReport(SQLstring, Tb, Reppath, "ViewAllVouchers")
            Dim fr As New Reports.FrmMainReport
            fr.GetValue(2, PrintHead, "", "", "")
            fr.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        ' Number boxes accept only digits, Enter (13), null (0) and Backspace (8).
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmountTo.KeyPress, TxtAmountFrom.KeyPress
        ' Amount boxes accept digits (48–57), a period (46) and Backspace (8); every other key is
        ' discarded.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else : e.Handled = True
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmountFrom.TextChanged

    End Sub

    Private Sub FrmReportOfVouchersPromissory_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The permission string must be loaded before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Pressing Ctrl opens the search dialog; an NOR of "0" means nothing was picked, so the
        ' current selection stays.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim S As New FrmSearchData
                S.Frm = "1"
                S.ShowDialog()
                If S.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = S.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
