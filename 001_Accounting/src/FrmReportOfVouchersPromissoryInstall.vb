' Builds an on-screen report of promissory vouchers (FrmValueVoucher=3) for the current branch and
' financial year, filtered by amount, voucher date, due date, voucher number, account name and
' status, and can send it to a printed report. Load seeds the date and combo defaults, and Shown
' loads the permission string, enables the buttons and runs the first search. FillGridSearch
' builds the WHERE and ORDER BY text with its parameters, refills the shared DataSet Tb, appends a
' separator row and a total row through ADDTotal, then MoveRow selects the last row. Printing
' hands Tb to the report as it was last filled, total rows included.
Option Explicit On

Imports Classes.ClsMain.Types
Imports Classes.ClsPermissions.Types
Public Class FrmReportOfVouchersPromissoryInstall
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED, always through the table name
    ''' "ViewAllVouchers".
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""

    ''' <summary>
    ''' Sets the starting index of CmbStatusInstall and must be set before the form loads: 0 adds no
    ''' status filter, 1 keeps PromissoryStats True and 2 keeps False.
    ''' </summary>
    Public StatIN As Int16 = 0

    Private Sub FrmReportOfVouchersPromissoryInstall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Mdate1 As Date = Date.Now
        ' The due-date range starts at the beginning of the financial year read from settings.
        Dim Strdatefrom As String = Clsmain.GetEnter2("FinancialYear", "BeginingFYGr")
        DTDueFrom.Text = Strdatefrom
        DTFrom.Text = Clsmain.GetSetting("D")
        ''''''''''''''''''''''''''' THIS FOR COMBO FORMAT '''''''
        DUOrder.SelectedIndex = 4
        CmbStatusInstall.SelectedIndex = StatIN
        Dim dayNoS As String = Clsmain.GetEnter2("SettingSystem", "DayNoInstallement")
        ' The due range ends today plus the DayNoInstallement setting; if it is 30, the range ends
        ' 30 days from today, and an empty or non-numeric setting gives 0 through Val, so it ends
        ' today.
        DTDueTo.Text = Format(DateAdd("d", Val(dayNoS), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")
    End Sub

    Private Sub SetThisFormPermissions()
        Dim clsP As New Classes.ClsPermissions
        ' Depends on PermissionString, which the Shown handler loads before calling this method.
        Me.BtnShow.Enabled = clsP.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.ShowReportVouchersPromissory)
        Me.BtnPrint.Enabled = clsP.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintReportVouchersPromissory)

    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function

    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the blocking query runs on the UI thread.
        Dim FrmP As New Classes.FrmPleaseWait
        FrmP.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim adj As String = ""
            Dim ADJOrder As String = ""
            Dim MrAccName As String = ""
            Dim Params As New List(Of SqlClient.SqlParameter)
            ' The chosen column is used in three places: the name filter, the ORDER BY and the
            ' AccName column of the select.
            If currentLanguage = "ar-Sa" Then
                MrAccName = " FromAccount"
            ElseIf currentLanguage = "en-Us" Then
                MrAccName = " FromAccountEng"
            End If

            ' Applies only when both bounds are filled. Val keeps the leading number, so "12.5x"
            ' becomes 12.5, and the values are joined into the SQL text as numbers.
            If TxtAmountFrom.Text <> "" And TxtAmountTo.Text <> "" Then
                adj &= " And VoucherAmount  BETWEEN " & Val(TxtAmountFrom.Text) & " AND " & Val(TxtAmountTo.Text) & ""
            End If

            ' "/  /" is the masked box's empty text, so both ends must be typed for the filter to
            ' apply.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                adj &= " And DateGr  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlClient.SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlClient.SqlParameter("@DateTo", DTTo.Text))
            End If

            If DTDueFrom.Text.Trim <> "/  /" And DTDueTo.Text.Trim <> "/  /" Then
                adj &= " And CheckDate  BETWEEN @DueFrom AND @DueTo"
                Params.Add(New SqlClient.SqlParameter("@DueFrom", DTDueFrom.Text))
                Params.Add(New SqlClient.SqlParameter("@DueTo", DTDueTo.Text))
            End If

            ' the  Voucher Number 
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                ' Both numbers give a range, only From gives an exact match, and only To adds no
                ' filter.
                adj &= " And VoucherCode  BETWEEN @FromNo AND @ToNo"
                Params.Add(New SqlClient.SqlParameter("@FromNo", Val(TxtFromNo.Text)))
                Params.Add(New SqlClient.SqlParameter("@ToNo", Val(TxtToNo.Text)))
            ElseIf TxtFromNo.Text <> "" Then
                adj &= " And VoucherCode  =@FromNo"
                Params.Add(New SqlClient.SqlParameter("@FromNo", Val(TxtFromNo.Text)))
            End If


            'name
            If CmbNameCustomers.Text = "" Then

            Else
                ' The wildcards around the parameter give a substring match on the account name in
                ' the current language.
                adj &= " And  " & MrAccName & " like N'%' + @AccName + N'%'"
                Params.Add(New SqlClient.SqlParameter("@AccName", CmbNameCustomers.Text.Trim))
            End If


            ' Index 0 adds no condition, so vouchers of both states are returned.
            If CmbStatusInstall.SelectedIndex = 1 Then 'is Saved
                adj &= " and PromissoryStats='True'"
            ElseIf CmbStatusInstall.SelectedIndex = 2 Then 'is Closed
                adj &= " and PromissoryStats='False'"

            End If

            ' The same clause goes inside ROW_NUMBER OVER and at the end of the query, so Sr
            ' counts rows in the order they are shown.
            If DUOrder.SelectedIndex = 0 Then
                ADJOrder &= " Order By " & MrAccName
            ElseIf DUOrder.SelectedIndex = 1 Then
                ADJOrder &= " ORDER BY VoucherTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                ADJOrder &= " Order By VoucherTotal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                ' The cast sorts numerically, so "10" comes after "9" and not after "1".
                ADJOrder &= " Order By Cast(VoucherCode as int)"
            ElseIf DUOrder.SelectedIndex = 4 Then
                ADJOrder &= " Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 5 Then
                ADJOrder &= " Order By CheckNo"
            ElseIf DUOrder.SelectedIndex = 6 Then
                ADJOrder &= " Order By CheckDate"
            End If

            ' The aliases (TaxAmountExp for CheckNo, RefDocDate for CheckDate, VoucherTotal for
            ' VoucherAmount) are the names that ADDTotal, the cell formatting and the report use.
            ' Mobile is the smallest mobile number of the ToAccID account in the same branch.
            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(" & ADJOrder & ") as Sr,VouNo as VoucherCode,VoucherID,DateGr,CheckNo as TaxAmountExp,CheckDate as RefDocDate,FromAccID,(Select Min(Mobile) from ProviderCustomers Where AccID=ViewAllVouchers_VouchersDetails.ToAccID and BranchID=ViewAllVouchers_VouchersDetails.BranchID) as Mobile," & MrAccName & " as AccName, VoucherAmount as VoucherTotal,PromissoryStats from ViewAllVouchers_VouchersDetails where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValueVoucher=3 " & adj & " " & ADJOrder & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)

            ' Clear removes the previous rows, including the old total rows, so a second search
            ' does not add to the first.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllVouchers")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllVouchers")
            ' Totals are added before MoveRow, so the selection ends on the total row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs even when the query fails, since the catch above swallows the error.
        Clsmain.DBOperation()
        FrmP.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the total row.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("VoucherCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Compute returns DBNull on an empty table, and Val of its empty text is 0. Example: 10.5 and
    ''' 20.333 sum to 30.833, which rounds to 30.83. Any error also gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim VVal As Object
        Try
            VVal = Math.Round(Val(Tb.Tables("ViewAllVouchers").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            VVal = 0
        End Try
        Return VVal
    End Function

    Private Sub ADDTotal()
        Try
            ' The separator row goes first, with VoucherTotal set to 0, so it does not change the
            ' sum taken next.
            Dim Rowt As DataRow = Tb.Tables("ViewAllVouchers").NewRow
            Rowt.Item("AccName") = "================"
            Rowt.Item("DateGr") = "======="
            Rowt.Item("FromAccID") = "=========="
            Rowt.Item("RefDocDate") = "========"
            Rowt.Item("VoucherTotal") = 0
            Tb.Tables("ViewAllVouchers").Rows.Add(Rowt)

            Rowt = Tb.Tables("ViewAllVouchers").NewRow
            ' The sum is computed before this row is added, so the total does not count itself.
            Rowt.Item("AccName") = Clsmain.GetMsg("TotalN")
            Rowt.Item("VoucherTotal") = SumTotal("VoucherTotal")
            Tb.Tables("ViewAllVouchers").Rows.Add(Rowt)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 and F4 act only when their button is enabled, so the shortcuts keep the same
        ' permissions. No value is returned, so the result is False and the key still goes through
        ' normal processing.
        If keyData = Windows.Forms.Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else

            End If
        End If
        If keyData = Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If

    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' The separator and total rows have no VoucherCode, so double-clicking them opens nothing.
        If DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString <> "" Then
            Dim FrmA As New Accounting.FrmPromissoryVouchers
            ' A stored width of "0" keeps the voucher form's designed width.
            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                FrmA.Width = Clsmain.GetSizeWForm("Vou")
            End If
            FrmA.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("VoucherCode").Value.ToString))
            FrmA.MdiParent = MdiParent
            FrmA.Show()
        End If
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file and title follow the language, and the title shows the voucher-date range
    ''' from DTFrom and DTTo. Tb is passed as it is, so the printout matches the last search,
    ''' including its separator and total rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Addj As String = ""
            Dim ReportPath As String = ""
            Dim ReportName As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & "\ReportOfPromissoryVouchersInstall.rpt"
                ReportName = " كشف سندات الامر تفصيلي  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\ReportOfPromissoryVouchersInstallEng.rpt"
                ReportName = "Report Promissory Vouchers Details From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim ClsReport As New Reports.ClsReport

            ClsReport.SetvaluesForReport(Addj, Tb, ReportPath, "ViewAllVouchers")
            Dim FrmReport As New Reports.FrmMainReport
            FrmReport.GetValue(2, ReportName, "", "", "")
            FrmReport.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows digits plus key codes 13 (Enter), 8 (Backspace) and 0, and blocks every other
        ' key.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmountFrom.KeyPress, TxtAmountTo.KeyPress
        ' Allows digits (48 to 57), the period (46) and Backspace (8). Several periods can be
        ' typed, and Val then reads up to the second one, so "1.2.3" becomes 1.2.
        If (Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmountFrom.TextChanged

    End Sub

    Private Sub FrmReportOfVouchersPromissoryInstall_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission string has to be loaded first, because SetThisFormPermissions reads it.
        ' The first search runs right after.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()

    End Sub


    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Colours apply only when all statuses are shown. Rows with "False" get a red amount,
            ' due date and check number, and other rows get green.
            If CmbStatusInstall.SelectedIndex = 0 Then
                If DGVINVOICE.Rows(e.RowIndex).Cells("PromissoryStats").Value = "False" Then
                    DGVINVOICE(DGVINVOICE.Columns("VoucherTotal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 129, 129)
                    DGVINVOICE(DGVINVOICE.Columns("RefDocDate").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 129, 129)
                    DGVINVOICE(DGVINVOICE.Columns("TaxAmountExp").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 129, 129)
                Else
                    DGVINVOICE(DGVINVOICE.Columns("VoucherTotal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
                    DGVINVOICE(DGVINVOICE.Columns("RefDocDate").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
                    DGVINVOICE(DGVINVOICE.Columns("TaxAmountExp").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
                End If
                DGVINVOICE(DGVINVOICE.Columns("SR").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
