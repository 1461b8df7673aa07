' Builds a customer debit-balance and aging report from combo-box filters and a cut-off date.
' FillGridSearch turns the filters into conditions and parameters, and splices in the SQL subquery
' text returned by GetBalance, AgeAdd and GetPaymentData. It runs one SELECT over TreeAccount into
' the shared DataSet Tb, then post-processes the rows in memory: it filters by balance, spreads
' credits over the aging buckets, blanks restricted accounts, and appends separator and total
' rows. The Shown event must run first, because it loads salesmen, reads the permission strings
' and sets button permissions. Printing hands over whatever Tb currently holds, so the report
' reflects the last Show.
Imports System.Data.SqlClient
Public Class FrmAccountCustomerDebit
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Tb is the one DataSet shared by FillGridSearch, SumTotal, ADDTotal, BTNPRINTED and the grid
    ''' binding; it lives for the form and is cleared before each run rather than recreated.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' The combos are filled before any SelectedValue is assigned, since SelectedValue can only
    ''' match an item once the list is loaded. DUOrder index 1 sorts by CurBal descending.
    ''' CmbBalance index 2 fires SelectedIndexChanged, which sets TxtBalance to 0, so by default
    ''' rows with a zero balance are dropped. CmbStats index 0 applies no PcStatus filter.
    ''' </summary>
    Private Sub FrmAccountCustomerDebit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbBranchName.SelectedValue = BranchID
        DUOrder.SelectedIndex = 1
        CmbBalance.SelectedIndex = 2
        CmbStats.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' CurBal above zero is shaded pink and below zero yellow, while exactly zero keeps the
    ''' default. Any value that can't be compared, such as a blanked amount, lands in the empty
    ''' Catch and the cell keeps its default color.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the shared search dialog with a code selecting what it lists. A returned
    ''' NOR of "0" means nothing was picked, so the combo is left unchanged. On Error Resume Next
    ''' hides any failure of the dialog or of the assignment.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearchData As New BasicData.FrmSearchData
                FSearchData.Frm = "26"
                FSearchData.ShowDialog()
                If FSearchData.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FSearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl search pattern as the salesman combo; only this handler returns focus to its combo
    ''' after the dialog closes.
    ''' </summary>
    Private Sub CmbCustomerGroup_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearchData As New BasicData.FrmSearchData
                FSearchData.Frm = "19"
                FSearchData.ShowDialog()
                If FSearchData.NOR <> "0" Then
                    CmbCustomerGroup.SelectedValue = FSearchData.NOR
                End If
                CmbCustomerGroup.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl search for the branch. A pick here changes what every subquery and filter in
    ''' FillGridSearch uses on the next run, but it does not reload salesmen, which only
    ''' SelectionChangeCommitted does.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearchData As New BasicData.FrmSearchData
                FSearchData.Frm = "16"
                FSearchData.ShowDialog()
                If FSearchData.NOR <> "0" Then
                    CmbBranchName.SelectedValue = FSearchData.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl search for the customer; the chosen AccID becomes an AccID filter on the next run.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearchData As New BasicData.FrmSearchData
                FSearchData.Frm = "32"
                FSearchData.ShowDialog()
                If FSearchData.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = FSearchData.NOR
                End If
        End Select
    End Sub
#Region "FillComboBoxes"
    ''' <summary>
    ''' All four lists are loaded through the same DataSet dt, and each combo is then reset to value
    ''' 0. FillGridSearch, GetBalance, GetPaymentData and AgeAdd all read "0" as no filter. The
    ''' customer list uses the same FrmValueCust=0 condition as the report query, so only accounts
    ''' the report can return are offered.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim dt As New DataSet
        Dim StrSqlBranch = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, dt, StrSqlBranch, 1)
        CmbBranchName.SelectedValue = 0
        Dim strsqlcity = "SELECT CityID,CityNameArb,CityNameEng FROM Cities"
        Clsmain.filldataset(CmbCity, dt, strsqlcity, 1)
        CmbCity.SelectedValue = 0
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim StrSqlCustomer = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=0)"
        Clsmain.filldataset(CmbNameCustomers, dt, StrSqlCustomer, 1)
        CmbNameCustomers.SelectedValue = 0
        '''''''''''''''''''''''''''''''''''''''''''''
        Dim StrSqlCustomerGr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
        Clsmain.filldataset(CmbCustomerGroup, dt, StrSqlCustomerGr, 1)
        CmbCustomerGroup.SelectedValue = 0
    End Sub

#End Region
#Region "SetThisFormPermissions"
    ''' <summary>
    ''' Needs PermissionString to be set first, which the Shown handler does. Without the all-branch
    ''' permission, the branch combo is locked to the branch chosen in Load. The Show and Print
    ''' flags also gate the F7 and F4 shortcuts in ProcessCmdKey.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim CurrentPermissions As New Classes.ClsPermissions
        CmbBranchName.Enabled = CurrentPermissions.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.AllBranchDebitBalance)
        BtnShow.Enabled = CurrentPermissions.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.ShowReportDebitOrCrditAccount)
        BtnPrint.Enabled = CurrentPermissions.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintReportDebitOrCrditAccount)

    End Sub

#End Region
#Region "FillGridSearch"
    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the blocking query starts; it is
    ''' closed after the Try, so it goes away even when the query fails.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim F As New Classes.FrmPleaseWait
        F.Show()
        Application.DoEvents()
        Try
            Dim strMain As String = ""
            Dim Name_ As String = ""
            Dim Params As New System.Collections.Generic.List(Of SqlParameter)
            ' Picks the name column by UI language; it is used both as the displayed AccName and
            ' for the alphabetical sort.
            If currentLanguage = "ar-Sa" Then
                Name_ = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                Name_ = " AccNameEng"
            End If

            ' Each filter combo follows the same rule: "0" adds nothing, and any other value adds
            ' an AND condition plus a matching parameter to Params.
            If CmbCity.SelectedValue = "0" Then

            Else
                strMain += " And CityID = @CityID"
                Params.Add(New SqlParameter("@CityID", CmbCity.SelectedValue & ""))
            End If

            If CmbNameCustomers.SelectedValue = "0" Then

            Else
                strMain += "  And AccID = @AccID"
                Params.Add(New SqlParameter("@AccID", CmbNameCustomers.SelectedValue & ""))
            End If
            If CmbNameSalesman.SelectedValue = "0" Then

            Else
                strMain += "  And SalemanID = @SalemanID"
                Params.Add(New SqlParameter("@SalemanID", CmbNameSalesman.SelectedValue & ""))
            End If
            If CmbCustomerGroup.SelectedValue = "0" Then

            Else
                strMain += "  And GroupNo = @GroupNo"
                Params.Add(New SqlParameter("@GroupNo", CmbCustomerGroup.SelectedValue & ""))
            End If
            ' The helper functions test this same SelectedValue before writing @BranchID into
            ' their subqueries, which keeps the parameter and its references in step; a branch of
            ' "0" leaves both out.
            If CmbBranchName.SelectedValue = "0" Then

            Else
                strMain += "  And BranchID=@BranchID"
                Params.Add(New SqlParameter("@BranchID", CmbBranchName.SelectedValue))
            End If
            ' @DateTo is always added because the BDC balance, the payment subqueries and
            ' AgeAdd("All") reference it on every run.
            Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            ' Index 1 keeps accounts whose PcStatus is 'True' and index 2 those with 'False'; any
            ' other index skips the status test.
            If CmbStats.SelectedIndex = 1 Then
                strMain += "  And PcStatus='True'"
            ElseIf CmbStats.SelectedIndex = 2 Then
                strMain += "  And PcStatus='False'"
            Else
            End If

            ' All the conditions sit inside the ProviderCustomers subquery, so city, salesman,
            ' group, branch and status are tested on ProviderCustomers rows and only decide which
            ' TreeAccount AccIDs qualify.
            strMain = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=0 " & strMain & ") "
            ' The ORDER BY goes after the closing parenthesis, so it sorts the outer result; an
            ' index outside 0–3 leaves the database order.
            If DUOrder.SelectedIndex = 0 Then
                strMain += " Order By " & Name_
            ElseIf DUOrder.SelectedIndex = 1 Then
                strMain += " ORDER BY CurBal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                strMain += " Order By CurBal ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                strMain += " Order By AccID"
            Else

            End If
            ' OpeningBalance is the SDC start balance and CurBal is SDC plus BDC movement up to
            ' @DateTo. Age30 to Age121 are debit sums per month window back from DTTo, and
            ' PayAmount is all credits up to @DateTo. LastAmount, DocDate and DocNo describe the
            ' latest voucher. DTTo.Text is parsed with CDate for the window literals but passed as
            ' text for @DateTo.
            Ad = New SqlDataAdapter("Select AccID," & Name_ & " as AccName," & GetBalance("SDC") & " as OpeningBalance," & AgeAdd(0, CDate(DTTo.Text)) & " as Age30," & AgeAdd(1, CDate(DTTo.Text)) & " as Age60 ," & AgeAdd(2, CDate(DTTo.Text)) & " as Age90," & AgeAdd(3, CDate(DTTo.Text)) & " as Age120," & AgeAdd(4, CDate(DTTo.Text)) & " as Age121," & GetBalance("SDC") & "+" & GetBalance("BDC") & " as CurBal,isnull(" & GetPaymentData("Am") & ",0) as LastAmount," & GetPaymentData("Da") & " as DocDate," & GetPaymentData("No") & " as DocNo," & AgeAdd("All", CDate(DTTo.Text)) & " as PayAmount from TreeAccount  where " & strMain & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows of the previous run but keeps the ViewDebitOrCredit schema,
            ' so Fill appends only this run's accounts.
            Tb.Clear()
            Ad.Fill(Tb, "ViewDebitOrCredit")
            ' Balance filters compare CurBal rounded to 2 decimals with Val(TxtBalance.Text).
            ' Index 1 keeps equal values, 2 drops equal ones, 3 keeps greater, 4 keeps greater or
            ' equal, 5 keeps less and 6 keeps less or equal; any other index keeps all. For
            ' example, with index 2 and a box value of 0, a CurBal of 0.004 rounds to 0 and is
            ' dropped. Filled rows start Unchanged, so Delete only marks them, the index loop
            ' stays valid, and AcceptChanges then removes them.
            If CmbBalance.SelectedIndex = 1 Then
                For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) = Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then
                For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) = Val(TxtBalance.Text) Then
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) > Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) >= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) < Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) <= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            End If
            ' Credits are allocated oldest-first. PayAmount is applied to OpeningBalance, then
            ' Age121, Age120, Age90 and Age60, with the rest taken off Age30. Example: Opening
            ' 100, Pay 250, Age121 80, Age120 50, Age90 0, Age60 40, Age30 60. Opening becomes 0
            ' with Pay 150, Age121 becomes 0 with Pay 70, Age120 becomes 0 with Pay 20, Age90
            ' stays 0 with Pay 20, Age60 becomes 20 with Pay 0, and Age30 stays 60. CurBal is not
            ' changed here.
            For i As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance") = 0
                End If


                ' Whatever credit survived the opening balance now clears the oldest bucket first;
                ' a bucket is zeroed only when the remaining credit covers it fully.
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If

                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) >= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount"))), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If

                ' Age30 takes whatever credit is left without a floor, so an overpaid account ends
                ' with a negative Age30. For example, Age30 10 with Pay 30 becomes -20. PayAmount
                ' ends at 0 for every row.
                Tb.Tables("ViewDebitOrCredit").Rows(i)("Age30") = Math.Round((Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age30")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount"))), 2)
                Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                ' When GetBalanceAcc returns True for this account under PermissionStringAcc,
                ' every amount column is set to DBNull. The name and the LastAmount, DocDate and
                ' DocNo fields stay. Because DataTable.Compute's Sum skips nulls, these accounts
                ' add nothing to the totals.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewDebitOrCredit").Rows(i)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age30") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal") = DBNull.Value
                End If
            Next
            ' The table is bound before ADDTotal, so the separator and total rows appear through
            ' the binding. MoveRow then selects the last row, which is the total.
            DGVINVOICE.DataSource = Tb.Tables("ViewDebitOrCredit")
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Reached whether or not the query succeeded, because the exception above is swallowed.
        Clsmain.DBOperation()

        F.Close()
    End Sub
#End Region
#Region "BalanceAge"
    Function GetBalance(ByVal T As String)
        Dim strMain As String = ""
        If CmbBranchName.SelectedValue = "0" Then

        Else
            strMain += "  And BranchID=@BranchID"
        End If

        If T = "SDC" Then
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & strMain & "),0)"
        ElseIf T = "BDC" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & strMain & "),0)"
        End If
    End Function

    ''' <summary>
    ''' Selects the AccID cell of the last grid row, which after ADDTotal is the total row; an empty
    ''' grid is skipped, and other failures are swallowed.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Public Function GetPaymentData(ByVal Type As String)
        Dim strMain As String = ""
        If CmbBranchName.SelectedValue = "0" Then

        Else
            strMain += " and BranchID =@BranchID"
        End If
        If Type = "Am" Then
            GetPaymentData = "(Select Top (1) Sum(VoucherAmount)  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=1 and Done='True' and DateGr<=@DateTo " & strMain & " Group By DateGr,DateVoucher  Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "Da" Then
            GetPaymentData = "(Select Top (1) DateGr  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=1 and Done='True' and DateGr<=@DateTo " & strMain & " Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "No" Then
            GetPaymentData = "(Select Top (1) VoucherCode  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=1 and Done='True' and DateGr<=@DateTo " & strMain & " Order By DateGr Desc ,DateVoucher Desc)"
        End If
    End Function

    ''' <summary>
    ''' Builds a debit-sum subquery for one aging window ending at DT; the integer bucket numbers
    ''' passed in arrive as strings "0"–"4". Windows exclude their start and include their end, so
    ''' each date falls in one bucket. Bucket 0 covers DT minus 1 month to DT, bucket 1 covers minus
    ''' 2 to minus 1, bucket 2 minus 3 to minus 2, bucket 3 minus 4 to minus 3, and bucket 4
    ''' everything up to minus 4. DateAdd clamps month ends, so DT on a 31st minus one month lands
    ''' on a 30th when the previous month has 30 days.
    ''' </summary>
    Public Function AgeAdd(ByVal DayCount As String, ByVal DT As Date)
        Dim strMain As String = ""
        If CmbBranchName.SelectedValue = "0" Then

        Else
            strMain = " and BranchID =@BranchID"
        End If
        Dim DateFrom As String = ""
        Dim DateTo As String = ""
        If DayCount = "0" Then
            ' The window bounds are embedded as yyyy/MM/dd string literals, unlike the "All" case,
            ' which uses the @DateTo parameter.
            DateFrom = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            DateTo = Format(DT, "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & strMain & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "1" Then
            DateFrom = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & strMain & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "2" Then
            DateFrom = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & strMain & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "3" Then
            DateFrom = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            DateTo = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & strMain & " And Done='True') and DateGr > '" & DateFrom & "' AND DateGr<= '" & DateTo & "')"
        ElseIf DayCount = "4" Then
            DateFrom = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & strMain & " And Done='True') and DateGr <= '" & DateFrom & "')"
        ElseIf DayCount = "All" Then
            AgeAdd = "(SELECT  isnull(SUM(CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & strMain & " And Done='True') and DateGr <= @DateTo)"
        End If
    End Function
#End Region
#Region "F7 ShowData ... F4 PrintData... Esc Close"
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region
#Region "Sum Total"
    ''' <summary>
    ''' Sums one column of ViewDebitOrCredit rounded to 2 decimals, with DBNull cells skipped by
    ''' Compute. Any error, such as a missing table, yields 0. It is called after the separator row
    ''' is added, and that row's zero amounts leave the sums unchanged.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", String.Empty).ToString), 2)

        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row and a total row to Tb itself, so they reach both the grid and the
    ''' printed report. The separator's AccName of equals signs is the marker DGVINVOICE_RowsAdded
    ''' uses to stop numbering.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim row As DataRow = Tb.Tables("ViewDebitOrCredit").NewRow()
            row("AccName") = "===================="
            row("AccID") = "======"
            row("OpeningBalance") = 0
            row("Age30") = 0
            row("Age60") = 0
            row("Age90") = 0
            row("Age120") = 0
            row("Age121") = 0
            row("CurBal") = 0
            row("LastAmount") = 0
            Tb.Tables("ViewDebitOrCredit").Rows.Add(row)
            row = Tb.Tables("ViewDebitOrCredit").NewRow()
            row("AccName") = Clsmain.GetMsg("TotalN")
            row("AccID") = ""
            row("CurBal") = SumTotal("CurBal")
            row("Age30") = SumTotal("Age30")
            row("Age60") = SumTotal("Age60")
            row("Age90") = SumTotal("Age90")
            row("Age120") = SumTotal("Age120")
            row("Age121") = SumTotal("Age121")
            row("LastAmount") = SumTotal("LastAmount")
            row("OpeningBalance") = SumTotal("OpeningBalance")
            Tb.Tables("ViewDebitOrCredit").Rows.Add(row)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 run only when the matching button is enabled, so the shortcuts follow the same
    ''' permissions as the buttons. The function returns its default False, so the keys also
    ''' continue to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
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
#End Region
#Region "Go to Details"
    ''' <summary>
    ''' Opens the account statement for the current row's AccID and the branch now in the combo, as
    ''' a sibling MDI child.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim Frh As New FrmReportOfStatmentAccount
        Frh.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        Frh.BrID = CmbBranchName.SelectedValue
        Frh.CoID = 0
        Frh.MdiParent = Me.MdiParent
        Frh.Show()
    End Sub
#End Region
#Region "Clik On Button"
    ''' <summary>
    ''' Handling DataError keeps the grid from showing its default error dialog for values it can't
    ''' display or parse.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file is chosen by UI language. The report receives the whole Tb, including
    ''' blanked accounts, the separator and the total row, together with the date and city text
    ''' shown as headings.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim RPath As String = ""

            If currentLanguage = "ar-Sa" Then
                RPath = Application.StartupPath & "\DebitOrCreditAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RPath = Application.StartupPath & "\DebitOrCreditAccountEng.rpt"
            End If

            Dim objRep As New Reports.ClsReport
            objRep.SetvaluesForReport("", Tb, RPath, "ViewDebitOrCredit")
            Dim Ff As New Reports.FrmMainReport
            Ff.GetValue(3, DTTo.Text, CmbCity.Text, "", "")
            Ff.Show()
        Catch ex As Exception

        End Try
    End Function


#End Region
#Region "Code"
    ''' <summary>
    ''' Order matters: salesmen are loaded for the branch set in Load, both permission strings are
    ''' read for that branch, and buttons are enabled from them. Only then does the first report
    ''' run, since FillGridSearch relies on PermissionStringAcc for blanking.
    ''' </summary>
    Private Sub FrmAccountCustomerDebit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CmbBranchName_SelectionChangeCommitted(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' A branch of "0" lists all salesmen; otherwise the list is filtered by BranchID. When
    ''' SalesmanPosID is not "0", the combo is locked on that salesman, so every run filters by it.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            Dim dt As New DataSet

            Dim StrSql As String = ""
            If CmbBranchName.SelectedValue = "0" Then
                StrSql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
            Else
                StrSql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
            End If
            Clsmain.filldataset(CmbNameSalesman, dt, StrSql, 1)
            CmbNameSalesman.SelectedValue = 0
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the Sr column from 1 on every add, skipping the new-row placeholder. It stops at
    ''' the separator row, so the separator and total rows get no number. A row with an empty
    ''' AccName ends in the Catch and stops the numbering there.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If (Not row.IsNewRow) Then
                    If (row.Cells("AccName").Value.ToString() = "====================") Then
                        Exit For
                    Else
                        row.Cells("Sr").Value = I
                        I += 1
                    End If
                End If

            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Allows digits, the decimal point and backspace only. A second point can still be typed; Val
    ''' then reads up to it, so "1.2.3" filters as 1.2.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 means no balance filter in FillGridSearch, so the box is disabled. Every change
    ''' resets the box to 0.
    ''' </summary>
    Private Sub CmbBalance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBalance.SelectedIndexChanged
        If CmbBalance.SelectedIndex = 0 Then
            TxtBalance.Enabled = False
            TxtBalance.Text = 0
        Else
            TxtBalance.Enabled = True
            TxtBalance.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the three last-voucher columns together; the data is loaded either way.
    ''' </summary>
    Private Sub ChKShowPay_CheckedChanged(sender As Object, e As EventArgs) Handles ChKShowPay.CheckedChanged
        If ChKShowPay.Checked = True Then
            DGVINVOICE.Columns("LastAmount").Visible = True
            DGVINVOICE.Columns("DocDate").Visible = True
            DGVINVOICE.Columns("DocNo").Visible = True
        Else
            DGVINVOICE.Columns("LastAmount").Visible = False
            DGVINVOICE.Columns("DocDate").Visible = False
            DGVINVOICE.Columns("DocNo").Visible = False
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

#End Region

    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub
End Class
