' Builds a filtered, ordered list of voucher rows from the ViewAllVouchers_VouchersDetails view
' for the current branch and financial period, shows it in a grid with a totals row, and can print
' it or open a single voucher. Load fills the filter combos and the default date. Shown then loads
' the user's permission string, enables the Show and Print buttons from it, and runs the first
' search. FillGridSearch is the only method that fills the shared Tb DataSet; printing and the
' double-click drill-down both use what it left there.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports Reports
Public Class FrmReportOfDopsitBankComposite
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' Filled into the "ViewAllVouchers" table by FillGridSearch, then extended by ADDTotal, summed
    ''' by SumTotal and passed whole to the report in BTNPRINTED.
    ''' </summary>
    Private Tb As New DataSet
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    Private adjuR As String = ""

    ''' <summary>
    ''' Load runs before Shown, so the combos and date exist before the first search. Order index 4
    ''' makes that search sort by DateGr.
    ''' </summary>
    Private Sub FrmReportOfDopsitBankComposite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        Me.CmbTypeStatus.SelectedValue = 0
        Me.DUOrder.SelectedIndex = 4


    End Sub

    ''' <summary>
    ''' Each combo is set to value 0 after filling, and FillGridSearch treats "0" as "no filter" for
    ''' that field.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Str As String
        Dim DT As DataSet
        DT = New DataSet
        Str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=12"
        Clsmain.filldataset(CmbTypeStatus, DT, Str, "1")
        Me.CmbTypeStatus.SelectedValue = 0

        Str = "SELECT MAccID,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbAccountName, DT, Str, "1")
        Me.CmbAccountName.SelectedValue = 0
        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, DT, Str, "1")
        Me.CmbNameSalesman.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, DT, Str, "1")
        Me.CmbCostCenter.SelectedValue = 0
        ' When the user's position fixes a cost center or salesman, the combo is locked to it, so
        ' every search is limited to that value.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim clsPerm As New ClsPermissions

        ' These two flags also gate the F7 and F4 keys in ProcessCmdKey, not just the button
        ' clicks.
        BtnShow.Enabled = clsPerm.HasPermission(PermissionString, 778)
        BtnPrint.Enabled = clsPerm.HasPermission(PermissionString, 779)
    End Sub
    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim frmProgBar As New FrmPleaseWait
        frmProgBar.Show()
        Application.DoEvents()
        Try
            Dim Str As String = ""
            Dim OrderStr As String = ""
            Dim Sel1 As String = ""
            Dim Sel2 As String = ""
            Dim Sel3 As String = ""
            Dim Params As New List(Of SqlParameter)
            ' The language picks Arabic or English account-name columns. Sel1 also drives the
            ' customer filter and the name sort.
            If currentLanguage = "ar-Sa" Then
                Sel1 = " ToAccount"
                Sel2 = " FromAccount"
                Sel3 = " (Select MDDName from MainDataDefault where MDDValueNo=ViewAllVouchers_VouchersDetails.StatsPay and MDDFrmValue=12)"

            ElseIf currentLanguage = "en-Us" Then
                Sel1 = " ToAccountEng"
                Sel2 = " FromAccountEng"
                Sel3 = " (Select MDDNameEng from MainDataDefault where MDDValueNo=ViewAllVouchers_VouchersDetails.StatsPay and MDDFrmValue=12)"

            End If

            ' The date filter applies only when neither masked box shows the empty mask "/  /".
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Str = Str & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim S, S2 As String
                Dim OutS As String = ""
                Dim TxtCostCenter As String = CmbCostCenter.SelectedValue
                ' The string returned for the chosen cost center is placed inside IN (...), so it
                ' must be valid list content for that clause.
                S = Clsmain.LoadTreeCostCenter(TxtCostCenter, OutS)
                S2 = " And CostCenterID  in (" & S & ") "

                Str += S2
            End If

            ' Both amount bounds are required, and Val reads the leading number, so "12.5x"
            ' becomes 12.5.
            If TxtAmountFrom.Text <> "" And TxtAmountTo.Text <> "" Then
                Str = Str & " And VoucherAmount  BETWEEN " & Val(TxtAmountFrom.Text) & " AND " & Val(TxtAmountTo.Text) & ""
            End If
            ' With both numbers a range is used; with only From an exact match is used; To alone
            ' is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Str = Str & " And VoucherCode  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlParameter("@FromNo", Val(TxtFromNo.Text)))
                Params.Add(New SqlParameter("@ToNo", Val(TxtToNo.Text)))
            ElseIf TxtFromNo.Text <> "" Then
                Str = Str & " And VoucherCode  =@FromNo"
                Params.Add(New SqlParameter("@FromNo", Val(TxtFromNo.Text)))
            End If
            If CmbAccountName.SelectedValue = "0" Then
            Else
                Str = Str & "  And FromAccID=" & "'" & Me.CmbAccountName.SelectedValue & "'" & ""
            End If

            If CmbTypeStatus.SelectedValue = 0 Then
            Else
                Str = Str & "  And StatsPay=" & "'" & Me.CmbTypeStatus.SelectedValue & "'" & ""
            End If
            ' The typed customer text is wrapped in % so any account name containing it matches.
            If Me.CmbNameCustomers.Text = "" Then
            Else
                Str = Str & "  And " & Sel1 & " like @CustomerName"
                Params.Add(New SqlParameter("@CustomerName", "%" & Me.CmbNameCustomers.Text.Trim & "%"))
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                Str = Str & "  And SalesManCode= " & Me.CmbNameSalesman.SelectedValue & ""
            End If

            ' The same ORDER BY text is used inside ROW_NUMBER() and at the end of the query, so
            ' Sr follows the displayed order. For example, index 1 gives Sr 1 to the largest
            ' amount.
            If DUOrder.SelectedIndex = 0 Then
                OrderStr = OrderStr & " Order By " & Sel1
            ElseIf DUOrder.SelectedIndex = 1 Then
                OrderStr = OrderStr & " ORDER BY VoucherAmount DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                OrderStr = OrderStr & " Order By VoucherAmount ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                OrderStr = OrderStr & " Order By Cast(VoucherCode as int)"
            ElseIf DUOrder.SelectedIndex = 4 Then
                OrderStr = OrderStr & " Order By DateGr"
            End If

            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(" & OrderStr & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr," & Sel2 & " as FromAccount,ToAccID," & Sel1 & " as AccName ," & Sel3 & " as MDDName,VoucherDescriptions as VoucherDetails,VoucherAmount as VoucherTotal from dbo.ViewAllVouchers_VouchersDetails where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=4" & Str & " " & OrderStr & " ", SqlConstring)
            For Each P As SqlParameter In Params
                Ad.SelectCommand.Parameters.Add(P)
            Next
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated search from adding to the previous rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = (Tb.Tables("ViewAllVouchers"))

            ' The totals are added before MoveRow so the selected last row is the total row.
            ADDTotal()
            MoveRow()

        Catch ex As Exception

        End Try

        Clsmain.DBOperation()
        ' Because exceptions inside the Try are swallowed, the wait form is closed even when the
        ' search fails.
        frmProgBar.Close()
    End Sub
    Private Sub MoveRow()
        Try
            ' Selects the VoucherCode cell of the last row, which after ADDTotal is the total row.
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("VoucherCode", DGVINVOICE.Rows.Count - 1)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sums column T over every row currently in the table and rounds it to 2 places. Any failure,
    ''' such as a missing table, yields 0. For example, 100.4 and 50.35 give 150.75.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim S As Object
        Try
            S = Math.Round(Val(Me.Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            S = 0
        End Try
        Return S
    End Function
    ''' <summary>
    ''' Adds a separator row whose VoucherTotal is 0 so it does not change the sum, then a total
    ''' row. SumTotal runs before the total row exists, so the total does not count itself. Both
    ''' rows leave VoucherCode null.
    ''' </summary>
    Private Sub ADDTotal()
        Dim Newvalues As DataRow

        Try
            Newvalues = Tb.Tables("ViewAllVouchers").NewRow
            Newvalues.Item("ToAccID") = "========="
            Newvalues.Item("AccName") = "================"
            Newvalues.Item("DateGr") = "======="
            Newvalues.Item("MDDName") = "======="
            Newvalues.Item("VoucherDetails") = "================"
            Newvalues.Item("FromAccount") = "=========="
            Newvalues.Item("VoucherTotal") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(Newvalues)

            Newvalues = Tb.Tables("ViewAllVouchers").NewRow
            Newvalues.Item("AccName") = Clsmain.GetMsg("TotalN")
            Newvalues.Item("VoucherTotal") = SumTotal("VoucherTotal")
            Tb.Tables("ViewAllVouchers").Rows.Add(Newvalues)

        Catch ex As Exception

        End Try


    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, but only while the matching button is enabled. Escape closes the
    ''' form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.F7) Then
            If BtnShow.Enabled Then
                FillGridSearch()
            Else

            End If
        End If
        If (keyData = Keys.F4) Then

            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function


    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' DBNull.ToString is "", so the separator and total rows, which have no VoucherCode, open
        ' nothing.
        If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString <> "" Then
            Dim F As New FrmBankDeposits
            ' A stored width other than "0" overrides the voucher form's default width.
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                F.Width = Clsmain.GetSizeWForm("Vou")
            End If
            ' Opens the voucher through the reference found from the clicked VoucherCode, as a
            ' sibling in the same MDI parent.
            F.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString))
            F.MdiParent = Me.MdiParent
            F.Show()
        End If
    End Sub

    ''' <summary>
    ''' Having this handler keeps the grid from showing its default data-error dialog.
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

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the report file and subtitle by language and sends the current Tb, including the
    ''' separator and total rows, to the report form.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim PrintAll As String = ""
            Dim ReportsPath As String = ""
            Dim SubHead As String = ""

            If currentLanguage = "ar-Sa" Then

                ReportsPath = Application.StartupPath & "\ReportOfBankDeposits.rpt"
                SubHead = "كشف الايداعات البنكية   من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportsPath = Application.StartupPath & "\ReportOfBankDepositsEng.rpt"
                SubHead = "Report Of Bank Deposits  From Date : " & DTFrom.Text & " To From : " & DTTo.Text & ""
            End If

            Dim clsrep As New ClsReport

            clsrep.SetvaluesForReport(PrintAll, Tb, ReportsPath, "ViewAllVouchers")
            Dim frm As New FrmMainReport
            frm.GetValue(2, SubHead, "", "", "")
            frm.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The voucher-number boxes accept only digits, Enter (13), backspace (8) and character 0.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress

        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso (Not IsNumeric(e.KeyChar)) Then

            e.Handled = True

        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub
    Private Sub TxtAmountFrom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmountTo.KeyPress, TxtAmountFrom.KeyPress

        ' The amount boxes accept digits, '.', and backspace. Val later reads only the leading
        ' number.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub FrmReportOfDopsitBankComposite_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' PermissionString must be loaded before SetThisFormPermissions reads it. The search then
        ' fills the grid using the Load defaults.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()

    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp

        On Error Resume Next

        ' Pressing Ctrl opens the search dialog. A returned NOR other than "0" becomes the
        ' selected salesman.
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim Sr As New FrmSearchData
                Sr.Frm = "26"
                Sr.ShowDialog()
                If Sr.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = Sr.NOR
                Else

                End If


        End Select

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub
End Class
