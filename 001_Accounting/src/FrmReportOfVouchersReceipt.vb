' Builds a filtered, sorted summary of receipt vouchers for the current branch and financial year,
' shows it in a grid with a totals row, and can print it or open a single voucher. On load the
' combo boxes are filled and defaults are set, and when the form is first shown it loads the
' user's permissions and runs the search. FillGridSearch builds the SQL from the filter controls
' into the form-level DataSet Tb, and ADDTotal appends summary rows to it. BTNPRINTED sends that
' same Tb to the report, so printing shows whatever the last search loaded.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Classes
Imports System.Resources
Imports BasicData

Public Class FrmReportOfVouchersReceipt
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmReportOfVouchersReceipt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = CStr(Clsmain.GetSetting("D"))

        FillComboBoxes()
        CmbType.SelectedValue = 0
        ' Index 4 selects the "Order By DateGr" branch in FillGridSearch, so the first search is
        ' sorted by date.
        DUOrder.SelectedIndex = 4
        ' InvID is read here, so a caller must set it before the form loads to prefilter the
        ' search by invoice number.
        TxtPurNo.Text = InvID

    End Sub

    Sub FillComboBoxes()
        Dim Str As String
        Dim tb11 As New DataSet
        Str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=1"
        ' The same tb11 DataSet is passed to all four combo loads, each with its own query.
        Clsmain.filldataset(CmbType, tb11, Str, "1")
        CmbType.SelectedValue = 0

        ' Only branch accounts that already appear as FromAccID on a receipt voucher
        ' (FrmValueVoucher=1) are offered.
        Str = "SELECT AccID,AccName,AccNameEng FROM ViewChartOfAccount where BranchID=" & BranchID & " AND MainOrSub=1 and AccID in (Select FromAccID from AllVouchers where BranchID=" & BranchID & " and FrmValueVoucher=1)"
        Clsmain.filldataset(CmbAccountName, tb11, Str, "1")
        CmbAccountName.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, tb11, Str, "1")
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" position value locks the combo to that cost center, so the user cannot search
        ' other cost centers.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, tb11, Str, "1")
        CmbNameSalesman.SelectedValue = 0
        ' Same locking rule as the cost center: a fixed salesman disables the combo and preselects
        ' it.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        Dim permissionChecker As New ClsPermissions

        ' ProcessCmdKey checks these same Enabled flags, so the F7 and F4 shortcuts follow the
        ' permissions too.
        BtnShow.Enabled = permissionChecker.HasPermission(PermissionString, 264)
        BtnPrint.Enabled = permissionChecker.HasPermission(PermissionString, 265)
    End Sub

    Dim adjuR As String = ""
    ''' <summary>
    ''' Public so the opening code can pass an invoice number that becomes the initial TxtPurNo
    ''' filter.
    ''' </summary>
    Public InvID As String = ""

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function

    Private Sub FillGridSearch()
        Dim FrmPleaseWait As New FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()

        Try
            Dim Str As String = ""
            Dim StrOrder As String = ""
            Dim Itemname As String = ""
            Dim AccName As String = ""
            Dim MDDName As String = ""

            ' Picks the Arabic or English name columns used in the select list and in the
            ' order-by-name option.
            If currentLanguage = "ar-Sa" Then
                Itemname = " ToAccount"
                AccName = " AccName"
                MDDName = " MDDName"
            ElseIf currentLanguage = "en-Us" Then
                Itemname = " ToAccountEng"
                AccName = " AccNameEng"
                MDDName = " MDDNameEng"
            End If
            ' A selected value of 0 means no filter, and the same rule holds for "0" in the other
            ' combos below.
            If CmbType.SelectedValue = 0 Then
            Else
                Str += "  And TypeDoc=" & CmbType.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim SubTreeAccount As String
                Dim TreeAccount As String
                ' The returned string is placed inside an IN list, so detail lines under any cost
                ' center id it contains will match.
                SubTreeAccount = Clsmain.LoadTreeCostCenter(CStr(CmbCostCenter.SelectedValue), "")
                TreeAccount = " And CostCenterID  in (" & SubTreeAccount & ") "
                Str += TreeAccount
            End If

            If TxtPurNo.Text.Trim <> "" Then Str += "  And InvoiceNo=" & Val(TxtPurNo.Text.Trim)

            If CmbNameCustomers.Text <> "" Then Str += "  And  ToAccID in (Select AccID from TreeAccount Where " & AccName & " like N'%' + @CustomerName + '%')"


            ' The filters gathered so far apply to voucher detail lines, so they are wrapped in a
            ' VoucherID subquery on AllVouchersDetails. The filters appended after this point are
            ' added outside the subquery and test the voucher header itself, so this step must
            ' stay at this point in the sequence.
            If Str <> "" Then Str = "  And VoucherID in (Select VoucherID from AllVouchersDetails where VoucherID<>0" & Str & ")"


            If TxtAmountFrom.Text <> "" Then Str += " And VoucherTotal =" & Val(TxtAmountFrom.Text) & " "

            ' An unfilled masked date reads as "/  /", so the date range is applied only when both
            ' dates are entered.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Str += " And DateGr  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            ' If both numbers are given, a BETWEEN range is used; if only the From number is
            ' given, an exact match is used; a To number by itself is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Str += " And VoucherCode  BETWEEN " & Val(TxtFromNo.Text) & " AND " & Val(TxtToNo.Text) & ""
            ElseIf TxtFromNo.Text <> "" Then
                Str += " And VoucherCode  =" & Val(TxtFromNo.Text) & ""
            End If

            If CmbNameSalesman.SelectedValue <> "0" Then Str += "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""


            If CmbAccountName.SelectedValue <> "0" Then Str += "  And FromAccID='" & CmbAccountName.SelectedValue & "'"

            ' The same StrOrder drives both ROW_NUMBER and the final ORDER BY, so Sr numbers rows
            ' in the order they are displayed.
            If DUOrder.SelectedIndex = 0 Then
                StrOrder += " Order By " & Itemname
            ElseIf DUOrder.SelectedIndex = 1 Then
                StrOrder += " ORDER BY VoucherTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrOrder += " Order By VoucherTotal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrOrder += " Order By Cast(VoucherCode as int)"
            ElseIf DUOrder.SelectedIndex = 4 Then
                StrOrder += " Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 5 Then
                StrOrder += " Order By RefDocNo"
            ElseIf DUOrder.SelectedIndex = 6 Then
                StrOrder += " Order By RefDocDate"
            End If
            'WHERE Conditions 
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & StrOrder & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr," + AccName + " as FromAccount,(Select Case when Count(*) >1 then N'" & Clsmain.GetMsg("VoucherMult") & "' else min(ToAccID) end from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.VoucherID=ViewAllVouchers.VoucherID)  as ToAccID, (Select Case when Count(*) >1 then N'" & Clsmain.GetMsg("VoucherMult") & "' else min(" & Itemname & ") end from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.VoucherID=ViewAllVouchers.VoucherID)  as AccName,(Select Case when Count(*) >1 then N'====' else min(" & MDDName & ") end  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.VoucherID=ViewAllVouchers.VoucherID) as MDDName,VoucherDetails,(Select sum(TaxAmountExp) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers.VoucherID) as TaxAmountExp, VoucherTotal,(Select Count(*) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers.VoucherID) as CNO from dbo.ViewAllVouchers where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=1 " & Str & " " & StrOrder & " ", SqlConstring)
            If CmbNameCustomers.Text <> "" Then Ad.SelectCommand.Parameters.AddWithValue("@CustomerName", CmbNameCustomers.Text.Trim)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops rows from repeated searches building up in the shared Tb.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ' ADDTotal must run before MoveRow, so the cursor lands on the new totals row at the
            ' bottom.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' This line is outside the Try block, so it runs whether or not the query succeeded, and
        ' the wait form is closed afterwards.
        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' The last row is selected, which after ADDTotal is the totals row.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Function SumTotal(ByVal T As String)
        Try
            ' Compute returns the sum of the column as an object, and Val turns its text into a
            ' number rounded to 2 places. For example, 100.25 + 49.5 gives 149.75. Any failure,
            ' such as a missing table, returns 0.
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    Private Sub ADDTotal()

        Try
            Dim ROW As DataRow
            ROW = Tb.Tables("ViewAllVouchers").NewRow
            ROW("ToAccID") = "========="
            ROW("AccName") = "================"
            ROW("DateGr") = "======="
            ROW("MDDName") = "======="
            ROW("VoucherDetails") = "================"
            ROW("FromAccount") = "=========="
            ROW("VoucherTotal") = 0
            ROW("VoucherCode") = 0
            ROW("TaxAmountExp") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(ROW)
            ROW = Tb.Tables("ViewAllVouchers").NewRow
            ' The totals row leaves VoucherCode empty, so the double-click handler ignores it.
            ROW("AccName") = Clsmain.GetMsg("TotalN")
            ROW("VoucherTotal") = SumTotal("VoucherTotal")
            ROW("TaxAmountExp") = SumTotal("TaxAmountExp")
            Tb.Tables("ViewAllVouchers").Rows.Add(ROW)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' If a button is disabled, Exit Function skips the remaining key checks for that
        ' keystroke.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = (Keys.Escape) Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Rows without a VoucherCode, such as the totals row, do not open a form.
        If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString <> "" Then
            ' CNO is the number of detail lines. Exactly one line opens the single-voucher form,
            ' and any other count opens the composite form.
            If Val(DGVINVOICE.CurrentRow.Cells("CNO").Value.ToString) = 1 Then
                Dim frminv As New FrmReceiptVouchers()
                If Clsmain.GetSizeWForm("Vou") <> "0" Then frminv.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                ' GetInvoiceRef converts the displayed voucher code into the reference the opened
                ' form uses to load the voucher.
                frminv.GetTypeAddj(0, CStr(Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString)))
                frminv.MdiParent = Me.MdiParent
                frminv.Show()
            Else
                Dim frminv As New FrmReceiptVouchersComposite()
                If Clsmain.GetSizeWForm("Vou") <> "0" Then frminv.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                frminv.GetTypeAddj(0, CStr(Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString)))
                frminv.MdiParent = Me.MdiParent
                frminv.Show()
            End If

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
    Public Function BTNPRINTED()

        Try
            Dim Str As String
            Dim Path As String = ""
            Dim Title As String = ""
            Str = ""

            ' The report file and title are chosen by language. The title includes the current
            ' date range text, even if that range was not used in the last search.
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\ReportOfPaymentVouchers.rpt"
                Title = " كشف سندات القبض تجميعي  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\ReportOfPaymentVouchersEng.rpt"
                Title = "Report Reciept Vouchers Summary From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim RP As New Reports.ClsReport()
            ' Str is empty here, and the grid's DataSet Tb is passed directly, including the
            ' separator and totals rows.
            RP.SetvaluesForReport(Str, Tb, Path, "ViewAllVouchers")
            Dim FRMO As New Reports.FrmMainReport
            FRMO.GetValue(2, Title, "", "", "")
            FRMO.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtPurNo.KeyPress
        ' Enter (13), NUL (0), backspace (8) and digits are allowed, and any other key is
        ' rejected.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not (IsNumeric(e.KeyChar))
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmountFrom.KeyPress
        ' Digits, '.' (46) and backspace (8) are allowed in the amount, and any other key,
        ' including Enter, is rejected.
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

    Private Sub FrmReportOfVouchersReceipt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string is read for the logged-in user and branch before the buttons are
        ' set. Load has already filled the combos by the time this handler runs.
        PermissionString = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID))
        SetThisFormPermissions()

        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' On Error Resume Next lets any error in the lookup dialog pass without interrupting the
        ' user.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmСonversion As New FrmSearchData
                FrmСonversion.Frm = "1"
                FrmСonversion.ShowDialog()
                ' A NOR of "0" means nothing was picked in the lookup, so the current selection is
                ' kept.
                If FrmСonversion.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmСonversion.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmСonversion As New FrmSearchData
                ' The same Ctrl-key lookup pattern is used, with a different Frm code for this
                ' combo.
                FrmСonversion.Frm = "16"
                FrmСonversion.ShowDialog()
                If FrmСonversion.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FrmСonversion.NOR
                End If

                CmbNameSalesman.Focus()
        End Select

    End Sub
    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmСonversion As New FrmSearchData
                FrmСonversion.Frm = "2"
                FrmСonversion.ShowDialog()
                ' Unlike the other two lookups, focus is not returned to the combo afterwards.
                If FrmСonversion.NOR <> "0" Then
                    CmbAccountName.SelectedValue = FrmСonversion.NOR
                End If
        End Select
    End Sub

End Class
