' Builds an aged balance report for each TreeAccount whose AccID appears in ProviderCustomers with
' FrmValueCust=1, then shows, totals and prints it. FillGridSearch turns the filter controls into
' one SQL select whose columns are correlated subqueries from GetBalance, AgeAdd and
' GetPaymentData. It fills the shared DataSet Tb, filters rows by CurBal in memory, spreads
' PayAmount over the age columns and appends two total rows through ADDTotal. The @BranchID text
' those helpers emit and the parameter FillGridSearch binds depend on the same branch-combo test.
' Load fills combos and defaults; Shown then reads permission strings, enables buttons and runs
' the first search.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmAccountProviderCredit
    ''' <summary>
    ''' Shared helper used here for filling combos, reading permission strings, the per-account
    ''' masking check, message lookup and the closing DBOperation call.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table ViewDebitOrCredit that the grid binds to and the report prints;
    ''' FillGridSearch clears and refills it on each run, so it always holds the last search plus
    ''' its two total rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmAccountProviderCredit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combos must be bound before the selections below are set.
        FillComboBoxes()
        ' Replaces the 0 set in FillComboBoxes with the session branch, which Shown then uses to
        ' read the permission strings.
        CmbBranchName.SelectedValue = BranchID
        ' Index 1 makes CurBal descending the default order.
        DUOrder.SelectedIndex = 1
        ' Index 2 fires CmbBalance_SelectedIndexChanged, which enables TxtBalance at 0, so the
        ' first search drops accounts whose rounded CurBal equals 0.
        CmbBalance.SelectedIndex = 2
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Colours only the CurBal cell, one back colour for positive and another for negative values;
    ''' zero leaves the style untouched. Any exception while reading or comparing the value is
    ''' swallowed so formatting goes on.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)

            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurBal").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurBal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData with the given code; a returned NOR other than "0" becomes
    ''' the selected group and focus returns to the combo. On Error Resume Next skips any failing
    ''' statement and carries on.
    ''' </summary>
    Private Sub CmbProviderGroup_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim SerarchData As New FrmSearchData
                SerarchData.Frm = "27"
                SerarchData.ShowDialog()

                If SerarchData.NOR <> "0" Then
                    CmbProviderGroup.SelectedValue = SerarchData.NOR
                End If
                CmbProviderGroup.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup as the group combo, here choosing a branch.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim SerarchData As New FrmSearchData
                SerarchData.Frm = "16"
                SerarchData.ShowDialog()

                If SerarchData.NOR <> "0" Then
                    CmbBranchName.SelectedValue = SerarchData.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup, here choosing a single account for the search.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim SerarchData As New FrmSearchData
                SerarchData.Frm = "33"
                SerarchData.ShowDialog()

                If SerarchData.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = SerarchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Binds the four filter combos and sets each to 0, the value FillGridSearch reads as no
    ''' filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim TbComp As New DataSet
        Dim SQL As String
        SQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, TbComp, SQL, "1")
        CmbBranchName.SelectedValue = 0

        SQL = "SELECT CityID,CityNameArb,CityNameEng " &
         " FROM Cities"
        Clsmain.filldataset(CmbCity, TbComp, SQL, "1")
        CmbCity.SelectedValue = 0

        ' Offers only accounts linked to ProviderCustomers with FrmValueCust=1, the same set the
        ' search is limited to.
        SQL = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=1)"
        Clsmain.filldataset(CmbNameCustomers, TbComp, SQL, "1")
        CmbNameCustomers.SelectedValue = 0

        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        Clsmain.filldataset(CmbProviderGroup, TbComp, SQL, "1")
        CmbProviderGroup.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Needs PermissionString, which Shown loads first; each control is enabled only when
    ''' HasPermission grants its right. ProcessCmdKey checks these Enabled flags, so F7 and F4
    ''' follow the same rights.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Clspermis As New ClsPermissions
        CmbBranchName.Enabled = Clspermis.HasPermission(PermissionString, 380)
        BtnShow.Enabled = Clspermis.HasPermission(PermissionString, 87)
        BtnPrint.Enabled = Clspermis.HasPermission(PermissionString, 88)
    End Sub
    ''' <summary>
    ''' Runs the whole search: builds the filter, fills Tb, filters by balance, allocates payments
    ''' to the age columns, masks balances, binds the grid and adds totals. Any failure in that
    ''' chain is swallowed, so the grid keeps whatever Tb holds at that point; DBOperation and
    ''' closing the wait form run after the Try either way.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim PleaseWait As New FrmPleaseWait
        PleaseWait.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim SQL = ""
            Dim NameField = ""
            ' NameField is both the displayed name column and the sort column for DUOrder index 0.
            If currentLanguage = "ar-Sa" Then
                NameField = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                NameField = " AccNameEng"
            End If

            ' Each combo not at "0" adds a condition on ProviderCustomers columns; its parameter
            ' is bound after the adapter is created, under the same test.
            If CmbCity.SelectedValue = "0" Then
            Else
                SQL = SQL & " And CityID = @CityID"
            End If
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                SQL = SQL & "  And AccID = @CustAccID"
            End If

            If CmbType.SelectedIndex = 0 Then

            Else
                ' Type index 0 means all types; any other index maps to PCType index minus one, so
                ' index 2 filters PCType = '1'.
                SQL = SQL & "  And PCType = '" & CmbType.SelectedIndex - 1 & "'"
            End If
            If CmbProviderGroup.SelectedValue = "0" Then
            Else
                SQL = SQL & "  And GroupNo = @GroupNo"
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                SQL = SQL & "  And BranchID=@BranchID"
            End If

            ' Status index 0 keeps both states; 1 keeps PcStatus true and 2 keeps it false.
            If CmbStats.SelectedIndex = 1 Then
                SQL = SQL & "  And PcStatus='True'"

            ElseIf CmbStats.SelectedIndex = 2 Then
                SQL = SQL & "  And PcStatus='False'"

            End If
            ' Wraps the filters in an AccID subquery. With a city chosen, type index 2 and order
            ' index 1, the text becomes: AccID in (Select AccID from ProviderCustomers where
            ' FrmValueCust=1 And CityID = @CityID And PCType = '1') ORDER BY CurBal DESC.
            SQL = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=1 " & SQL & ") "
            ' Index 0 sorts by the language name column, 1 by CurBal descending, 2 ascending, 3 by
            ' AccID; any other index adds no ordering.
            If DUOrder.SelectedIndex = 0 Then

                SQL = SQL & " Order By " & NameField & ""


            ElseIf DUOrder.SelectedIndex = 1 Then

                SQL = SQL & " ORDER BY CurBal  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then

                SQL = SQL & " Order By CurBal ASC"

            ElseIf DUOrder.SelectedIndex = 3 Then

                SQL = SQL & " Order By AccID"
            End If


            ' Each output column is a subquery correlated on TreeAccount.AccID. OpeningBalance is
            ' the start balance alone and CurBal adds movements up to @ToDate to it. Age30 to
            ' Age121 are negated credit sums in monthly windows ending at DTTo, and PayAmount is
            ' the negated debit sum up to @ToDate. The age windows carry their dates as literals;
            ' the other subqueries use @ToDate.
            Ad = New SqlDataAdapter("Select AccID," & NameField & " as AccName," & GetBalance("SDC") & " as OpeningBalance," & AgeAdd(0, CDate(DTTo.Text)) & " as Age30," & AgeAdd(1, CDate(DTTo.Text)) & " as Age60 ," & AgeAdd(2, CDate(DTTo.Text)) & " as Age90," & AgeAdd(3, CDate(DTTo.Text)) & " as Age120," & AgeAdd(4, CDate(DTTo.Text)) & " as Age121," & GetBalance("SDC") & "+" & GetBalance("BDC") & " as CurBal,isnull(" & GetPaymentData("Am") & ",0) as LastAmount," & GetPaymentData("Da") & " as DocDate," & GetPaymentData("No") & " as DocNo," & AgeAdd("All", CDate(DTTo.Text)) & " as PayAmount from TreeAccount  where " & SQL & "", SqlConstring)
            ' Always bound, because GetBalance, GetPaymentData and the All case of AgeAdd
            ' reference @ToDate unconditionally.
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            If CmbCity.SelectedValue = "0" Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@CityID", CStr(CmbCity.SelectedValue))
            End If
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@CustAccID", CStr(CmbNameCustomers.SelectedValue))
            End If
            If CmbProviderGroup.SelectedValue = "0" Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@GroupNo", CStr(CmbProviderGroup.SelectedValue))
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                ' Must mirror the branch test in GetBalance, GetPaymentData and AgeAdd, which all
                ' emit @BranchID under the same condition; if the tests diverge the query either
                ' lacks the parameter or filters differently from the helpers.
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            End If
            cmd = New SqlCommandBuilder(Ad)

            ' Clears every table in Tb so repeated searches do not stack old rows and old total
            ' rows under new ones.
            Tb.Clear()

            Ad.Fill(Tb, "ViewDebitOrCredit")

            ' Filters on Val(TxtBalance.Text) with CurBal rounded to 2 decimals: index 1 keeps
            ' equal, 2 unequal, 3 greater, 4 greater or equal, 5 less, 6 less or equal; index 0
            ' keeps all. Freshly filled rows are Unchanged, so Delete only marks them and
            ' Rows.Count and indexes stay fixed during the loop; AcceptChanges then removes the
            ' marked rows.
            If CmbBalance.SelectedIndex = 1 Then
                For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) <> Val(TxtBalance.Text) Then
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then
                For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) = Val(TxtBalance.Text) Then
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) > Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1

                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) >= Val(TxtBalance.Text) Then

                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) < Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("CurBal")), 2) <= Val(TxtBalance.Text) Then
                    Else
                        Tb.Tables("ViewDebitOrCredit").Rows(i).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            End If
            ' Applies PayAmount oldest first: against OpeningBalance, then Age121, Age120, Age90
            ' and Age60, with any remainder taken off Age30. The values are negated sums, so with
            ' OpeningBalance -100 and PayAmount -300 the first step sets PayAmount to -200 and
            ' OpeningBalance to 0.
            For i = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("OpeningBalance") = 0
                End If
                ' Trace continued with Age121 -150 and Age120 -400: -200 <= -150, so PayAmount
                ' becomes -50 and Age121 0; then -50 is not <= -400, so Age120 becomes -350 and
                ' PayAmount 0. Later columns at or below 0 then stay as fetched.
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121")) Then

                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age121")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age120")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age90")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If
                If Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) <= Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60")) Then
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60") = 0
                Else
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age60")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")), 2)
                    Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                End If
                ' Age30 takes whatever PayAmount is left, so it can end above 0 when payments
                ' exceed all older columns; PayAmount ends at 0 for every row.
                Tb.Tables("ViewDebitOrCredit").Rows(i)("Age30") = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("Age30")) - Val(Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount")), 2)
                Tb.Tables("ViewDebitOrCredit").Rows(i)("PayAmount") = 0
                ' When GetBalanceAcc returns True for the account under PermissionStringAcc, the
                ' balance and age columns are blanked to DBNull after allocation; name and
                ' last-payment columns stay.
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

            ' Bound before ADDTotal; the rows added next reach the grid through the binding and
            ' fire RowsAdded, which numbers Sr.
            DGVINVOICE.DataSource = Tb.Tables("ViewDebitOrCredit")
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        PleaseWait.Close()
    End Sub

    Function GetBalance(T As String)
        Dim GetBal
        Dim BRID As String = ""
        If CmbBranchName.SelectedValue = "0" Then
        Else
            BRID = "  And BranchID=@BranchID"
        End If
        If T = "SDC" Then
            GetBal = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & BRID & "),0)"
        ElseIf T = "BDC" Then
            GetBal = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@ToDate " & BRID & "),0)"
        End If
        Return GetBal
    End Function
    ''' <summary>
    ''' Selects the AccID cell of the last grid row, which after ADDTotal is the total row, so the
    ''' view moves to the totals; any failure is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then

                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Function GetPaymentData(Type As String)
        Dim BRID As String = ""

        If CmbBranchName.SelectedValue = "0" Then
        Else
            BRID = " and BranchID =@BranchID"
        End If
        Dim GetValue
        If Type = "Am" Then

            GetValue = "(Select Top (1) Sum(VoucherAmount)  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=0 and Done='True' and DateGr<=@ToDate " & BRID & " Group By DateGr,DateVoucher Order By DateGr Desc ,DateVoucher Desc)"
        ElseIf Type = "Da" Then
            GetValue = "(Select Top (1) DateGr  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=0 and Done='True' and DateGr<=@ToDate " & BRID & " Order By DateGr Desc ,DateVoucher Desc)"

        ElseIf Type = "No" Then

            GetValue = "(Select Top (1) VoucherCode  from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.ToAccID=TreeAccount.AccID and FinancialID=" & FinancialID & " and FrmValueVoucher=0 and Done='True' and DateGr<=@ToDate " & BRID & " Order By DateGr Desc ,DateVoucher Desc)"

        End If
        Return GetValue
    End Function
    Function AgeAdd(ByVal DayCount As String, ByVal DT As Date)
        Dim GetValue
        Dim BRID As String = ""

        If CmbBranchName.SelectedValue = "0" Then
        Else
            BRID = " and BranchID =@BranchID"
        End If

        Dim FromDate As String = ""
        Dim ToDate As String = ""
        If DayCount = "0" Then
            ' Dates go in as yyyy/MM/dd literals; the exclusive lower bound and inclusive upper
            ' bound let adjacent windows share an edge without counting a day twice.
            FromDate = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            ToDate = Format(DT, "yyyy/MM/dd")
            GetValue = "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & BRID & " And Done='True') and DateGr > '" & FromDate & "' AND DateGr<= '" & ToDate & "')"

        ElseIf DayCount = "1" Then
            FromDate = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            ToDate = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            GetValue = "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & BRID & " And Done='True') and DateGr > '" & FromDate & "' AND DateGr<= '" & ToDate & "')"

        ElseIf DayCount = "2" Then
            FromDate = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            ToDate = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            GetValue = "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & BRID & " And Done='True') and DateGr > '" & FromDate & "' AND DateGr<= '" & ToDate & "')"

        ElseIf DayCount = "3" Then
            FromDate = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            ToDate = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            GetValue = "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & BRID & " And Done='True') and DateGr > '" & FromDate & "' AND DateGr<= '" & ToDate & "')"

        ElseIf DayCount = "4" Then
            ' Same date as the lower edge of "3", used here as an inclusive upper limit, so the
            ' oldest column starts exactly where "3" stops.
            FromDate = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            GetValue = "(SELECT  isnull(SUM(0-CreditLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & BRID & " And Done='True') and DateGr <= '" & FromDate & "')"
        ElseIf DayCount = "All" Then
            GetValue = "(SELECT  isnull(SUM(0-DebitLocal),0)  FROM MoveGaidDetails   WHERE AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " " & BRID & " And Done='True') and DateGr <= @ToDate)"

        End If

        Return GetValue
    End Function
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Sums a column with DataTable.Compute over every row currently in the table, the separator
    ''' row included, and rounds to 2 decimals; any error returns 0.
    ''' </summary>
    Function SumTotal(T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row, whose "====================" AccName stops the Sr numbering in
    ''' RowsAdded, then a total row. Totals are computed before the total row is added, so it never
    ''' counts itself, and the separator's zeros leave the sums unchanged. It runs only after
    ''' Tb.Clear, so totals from an earlier search are gone.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewTotalRow = Tb.Tables("ViewDebitOrCredit").NewRow
            NewTotalRow("AccName") = "===================="
            NewTotalRow("AccID") = "======"

            NewTotalRow("OpeningBalance") = 0
            NewTotalRow("Age30") = 0
            NewTotalRow("Age60") = 0
            NewTotalRow("Age90") = 0
            NewTotalRow("Age120") = 0
            NewTotalRow("Age121") = 0
            NewTotalRow("CurBal") = 0
            NewTotalRow("LastAmount") = 0
            Tb.Tables("ViewDebitOrCredit").Rows.Add(NewTotalRow)
            NewTotalRow = Tb.Tables("ViewDebitOrCredit").NewRow
            NewTotalRow("AccName") = Clsmain.GetMsg("TotalN")
            NewTotalRow("AccID") = ""

            NewTotalRow("CurBal") = SumTotal("CurBal")
            NewTotalRow("Age30") = SumTotal("Age30")
            NewTotalRow("Age60") = SumTotal("Age60")
            NewTotalRow("Age90") = SumTotal("Age90")
            NewTotalRow("Age120") = SumTotal("Age120")
            NewTotalRow("Age121") = SumTotal("Age121")
            NewTotalRow("OpeningBalance") = SumTotal("OpeningBalance")

            NewTotalRow("LastAmount") = SumTotal("LastAmount")
            Tb.Tables("ViewDebitOrCredit").Rows.Add(NewTotalRow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 act only when the matching button is enabled, so they obey the same permissions;
    ''' Escape closes the form. No return value is set, so the function returns False and every key
    ''' still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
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
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Opens the statement report for the clicked row's AccID as a sibling MDI child, passing the
    ''' current branch and 0 for CoID.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim Frm As New FrmReportOfStatmentAccount
        Frm.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        Frm.BrID = CmbBranchName.SelectedValue
        Frm.CoID = 0
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub
    ''' <summary>
    ''' Handling DataError keeps the grid from showing its default error dialog; the error itself is
    ''' ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the report file by language and hands it Tb with the ViewDebitOrCredit table, so the
    ''' printout holds the rows of the last search, separator and total rows included, whatever the
    ''' filters show now. Errors are swallowed.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim FileRpt As String = ""
            If currentLanguage = "ar-Sa" Then
                FileRpt = Application.StartupPath & "\CreditOrDebitAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                FileRpt = Application.StartupPath & "\CreditOrDebitAccountEng.rpt"
            End If
            Dim ClsRpt As New Reports.ClsReport
            ClsRpt.SetvaluesForReport("", Tb, FileRpt, "ViewDebitOrCredit")
            Dim FrmRpt As New FrmMainReport
            FrmRpt.GetValue(3, DTTo.Text, CmbCity.Text, "", "")
            FrmRpt.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs after Load, so the branch combo already holds BranchID. Both permission strings are
    ''' read for the logged-in user and that branch before SetThisFormPermissions, which needs
    ''' PermissionString, and the first FillGridSearch, which needs PermissionStringAcc.
    ''' </summary>
    Private Sub FrmAccountProviderCredit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        FillGridSearch()

    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 across the whole grid each time rows are added, stopping at the
    ''' separator row so the two total rows get no number; errors are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try


            Dim counter = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("AccName").Value.ToString = "====================" Then
                        Exit For
                    End If


                    row.Cells("Sr").Value = counter
                    counter = counter + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Accepts digits, the period (46) and Backspace (8); every other key is discarded.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalance.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 means no balance filter, so the box is disabled; any change of index resets the
    ''' value to 0.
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

    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Shows or hides the three last-payment columns; every search fills them whatever this box is
    ''' set to.
    ''' </summary>
    Private Sub ChKShowPay_CheckedChanged(sender As Object, e As EventArgs) Handles ChKShowPay.CheckedChanged
        If ChKShowPay.Checked Then
            DGVINVOICE.Columns("LastAmount").Visible = True
            DGVINVOICE.Columns("DocDate").Visible = True
            DGVINVOICE.Columns("DocNo").Visible = True
        Else
            DGVINVOICE.Columns("LastAmount").Visible = False
            DGVINVOICE.Columns("DocDate").Visible = False
            DGVINVOICE.Columns("DocNo").Visible = False

        End If
    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub
End Class
