' Builds a filtered, sorted report of receipt vouchers (FrmValueVoucher=1) for the current branch
' and financial year, shows it in a grid and prints it through a Crystal report. Load fills the
' lookup combos and sets their defaults. Shown then reads the user's permissions and runs the
' first search. FillGridSearch builds WHERE and ORDER BY fragments from the filter controls, fills
' the shared Tb DataSet, and then calls ADDTotal and MoveRow, which both work on the table it just
' filled. Printing passes Tb as it stands, so the report matches the last search, summary rows
' included.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports Accounting.ModAccounting
Imports Classes
Imports BasicData
Imports Classes.ClsMain.ChangeLanguage
Imports Classes.ClsMain
Public Class FrmReportOfVouchersReceiptComposite
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared DataSet holding the "ViewAllVouchers" table. FillGridSearch fills it, ADDTotal
    ''' extends it, SumTotal sums it and BTNPRINTED hands it to the report.
    ''' </summary>
    Dim Tb As New DataSet()
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    ''' <summary>
    ''' The caller sets this before showing the form. Load copies it into TxtPurNo, so the first
    ''' search from Shown is already limited to that InvoiceNo.
    ''' </summary>
    Public InvID As String = ""
    Private Sub FrmReportOfVouchersReceiptComposite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbType.SelectedValue = 0
        ' Index 4 makes FillGridSearch order by DateGr.
        DUOrder.SelectedIndex = 4
        TxtPurNo.Text = InvID
    End Sub
    ''' <summary>
    ''' Each combo is bound through filldataset with value, Arabic name and English name columns.
    ''' SelectedValue 0 is the "no filter" state that FillGridSearch tests for.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Da As New DataSet
        Dim strSQL As String
        strSQL = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=1"
        Clsmain.filldataset(CmbType, Da, strSQL, "1")
        CmbType.SelectedValue = 0
        ' Only lists accounts that appear as FromAccID on a receipt voucher of this branch, so
        ' every choice can match at least one voucher.
        strSQL = "SELECT AccID,AccName,AccNameEng FROM ViewChartOfAccount where BranchID=" & BranchID & " AND MainOrSub=1 and AccID in (Select FromAccID from AllVouchers where BranchID=" & BranchID & " and FrmValueVoucher=1)"
        Clsmain.filldataset(CmbAccountName, Da, strSQL, "1")
        CmbAccountName.SelectedValue = 0
        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Da, strSQL, "1")
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is not "0", the combo is locked to that value, so every search is
        ' restricted to it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        strSQL = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Da, strSQL, "1")
        CmbNameSalesman.SelectedValue = 0
        ' Same locking rule as the cost center, driven by SalesmanPosID.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData in mode "1". A returned NOR other than "0" selects that
    ''' cost center. On Error Resume Next ignores a value the combo cannot select.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFM As New FrmSearchData
                SFM.Frm = "1"
                SFM.ShowDialog()
                If SFM.NOR <> "0" Then CmbCostCenter.SelectedValue = SFM.NOR
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' ProcessCmdKey checks the same Enabled flags, so the F7 and F4 shortcuts follow these
    ''' permissions too.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim permHelper As New ClsPermissions
        BtnShow.Enabled = permHelper.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.ShowReportPayments)
        BtnPrint.Enabled = permHelper.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintReportPayments)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj

    End Function
    Private Sub FillGridSearch()
        Dim frmWait As New FrmPleaseWait()
        frmWait.Show()
        Application.DoEvents()
        Try
            Dim StrC As String = ""
            Dim StrOff As String = ""
            Dim ToAccID As String = ""
            Dim FromAccID As String = ""
            Dim desColumn As String = ""
            Dim CustName As String = ""
            Dim DateFromValue As String = ""
            Dim DateToValue As String = ""
            Dim FromAccValue As String = ""
            Dim TypeDocValue As String = ""
            Dim SalesManValue As Object = ""
            ' Arabic uses the base name columns and English uses the Eng columns. The chosen names
            ' are spliced into the SELECT and ORDER BY.
            If currentLanguage = "ar-Sa" Then
                ToAccID = " ToAccount"
                FromAccID = " FromAccount"
                desColumn = " MDDName"
            Else
                If currentLanguage = "en-Us" Then
                    ToAccID = " ToAccountEng"
                    FromAccID = " FromAccountEng"
                    desColumn = " MDDNameEng"
                End If
            End If
            ' The amount filter is an exact match. Val reads up to the first invalid character, so
            ' "1.2.3" filters on 1.2.
            If TxtAmountFrom.Text <> "" Then
                StrC = StrC & " And VoucherAmount  = " & Val(TxtAmountFrom.Text) & " "
            End If
            ' "/  /" is the text of an empty masked date box. The date range applies only when
            ' both boxes are filled, and the values go in as parameters.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                DateFromValue = DTFrom.Text
                DateToValue = DTTo.Text
                StrC = StrC & " And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If
            ' With both numbers, From 5 and To 9 give "VoucherCode BETWEEN 5 AND 9". With only
            ' From, the match is exact. With only To, there is no number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                StrC = StrC & " And VoucherCode  BETWEEN " & Val(TxtFromNo.Text) & " AND " & Val(TxtToNo.Text) & ""
            ElseIf TxtFromNo.Text <> "" Then
                StrC = StrC & " And VoucherCode  =" & Val(TxtFromNo.Text) & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The list returned by LoadTreeCostCenter is placed inside IN (...), so the filter
                ' covers every cost center code it returns.
                Dim MainST As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim SearchSubMainST As String = " And CostCenterID  in (" & MainST & ") "
                StrC = StrC & SearchSubMainST
            End If
            If TxtPurNo.Text.Trim <> "" Then StrC = StrC & "  And InvoiceNo=" & Val(TxtPurNo.Text.Trim) & ""
            If CmbAccountName.SelectedValue = "0" Then
            Else
                FromAccValue = CStr(CmbAccountName.SelectedValue)
                StrC = StrC & "  And FromAccID=@FromAccID"
            End If
            If CmbType.SelectedValue = 0 Then
            Else
                TypeDocValue = CStr(CmbType.SelectedValue)
                StrC = StrC & "  And TypeDoc=@TypeDoc"
            End If
            If CmbNameCustomers.Text = "" Then
            Else
                CustName = CmbNameCustomers.Text.Trim
                ' The customer text is matched as a substring against both the Arabic and English
                ' names, whatever the interface language.
                StrC = StrC & "  And (ToAccount like N'%' + @CustName + N'%' OR ToAccountEng like N'%' + @CustName + N'%')"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                SalesManValue = CmbNameSalesman.SelectedValue
                StrC = StrC & "  And SalesManCode= @SalesManCode"
            End If
            ' StrOff is used twice, inside ROW_NUMBER() OVER and as the final ORDER BY. This makes
            ' the Sr numbers follow the display order.
            If DUOrder.SelectedIndex = 0 Then
                StrOff = StrOff & " Order By " & ToAccID & ""
            ElseIf DUOrder.SelectedIndex = 1 Then
                StrOff = StrOff & " ORDER BY VoucherAmount  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrOff = StrOff & " Order By VoucherAmount ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrOff = StrOff & " Order By Cast(VoucherCode as int)"
            ElseIf DUOrder.SelectedIndex = 4 Then
                StrOff = StrOff & " Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 5 Then
                StrOff = StrOff & " Order By RefDocNo"
            ElseIf DUOrder.SelectedIndex = 6 Then
                StrOff = StrOff & " Order By RefDocDate"
            End If
            ' CNO counts the detail lines of each voucher with a correlated subquery on VoucherID.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & StrOff & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr," & FromAccID & " as FromAccount,ToAccID," & ToAccID & " as AccName ," & desColumn & " as MDDName,VoucherDescriptions as VoucherDetails,TaxAmountExp,VoucherAmount as VoucherTotal,(Select Count(*) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers_VouchersDetails.VoucherID) as CNO from dbo.ViewAllVouchers_VouchersDetails where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=1" & StrC & " " & StrOff & " ", SqlConstring)
            ' All six parameters are added on every search, with empty defaults, whether or not
            ' StrC refers to them.
            Ad.SelectCommand.Parameters.AddWithValue("@CustName", CustName)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DateFromValue)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DateToValue)
            Ad.SelectCommand.Parameters.AddWithValue("@FromAccID", FromAccValue)
            Ad.SelectCommand.Parameters.AddWithValue("@TypeDoc", TypeDocValue)
            Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", SalesManValue)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first drops the previous results and their separator and total rows, so
            ' repeated searches do not stack summaries.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ' Order matters here. The totals are appended after the fill, and MoveRow then lands
            ' on the last of those appended rows.
            ADDTotal()


            MoveRow()


        Catch ex As Exception

        End Try
        ' Runs after the Try block, so it is reached whether or not the search raised an error.
        Call Clsmain.DBOperation()
        frmWait.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the last grid row, which after ADDTotal is the totals row.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("VoucherCode", (DGVINVOICE.Rows.Count - 1))
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' DataTable.Compute sums the named column across all rows, and null cells are skipped. For
    ''' example, 100.456 and 50 give 150.456, which rounds to 150.46. The result is 0 if Compute
    ''' throws, for example when the table is missing.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row and then a totals row. The separator puts 0 in the numeric columns,
    ''' so the sums are unchanged by it. The totals are computed before the totals row is added, so
    ''' that row never counts itself.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Ds As DataRow
            Ds = Tb.Tables("ViewAllVouchers").NewRow
            Ds("ToAccID") = "========="
            Ds("AccName") = "================"
            Ds("DateGr") = "======="
            Ds("MDDName") = "======="
            Ds("VoucherDetails") = "================"
            Ds("FromAccount") = "=========="
            Ds("VoucherTotal") = 0
            Ds("VoucherCode") = 0
            Ds("TaxAmountExp") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(Ds)

            Ds = Tb.Tables("ViewAllVouchers").NewRow
            ' The label comes from GetMsg("TotalN"), and only the two money columns get sums.
            Ds("AccName") = Clsmain.GetMsg("TotalN")
            Ds("VoucherTotal") = SumTotal("VoucherTotal")
            Ds("TaxAmountExp") = SumTotal("TaxAmountExp")
            Tb.Tables("ViewAllVouchers").Rows.Add(Ds)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' On the totals row VoucherCode is DBNull, and its ToString gives "", so double-clicking that
    ''' row opens nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString <> "" Then
            Dim frm = New FrmReceiptVouchersComposite()
            ' The stored width from GetSizeWForm("Vou") is applied only when it is not "0".
            If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
            ' GetInvoiceRef turns the displayed voucher code into the reference that
            ' FrmReceiptVouchersComposite loads through GetTypeAddj.
            frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString))
            frm.MdiParent = Me.MdiParent
            frm.Show()
        End If
    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    ''' <summary>
    ''' Picks the .rpt file and the title by language, then binds the report to Tb's
    ''' "ViewAllVouchers" table with an empty FStr. The report therefore prints whatever the grid
    ''' last showed, including the summary rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim FStr As String = ""
            Dim StR As String = ""
            Dim Strtitle As String = ""
            If currentLanguage = "ar-Sa" Then
                StR = Application.StartupPath & "\ReportOfPaymentVouchers.rpt"
                Strtitle = " كشف سندات القبض تفصيلي  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            Else
                If currentLanguage = "en-Us" Then
                    StR = Application.StartupPath & "\ReportOfPaymentVouchersEng.rpt"
                    Strtitle = "Report Reciept Vouchers Details  From Date : " & DTFrom.Text & " To From : " & DTTo.Text & ""
                End If
            End If
            Dim ObjRpt As New Reports.ClsReport
            ObjRpt.SetvaluesForReport(FStr, Tb, StR, "ViewAllVouchers")
            Dim Report As New Reports.FrmMainReport()
            Report.GetValue(2, Strtitle, "", "", "")
            Report.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Shared by the three number boxes. It allows only digits, plus Enter (13), code 0 and
    ''' Backspace (8).
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtPurNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' Accepts digits (48 to 57), the decimal point (46) and Backspace (8). Every other key, Enter
    ''' included, is discarded.
    ''' </summary>
    Private Sub TxtAmountFrom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmountFrom.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(sender As Object, e As EventArgs) Handles TxtAmountFrom.TextChanged

    End Sub
    ''' <summary>
    ''' Permissions are loaded here rather than in Load, so SetThisFormPermissions sees the current
    ''' PermissionString. The first search runs whether or not BtnShow ends up enabled.
    ''' </summary>
    Private Sub FrmReportOfVouchersReceiptComposite_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Works like the cost center lookup, but opens FrmSearchData in mode "16" for salesmen.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFM As New FrmSearchData
                SFM.Frm = "16"
                SFM.ShowDialog()
                If SFM.NOR <> "0" Then CmbNameSalesman.SelectedValue = SFM.NOR
                CmbNameSalesman.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the search dialog in mode "2" for accounts. Unlike the other two lookups, it does not
    ''' return focus to the combo afterwards.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFM As New FrmSearchData
                SFM.Frm = "2"
                SFM.ShowDialog()
                If SFM.NOR <> "0" Then CmbAccountName.SelectedValue = SFM.NOR
        End Select
    End Sub
End Class
