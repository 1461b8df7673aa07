' Lists payment vouchers (FrmValueVoucher=0) for the current branch and financial year in a grid,
' filtered by criteria the user enters, and prints the same rows through a report. Load fills the
' from-date and the filter combos, and Shown loads the user's permissions and then runs the first
' search. FillGridSearch builds a WHERE fragment and an ORDER BY, refills the shared DataSet Tb
' and binds it. ADDTotal then appends a separator row and a totals row, and MoveRow selects the
' last row. Printing reuses Tb as it stands, so the report shows the last search, totals rows
' included.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Public Class FrmReportOfVouchersPaymentComposite
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the "ViewAllVouchers" table shared by the grid, SumTotal, ADDTotal and the report;
    ''' each search clears and refills it.
    ''' </summary>
    Private Tb As New DataSet
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfVouchersPaymentComposite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' DUOrder index 4 falls through to the Else branch in FillGridSearch, so the default order
        ' is by DateGr.
        CmbType.SelectedValue = 0
        DUOrder.SelectedIndex = 4

    End Sub
    ''' <summary>
    ''' Each combo is bound to a value column plus Arabic and English name columns. The account list
    ''' offers only accounts that already appear as FromAccID on vouchers with FrmValueVoucher=0,
    ''' which is the same voucher filter the report query uses.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Da As DataSet
        Dim sql As String
        Dim Tabb As New DataSet
        sql = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=1"
        Clsmain.filldataset(CmbType, Tabb, sql, "1")
        CmbType.SelectedValue = 0

        Da = New DataSet
        sql = "SELECT AccID,AccName,AccNameEng FROM ViewChartOfAccount where BranchID=" & BranchID & " AND MainOrSub=1 and AccID in (Select FromAccID from AllVouchers where BranchID=" & BranchID & " and FrmValueVoucher=0)"
        Clsmain.filldataset(CmbAccountName, Da, sql, "1")
        CmbAccountName.SelectedValue = 0

        Dim DaD As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, DaD, sql, "1")
        CmbCostCenter.SelectedValue = 0
        ' When a cost center is fixed for this point of sale, the combo is locked to it, so every
        ' search stays limited to that center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' Must run after PermissionString is loaded in Shown; ProcessCmdKey checks these Enabled
    ''' flags, so F7 and F4 follow the same permissions.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim JSONValStr As String
        Dim PermissionClass As New ClsPermissions
        JSONValStr = PermissionString

        BtnShow.Enabled = PermissionClass.HasPermission(JSONValStr, Classes.ClsPermissions.Permissions.ShowReportPayments)
        BtnPrint.Enabled = PermissionClass.HasPermission(JSONValStr, Classes.ClsPermissions.Permissions.PrintReportPayments)
    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim Addj, Addjo, AddjN, AddjNe, MDDNameAccTypeNew As String
        Dim DUOrd As String = ""
        Dim PleaseWait As New FrmPleaseWait()
        PleaseWait.Show()
        Application.DoEvents()
        Try
            Addj = ""
            Addjo = ""
            AddjN = ""
            AddjNe = ""
            MDDNameAccTypeNew = ""
            Dim SqlParams As New List(Of SqlParameter)
            ' The language picks which name columns fill FromAccount, AccName and MDDName in the
            ' result.
            If currentLanguage = "ar-Sa" Then
                AddjN = " ToAccount"
                AddjNe = " FromAccount"
                MDDNameAccTypeNew = " MDDName"
            ElseIf currentLanguage = "en-Us" Then
                AddjN = " ToAccountEng"
                AddjNe = " FromAccountEng"
                MDDNameAccTypeNew = " MDDNameEng"
            End If


            ' The amount range is applied only when both bounds are filled; Val reads "1.2.3" as
            ' 1.2 because it stops at the second dot.
            If (TxtAmountFrom.Text <> "" And TxtAmountTo.Text <> "") Then
                Addj = " And VoucherAmount  BETWEEN " & Val(TxtAmountFrom.Text) & " AND " & Val(TxtAmountTo.Text) & ""
            End If
            ' An empty date box trims to "/  /", so the date range applies only when both dates
            ' are entered.
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Addj = Addj & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                SqlParams.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                SqlParams.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            ' Both numbers give a range and only From gives an exact match. Only To adds no
            ' voucher-number filter at all.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Addj = Addj & " And VoucherCode  BETWEEN @FromNo AND @ToNo"
                SqlParams.Add(New SqlParameter("@FromNo", Val(TxtFromNo.Text)))
                SqlParams.Add(New SqlParameter("@ToNo", Val(TxtToNo.Text)))
            ElseIf TxtFromNo.Text <> "" Then
                Addj = Addj & " And VoucherCode  =@FromNo"
                SqlParams.Add(New SqlParameter("@FromNo", Val(TxtFromNo.Text)))
            End If

            ' "0" is the unselected value, meaning all accounts.
            If CmbAccountName.SelectedValue = "0" Then

            Else
                Addj = Addj & "  And FromAccID='" & CmbAccountName.SelectedValue & "'"
            End If

            If CmbType.SelectedValue = 0 Then

            Else
                Addj = Addj & "  And TypeDoc='" & CmbType.SelectedValue & "'"
            End If

            ' The typed text is matched as a substring of both the Arabic and English to-account
            ' names, so a name in either language finds the voucher.
            If CmbNameCustomers.Text = "" Then
            Else
                Addj = Addj & "  And (ToAccount like @CustName OR ToAccountEng like @CustName)"
                SqlParams.Add(New SqlParameter("@CustName", "%" & CmbNameCustomers.Text.Trim & "%"))
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else

                Dim myCostCenter As String = CmbCostCenter.SelectedValue
                Dim codeCu As String
                ' The string returned here is placed inside IN (...), so it must be a
                ' comma-separated list of cost center IDs.
                codeCu = Clsmain.LoadTreeCostCenter(myCostCenter, "")
                Dim AddjCostCenter As String = " And CostCenterID  in (" + codeCu + ") "
                Addj += AddjCostCenter
            End If

            If TxtPurNo.Text.Trim() <> "" Then
                Addj = Addj & "  And InvoiceNo=@InvoiceNo"
                SqlParams.Add(New SqlParameter("@InvoiceNo", Val(TxtPurNo.Text.Trim())))
            End If
            ' Index 0 sorts by the to-account name in the current language, 1 by amount
            ' descending, 2 by amount ascending, 3 by voucher code cast to int (so 10 follows 9),
            ' and any other index sorts by date.
            If DUOrder.SelectedIndex = 0 Then
                DUOrd = DUOrd & " Order By " & AddjN
            ElseIf DUOrder.SelectedIndex = 1 Then
                DUOrd = DUOrd & " ORDER BY VoucherAmount  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                DUOrd = DUOrd & " Order By VoucherAmount ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                DUOrd = DUOrd & " Order By Cast(VoucherCode as int)"
            Else
                DUOrd = DUOrd & " Order By DateGr"
            End If

            ' The same ORDER BY is used inside ROW_NUMBER and at the end, so Sr counts 1..n in the
            ' displayed order. CNO counts each voucher's detail lines through a correlated
            ' subquery.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & DUOrd & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr," & AddjNe & " as FromAccount,ToAccID," & AddjN & " as AccName," + MDDNameAccTypeNew + " as MDDName,VoucherDescriptions as VoucherDetails,TaxAmountExp,VoucherAmount as VoucherTotal,(Select Count(*) from AllVouchersDetails where  AllVouchersDetails.VoucherID=ViewAllVouchers_VouchersDetails.VoucherID) as CNO from dbo.ViewAllVouchers_VouchersDetails where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=0 " & Addj & " " & DUOrd & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(SqlParams.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first keeps repeated searches from piling rows onto the previous result.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ' Totals are added after binding, so they show in the grid, and they are added before
            ' MoveRow so the selection lands on them.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Call Clsmain.DBOperation()
        PleaseWait.Close()
    End Sub
    ''' <summary>
    ''' After ADDTotal the last row is the totals row, so selecting it scrolls the grid to the
    ''' totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Compute returns DBNull on an empty table, which ToString turns into "" and Val into 0; on
    ''' any error the result is also 0. The sum is rounded to two places, so 1250.456 becomes
    ''' 1250.46.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a separator row of "=" strings, then a totals row labelled through GetMsg("TotalN").
    ''' The separator's VoucherTotal of 0 is already in the table when the sums run but adds
    ''' nothing: vouchers of 100 and 250.5 total 350.5.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim MyRow As DataRow
            MyRow = Tb.Tables("ViewAllVouchers").NewRow
            MyRow("AccName") = "================"
            MyRow("ToAccID") = "========="
            MyRow("DateGr") = "======="
            MyRow("MDDName") = "======="
            MyRow("VoucherDetails") = "================"
            MyRow("FromAccount") = "=========="
            MyRow("VoucherTotal") = 0
            MyRow("VoucherCode") = 0
            MyRow("TaxAmountExp") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(MyRow)

            MyRow = Tb.Tables("ViewAllVouchers").NewRow()
            MyRow("AccName") = Clsmain.GetMsg("TotalN")
            MyRow("VoucherTotal") = SumTotal("VoucherTotal")
            MyRow("TaxAmountExp") = SumTotal("TaxAmountExp")
            Tb.Tables("ViewAllVouchers").Rows.Add(MyRow)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 runs the search and F4 prints, each only if its button is enabled; Escape closes the
    ''' form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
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

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The totals row never sets VoucherCode, so its DBNull gives "" and a double-click on
            ' it opens nothing.
            If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString <> "" Then
                Dim frm As New FrmPaymentVouchersComposite
                ' A stored width of "0" means the voucher form keeps its default width.
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Vou")
                End If
                ' Opens the voucher behind the clicked row as a child of the same MDI parent.
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its own dialog when a value cannot be
    ''' displayed, such as the "=" strings in the separator row.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file and title come from the current language. The title embeds the date boxes as
    ''' typed, and the report gets Tb under the table name "ViewAllVouchers".
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Condition As String = ""
            Dim ReportName As String = ""
            Dim TxtSearch As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\ReportOfPaymentVouchers.rpt"
                TxtSearch = " كشف سندات الصرف تفصيلي من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ReportOfPaymentVouchersEng.rpt"
                TxtSearch = "Report Payment Vouchers Details From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ObjRpt As New Reports.ClsReport
            ObjRpt.SetvaluesForReport(Condition, Tb, ReportName, "ViewAllVouchers")
            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue(2, TxtSearch, "", "", "")
            Frm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Shared by the voucher and invoice number boxes: only digits, Enter (13), Backspace (8) and
    ''' code 0 pass, and every other key is dropped.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtPurNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged
    End Sub

    ''' <summary>
    ''' The amount boxes accept digits, '.' (46) and Backspace (8); every other key, Enter included,
    ''' is dropped.
    ''' </summary>
    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmountFrom.KeyPress, TxtAmountTo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                ' preventing all other keys  
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmountFrom.TextChanged
    End Sub

    ''' <summary>
    ''' Permissions are read here for the logged-in user and branch, then the first search runs with
    ''' the defaults set in Load.
    ''' </summary>
    Private Sub FrmReportOfVouchersPaymentComposite_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors are ignored, so a value from the search dialog that is not in the combo simply
        ' leaves the selection as it was.
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing and releasing Ctrl opens the search dialog in mode "1"; NOR "0" means
            ' nothing was picked.
            Case Keys.ControlKey
                Dim Pre As New FrmSearchData
                Pre.Frm = "1"
                Pre.ShowDialog()
                If Pre.NOR <> "0" Then ' if none selected then no action.
                    CmbCostCenter.SelectedValue = Pre.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Pre As New FrmSearchData
                ' Same lookup as the cost center combo but in mode "2" for accounts, and focus is
                ' not moved back afterwards.
                Pre.Frm = "2"
                Pre.ShowDialog()
                If Pre.NOR <> "0" Then ' if none selected then no action.
                    CmbAccountName.SelectedValue = Pre.NOR
                End If
        End Select
    End Sub

End Class
