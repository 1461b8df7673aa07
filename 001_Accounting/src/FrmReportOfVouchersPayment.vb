''' <summary>
''' Builds a filtered, sortable report of payment vouchers (FrmValueVoucher=0) for the current
''' branch and financial period, shows it in a grid, and can print it or open one voucher. On load
''' the combo boxes are filled and defaults are set. When the form is first shown, the permission
''' string is read, the Show and Print buttons are enabled to match, and a first search runs.
''' FillGridSearch turns the filter controls into a WHERE clause and an ORDER BY, refills the shared
''' DataSet Tb, and appends a separator row and a totals row. Printing and double-click both read
''' that same table, so they reflect the last search. F7, F4 and Escape repeat Show, Print and Exit,
''' with F7 and F4 acting only while their buttons are enabled.
''' </summary>
Public Class FrmReportOfVouchersPayment
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single result table "ViewAllVouchers". It is cleared and refilled on every search
    ''' and is the source for both the grid and the printed report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfVouchersPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The start date comes from saved setting "D". The combo values below are assigned only
        ' after FillComboBoxes has filled the lists.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbType.SelectedValue = 0
        ' Index 4 falls to the Else branch of the ordering choice in FillGridSearch, so the
        ' default sort is by DateGr.
        DUOrder.SelectedIndex = 4
 
    End Sub

    Public Sub FillComboBoxes()
        Dim SqlSearchStr As String

        'CurrencysType
        Dim DtCurrencysType As New DataSet
        ' FillGridSearch treats a selected type value of 0 as no TypeDoc filter.
        SqlSearchStr = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=1"
        Clsmain.filldataset(CmbType, DtCurrencysType, SqlSearchStr, "1")
        CmbType.SelectedValue = 0

        Dim DtAccountsName As New DataSet
        ' Only sub accounts (MainOrSub=1) of this branch that already appear as FromAccID on a
        ' payment voucher are offered.
        SqlSearchStr = "SELECT AccID,AccName,AccNameEng FROM ViewChartOfAccount where BranchID=" & BranchID & " AND MainOrSub=1 and AccID in (Select FromAccID from AllVouchers where BranchID=" & BranchID & " and FrmValueVoucher=0)"
        Clsmain.filldataset(CmbAccountName, DtAccountsName, SqlSearchStr, "1")
        CmbAccountName.SelectedValue = 0


        'CostCenter
        Dim DTT As New DataSet
        ' Cost centers are MainData rows with MFrmValue=5 for this branch.
        SqlSearchStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, DTT, SqlSearchStr, "1")
        CmbCostCenter.SelectedValue = 0
        ' When the user is bound to a cost center, the combo is locked to it, so every search is
        ' limited to that center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        Dim PerClass As New Classes.ClsPermissions

        ' The F7 and F4 shortcuts test these same Enabled flags.
        BtnShow.Enabled = PerClass.HasPermission(PermissionString, 266)
        BtnPrint.Enabled = PerClass.HasPermission(PermissionString, 267)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function


    Private Sub FillGridSearch()
        Dim PleaseWait As New Classes.FrmPleaseWait()
        ' DoEvents lets the wait window paint before the blocking query runs.
        PleaseWait.Show() : System.Windows.Forms.Application.DoEvents()
        Try
            Dim StrWhere As String = "", sqlC As String = "", NameF As String = "", MDDNameF As String = "", ToAccF As String = ""
            Dim Params As New List(Of SqlClient.SqlParameter)
            'AccointName
            'MDD
            If currentLanguage = "ar-Sa" Then
                NameF = " AccName"
                MDDNameF = " MDDName"
                ToAccF = " ToAccount"

            ElseIf currentLanguage = "en-Us" Then
                NameF = " AccNameEng"
                MDDNameF = " MDDNameEng"
                ToAccF = " ToAccountEng"
            End If
            'TypeDOc
            If CmbType.SelectedValue = 0 Then
            Else
                StrWhere += "  And TypeDoc=" & CmbType.SelectedValue & ""
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else

                ' The selected center is expanded by LoadTreeCostCenter into an ID list for IN, so
                ' the filter covers every center in the list it returns.
                Dim TreeCostCenterIDs As String = Clsmain.LoadTreeCostCenter(CStr(CmbCostCenter.SelectedValue), "")

                Dim CostCenterIDString As String = " And CostCenterID  in (" & TreeCostCenterIDs & ") "

                StrWhere &= CostCenterIDString

            End If


            If TxtPurNo.Text.Trim <> "" Then
                StrWhere += "  And InvoiceNo=@InvoiceNo"
                ' TxtFromNo_KeyPress limits typing in this box to digits, which CDec then
                ' converts.
                Params.Add(New SqlClient.SqlParameter("@InvoiceNo", CDec(TxtPurNo.Text.Trim)))
            End If 
            If CmbNameCustomers.Text <> "" Then
                ' Matches any account whose localized name contains the typed text. For example,
                ' 'ma' matches any name containing 'ma'.
                StrWhere += "  And ToAccID in (Select AccID from TreeAccount Where " & NameF & " like N'%' + @CustomerName + N'%')"
                Params.Add(New SqlClient.SqlParameter("@CustomerName", CmbNameCustomers.Text.Trim))
            End If
            If StrWhere <> "" Then
                ' If only type 3 is chosen, the clause becomes " And VoucherID in (Select
                ' VoucherID from AllVouchersDetails where VoucherID<>0  And TypeDoc=3)". A voucher
                ' is therefore kept when any one of its detail rows matches. VoucherID<>0 gives
                ' the following ANDs something to attach to.
                StrWhere = "  And VoucherID in (Select VoucherID from AllVouchersDetails where VoucherID<>0" & StrWhere & ")"
            End If

            If TxtAmountFrom.Text <> "" And TxtAmountTo.Text <> "" Then
                ' Applies only when both ends are filled. Val reads the leading numeric text, e.g.
                ' '12.5' gives 12.5, and the result is written into the SQL text.
                StrWhere += " And VoucherTotal  BETWEEN " & Val(TxtAmountFrom.Text) & " AND " & Val(TxtAmountTo.Text) & ""
            End If


            ' '/  /' is the text of an empty masked date box, so the range applies only when both
            ' dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                StrWhere += " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlClient.SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlClient.SqlParameter("@DateTo", DTTo.Text))
            End If

            ' Both numbers give a range, and only a From number gives an exact match. A To number
            ' on its own is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                StrWhere += " And VoucherCode  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlClient.SqlParameter("@FromNo", CDec(TxtFromNo.Text)))
                Params.Add(New SqlClient.SqlParameter("@ToNo", CDec(TxtToNo.Text)))
            ElseIf TxtFromNo.Text <> "" Then
                StrWhere += " And VoucherCode  =@FromNo"
                Params.Add(New SqlClient.SqlParameter("@FromNo", CDec(TxtFromNo.Text)))
            End If
            ' The account filter tests the header's FromAccID and sits outside the detail
            ' subquery.
            If CmbAccountName.SelectedValue <> "0" Then
                StrWhere += "  And FromAccID=@FromAccID"
                Params.Add(New SqlClient.SqlParameter("@FromAccID", CStr(CmbAccountName.SelectedValue)))
            End If

            '============================= End Search
            If DUOrder.SelectedIndex = 0 Then
                sqlC += " Order By " & NameF
            ElseIf DUOrder.SelectedIndex = 1 Then
                sqlC += " ORDER BY VoucherTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                sqlC += " Order By VoucherTotal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                ' Casting to int sorts codes numerically, so 9 comes before 10, whereas text order
                ' would put '10' first.
                sqlC += " Order By Cast(VoucherCode as int)"
            Else
                sqlC += " Order By DateGr"
            End If

            ' For each voucher, ToAccID, AccName and MDDName show the single detail value when
            ' there is one detail row, otherwise a marker message ('====' for the type).
            ' TaxAmountExp sums the detail tax, and CNO counts the detail rows, which the
            ' double-click handler uses to choose a form.
            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & sqlC & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr," & NameF & "  as FromAccount,(Select Case when Count(*) >1 then N'" & Clsmain.GetMsg("VoucherMult") & "' else min(ToAccID) end from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.VoucherID=ViewAllVouchers.VoucherID)  as ToAccID, (Select Case when Count(*) >1 then N'" & Clsmain.GetMsg("VoucherMult") & "' else min(" & ToAccF & " ) end from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.VoucherID=ViewAllVouchers.VoucherID)  as AccName,(Select Case when Count(*) >1 then N'====' else min(" & MDDNameF & " ) end  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.VoucherID=ViewAllVouchers.VoucherID) as MDDName,VoucherDetails,(Select sum(TaxAmountExp) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers.VoucherID) as TaxAmountExp, VoucherTotal,(Select Count(*) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers.VoucherID) as CNO from dbo.ViewAllVouchers where BranchID =" & BranchID & " And FinancialID= " & ModAccounting.FinancialID & "  And FrmValueVoucher=0 " & StrWhere & " " & sqlC & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing keeps the same table object that the grid and report use, so only its rows
            ' are replaced.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ' Totals are added after binding, and MoveRow then selects the last row, which is the
            ' totals row when ADDTotal succeeds.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after the Try whether or not the search failed, and the wait window is closed in
        ' either case.
        Clsmain.DBOperation()
        PleaseWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moving to the last row brings the totals into view.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Function SumTotal(ByVal T As String)
        Try
            ' Compute on a table with no amounts returns null, whose empty text Val turns into 0.
            ' For example, vouchers of 100.25 and 50.10 give 150.35.
            Return Math.Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim row As DataRow
            ' The separator row puts '=' text in the text columns and 0 in the numeric ones, so it
            ' adds nothing to the sums taken next.
            row = Tb.Tables("ViewAllVouchers").NewRow
            row("ToAccID") = "========="
            row("AccName") = "================"
            row("DateGr") = "======="
            row("MDDName") = "======="
            row("VoucherDetails") = "================"
            row("FromAccount") = "=========="
            row("VoucherTotal") = 0
            row("VoucherCode") = 0
            row("TaxAmountExp") = 0


            Tb.Tables("ViewAllVouchers").Rows.Add(row)

            ' The totals row is built after the separator and has no VoucherCode.
            row = Tb.Tables("ViewAllVouchers").NewRow
            row("AccName") = Clsmain.GetMsg("TotalN")
            row("VoucherTotal") = SumTotal("VoucherTotal")
            row("TaxAmountExp") = SumTotal("TaxAmountExp")
            Tb.Tables("ViewAllVouchers").Rows.Add(row)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
       ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' These shortcuts are checked before the focused control handles the key.
        If (keyData = Keys.F7) Then
            If (BtnShow.Enabled) Then
                Me.FillGridSearch()
            Else
            End If

        End If

        If (keyData = Keys.F4) Then
            If (BtnPrint.Enabled) Then
                BTNPRINTED()
            Else
            End If
        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The totals row has an empty VoucherCode, so double-clicking it does nothing.
            If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString = "" Then
                Exit Sub
            End If
            ' A CNO of 1 opens the single-line payment voucher form, and any other count opens the
            ' composite form. Both receive the reference GetInvoiceRef returns for the voucher
            ' code and share this form's MDI parent.
            If Val(DGVINVOICE.CurrentRow.Cells("CNO").Value.ToString) = 1 Then
                Dim FrmD As New FrmPaymentVouchers
                ' Width comes from the "Vou" setting unless that setting is "0".
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    FrmD.Width = Clsmain.GetSizeWForm("Vou")
                End If
                FrmD.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString()))
                FrmD.MdiParent = Me.MdiParent
                FrmD.Show()
            Else
                Dim FrmD As New FrmPaymentVouchersComposite

                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    FrmD.Width = Clsmain.GetSizeWForm("Vou")
                End If
                FrmD.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString()))
                FrmD.MdiParent = Me.MdiParent
                FrmD.Show()

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    Function BTNPRINTED()
        Try

            Dim WPara As String = "", ReportRSRC As String = "", Heading As String = ""

            If currentLanguage = "ar-Sa" Then
                ' The report file and heading are chosen by language. The heading repeats the date
                ' boxes even when the last search applied no date filter.
                ReportRSRC = Application.StartupPath & "\ReportOfPaymentVouchers.rpt"
                Heading = " كشف سندات الصرف تجميعي من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportRSRC = Application.StartupPath & "\ReportOfPaymentVouchersEng.rpt"
                Heading = "Report Payment Vouchers Summary From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim RptCLS As New Reports.ClsReport

            ' Prints the rows currently in Tb, including the separator and totals rows, with an
            ' empty parameter string.
            RptCLS.SetvaluesForReport(WPara, Tb, ReportRSRC, "ViewAllVouchers")
            Dim Rptfrm As New Reports.FrmMainReport

            Rptfrm.GetValue(2, Heading, "", "", "")
            Rptfrm.Show()
        Catch ex As Exception
        End Try

    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtPurNo.KeyPress, TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows Enter (13), NUL (0), Backspace (8) and characters IsNumeric accepts. Every other
        ' key is discarded.
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso (Not IsNumeric(e.KeyChar)) Then
            e.Handled = True

        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtAmountFrom.KeyPress, TxtAmountTo.KeyPress
        ' Allows digits (48–57), the decimal point (46) and Backspace (8). A second point is also
        ' accepted, and Val stops reading there, so '1.2.3' becomes 1.2.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub TxtAmountFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmountFrom.TextChanged

    End Sub

    Private Sub FrmReportOfVouchersPayment_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Reads this user's permission string for the branch into the shared PermissionString,
        ' which SetThisFormPermissions then tests.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        ' The first search uses the Load defaults, namely the start date from settings and date
        ' ordering.
        Call FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Pressing Ctrl opens the lookup with Frm "1". A returned NOR other than "0" becomes the
        ' selected cost center, and any error along the way is skipped.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim K As New BasicData.FrmSearchData
                K.Frm = "1"
                K.ShowDialog()
                If K.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = K.NOR
                End If
                CmbCostCenter.Focus()
            Case Else
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub TxtToNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtToNo.TextChanged

    End Sub

    Private Sub CmbAccountName_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles CmbAccountName.KeyPress

    End Sub
    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Same lookup pattern for accounts with Frm "2", but focus is not returned to the combo
        ' afterwards.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim K As New BasicData.FrmSearchData
                K.Frm = "2"
                K.ShowDialog()
                If K.NOR <> "0" Then
                    CmbAccountName.SelectedValue = K.NOR
                End If
            Case Else
        End Select
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountName.SelectedIndexChanged

    End Sub


End Class
