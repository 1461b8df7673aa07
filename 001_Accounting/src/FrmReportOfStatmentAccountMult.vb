''' <summary>
''' Builds an account statement for one or more accounts over a date range, shows it in DGVINVOICE
''' and can print it as a report. FillGridAdju first gives the shared DataSet Tb its
''' ViewStatmentsBalance table. FillGridSearch then clears that table and refills it in a fixed
''' layout: one brought-forward row from ADDTotalPer, the posted movement rows, and four total rows
''' from ADDTotal, whose figures come from the aggregate queries in GetBalance. SumTN and SerialNo
''' depend on that layout and treat the last four rows as totals. Account and branch lists typed as
''' comma-separated text are turned into SQL parameters or escaped literals by SplitInList, InParams
''' and InLiterals. Double-clicking a movement opens the form of its source document, and BTNPRINTED
''' hands Tb to a report.
''' </summary>
Public Class FrmReportOfStatmentAccountMult
    ''' <summary>
    ''' Shared helper instance used throughout the form for settings, messages, lookups and filling
    ''' datasets.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the ViewStatmentsBalance table that the grid binds to and the report prints.
    ''' FillGridAdju creates its columns once; after that only its rows are cleared and refilled.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Adapter created in FillGridAdju and used only there, to fill Tb with its column set.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim g As New Classes.UserControl3
    ''' <summary>
    ''' Account text used for the last displayed search. BTNPRINTED compares it with CmbAccountName
    ''' to decide whether Tb must be refreshed before printing.
    ''' </summary>
    Dim AccNoPrint As String = ""
    ''' <summary>
    ''' Sets defaults before the form appears: the start date from the "D" setting, the cost centers
    ''' for the current branch text, ordering by date (index 1) and single-statement mode (index 0).
    ''' Permissions and the first search wait for the Shown handler.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountMult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillCostCenter()
        CmbOrder.SelectedIndex = 1
        CmbTypeAcc.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reloads the cost-center list for the branches currently in CmbBranch. The query reaches
    ''' filldataset as plain text, so the branch list is inlined through InLiterals with quotes
    ''' escaped rather than bound as parameters. Value 0 is selected first, and GetBalance and
    ''' FillGridSearch treat "0" as no cost-center filter. When CostCenterPosID is set, the combo is
    ''' locked to that cost center.
    ''' </summary>
    Public Sub FillCostCenter()
        Dim TbCostCenter As New DataSet
        Dim sqlSelect As String
        sqlSelect = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & InLiterals(CmbBranch.Text) & ")"
        Clsmain.filldataset(CmbCostCenter, TbCostCenter, sqlSelect, "2")
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Runs one aggregate query chosen by the code F and returns its first column as a number
    ''' through Val. It returns "0" when no row is read or any step throws. DCo and CCo count period
    ''' lines with a non-zero debit or credit. TransDebit, TransCredit and TransDC sum lines dated
    ''' DTFrom to DTTo. PreDebit, PreCredit and PreDC sum lines dated before DTFrom. OPDebit,
    ''' OPCredit and OPDC read opening balances from AccountBalance. Each call opens its own
    ''' connection.
    ''' </summary>
    Public Function GetBalance(ByVal F As String)

        Dim result
        Try
            Dim sqlselect, str1 As String
            str1 = ""

            ' Default kept when the reader returns no row or the query fails; callers pass it
            ' through Val, so it counts as zero.
            result = "0"
            Dim Sqlcon As New SqlClient.SqlConnection
            Dim SqlCmd As New SqlClient.SqlCommand
            Sqlcon.ConnectionString = SqlConstring
            SqlCmd.Connection = Sqlcon
            Sqlcon.Open()
            ' The two prefixes differ, so the generated @Acc and @Bra parameter names cannot
            ' collide on this command.
            Dim accIn As String = InParams(SqlCmd, "Acc", CmbAccountName.Text)
            Dim braIn As String = InParams(SqlCmd, "Bra", CmbBranch.Text)

            ' A selected value of "0" means all cost centers and adds no filter. Otherwise str1
            ' restricts detail lines to the ID list LoadTreeCostCenter returns for the chosen cost
            ' center.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim str As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                str1 = " And CostCenterID  in (" & str & ") "
            End If
            ' Every movement query keeps only lines whose MoveGaid header is in the current
            ' FinancialID, in a selected branch and has Done='True'. str1 is appended after that
            ' subquery, so the cost-center test applies to the detail lines.
            If F = "DCo" Then
                SqlCmd.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID  in (" & accIn & ") and DateGr >= @DateFrom and DateGr <=@DateTo and  DebitLocal<>0  and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "CCo" Then
                SqlCmd.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID  in (" & accIn & ") and DateGr >= @DateFrom and DateGr <=@DateTo and  CreditLocal<>0 and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "TransDebit" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & accIn & ") and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "TransCredit" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & accIn & ") and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "TransDC" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & accIn & ") and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "PreDebit" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D  from MoveGaidDetails where AccID  in (" & accIn & ")  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "PreCredit" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D  from MoveGaidDetails where AccID  in (" & accIn & ")  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "PreDC" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & accIn & ")  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & braIn & ") And Done='True')" & str1 & ")"
            ElseIf F = "OPDebit" Then
                SqlCmd.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0) As D from AccountBalance where AccID  in (" & accIn & ")  and FinancialID=" & FinancialID & " and BranchID in (" & braIn & "))"
            ElseIf F = "OPCredit" Then
                SqlCmd.CommandText = "(select isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID  in (" & accIn & ")  and FinancialID=" & FinancialID & " and BranchID in (" & braIn & "))"
            ElseIf F = "OPDC" Then
                SqlCmd.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0)-isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID  in (" & accIn & ")  and FinancialID=" & FinancialID & " and BranchID in (" & braIn & "))"
            End If
            ' Both dates are bound even for queries that do not use them; If(..., "") substitutes
            ' an empty string when the text is Nothing.
            SqlCmd.Parameters.AddWithValue("@DateFrom", If(DTFrom.Text, ""))
            SqlCmd.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))

            ' Only the first column of the first row is read. Val turns its text into a Double, so
            ' a null or non-numeric value gives 0.
            Dim r = SqlCmd.ExecuteReader
            If r.Read = True Then
                result = Val(r(0).ToString)
            End If
            r.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Adds the brought-forward row that opens the statement: opening balances plus posted
    ''' movements dated before DTFrom. Example: opening debit 500 and credit 200, with earlier debit
    ''' 100 and credit 50, give DebitLocal 600, CreditLocal 250 and Bal 350. It must run right after
    ''' Tb.Clear so this row is index 0, where SumTN starts its running balance.
    ''' </summary>
    Private Sub ADDTotalPer()
        Try

            'Before Period
            Dim TotalOPDebit As String = GetBalance("OPDebit") 'Opening
            Dim TotalOPCredit As String = GetBalance("OPCredit")
            ' Net opening balance, debit minus credit, kept as text and converted with Val where
            ' it is added up.
            Dim TotalOPBal As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))

            Dim TotalPreDebit As String = GetBalance("PreDebit")
            Dim TotalPreCredit As String = GetBalance("PreCredit")
            Dim TotalPreBal As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))

            Dim Row As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            ' MoveCode is null and BraID is never set on this row, and the double-click handler
            ' compares BraID with BranchID before opening anything.
            Row("MoveCode") = System.DBNull.Value
            Row("DateGr") = "====="
            Row("GaneralType") = 0
            Row("DateGrD") = ""
            Row("DebitLocal") = Val(TotalOPDebit) + Val(TotalPreDebit)
            Row("CreditLocal") = Val(TotalOPCredit) + Val(TotalPreCredit)
            Row("TypeNameGaid") = Clsmain.GetMsg("PorBal")
            ' Placeholder; SumTN overwrites BalN with the running balance.
            Row("BalN") = 0
            Row("Bal") = Val(TotalOPBal) + Val(TotalPreBal)
            Tb.Tables("ViewStatmentsBalance").Rows.Add(Row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Appends the four closing rows in a fixed order: line counts, period totals, final totals and
    ''' the closing-balance label. SumTN and SerialNo treat exactly the last four rows as these
    ''' totals, so adding or removing a row here shifts both. Example: a brought-forward Bal of 350
    ''' plus a period Bal of 120 gives a final Bal of 470, labelled as a debit balance.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim TotalDCo As String = GetBalance("DCo")
            Dim TotalCCo As String = GetBalance("CCo")

            Dim TotalTransDebit As String = GetBalance("TransDebit")
            Dim TotalTransCredit As String = GetBalance("TransCredit")
            Dim TotalTransBal As String = Val(GetBalance("TransDebit")) - Val(GetBalance("TransCredit"))

            'Before Period
            Dim TotalOPDebit As String = GetBalance("OPDebit") 'Opening
            Dim TotalOPCredit As String = GetBalance("OPCredit")
            Dim TotalOPBal As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))

            Dim TotalPreDebit As String = GetBalance("PreDebit")
            Dim TotalPreCredit As String = GetBalance("PreCredit")
            Dim TotalPreBal As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))

            Dim Row As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            Row("MoveCode") = System.DBNull.Value
            Row("AccID") = Clsmain.GetMsg("TotalN")
            Row("DateGr") = "====="
            Row("GaneralType") = 0
            Row("DateGrD") = Clsmain.GetMsg("NoMovementsN")
            ' In this row the debit and credit columns hold counts of lines, not amounts. SumTN
            ' stops before the last four rows, so these counts never enter the running balance.
            Row("DebitLocal") = Val(TotalDCo)
            Row("CreditLocal") = Val(TotalCCo)
            Row("Bal") = 0
            Row("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(Row)

            ' Totals of posted lines dated from DTFrom to DTTo, under the same account, branch and
            ' cost-center filters as GetBalance.
            Row = Tb.Tables("ViewStatmentsBalance").NewRow
            Row("AccID") = Clsmain.GetMsg("TotalN")
            Row("MoveCode") = System.DBNull.Value
            Row("DateGr") = "====="
            Row("GaneralType") = 0
            Row("DateGrD") = Clsmain.GetMsg("TotalPeriodN")
            Row("DebitLocal") = Val(TotalTransDebit)
            Row("CreditLocal") = Val(TotalTransCredit)
            Row("Bal") = Val(TotalTransBal)
            Row("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(Row)


            ' Final totals are opening plus before-period plus period amounts, so this Bal equals
            ' the brought-forward Bal plus the period Bal.
            Row = Tb.Tables("ViewStatmentsBalance").NewRow
            Row("AccID") = Clsmain.GetMsg("TotalN")
            Row("MoveCode") = System.DBNull.Value
            Row("DateGr") = "====="
            Row("GaneralType") = 0
            Row("DateGrD") = Clsmain.GetMsg("TotalFinalN")
            Row("DebitLocal") = Val(TotalOPDebit) + Val(TotalPreDebit) + Val(TotalTransDebit)
            Row("CreditLocal") = Val(TotalOPCredit) + Val(TotalPreCredit) + Val(TotalTransCredit)
            Row("Bal") = Val(TotalOPBal) + Val(TotalPreBal) + Val(TotalTransBal)
            Row("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(Row)


            Row = Tb.Tables("ViewStatmentsBalance").NewRow
            Row("AccID") = Clsmain.GetMsg("TotalN")
            Row("MoveCode") = System.DBNull.Value
            Row("DateGr") = "====="
            Row("GaneralType") = 0
            Row("DebitLocal") = 0
            Row("CreditLocal") = 0
            ' Rounded to two decimals before the sign test, so tiny leftovers from Double
            ' arithmetic count as zero. For example, -0.004 rounds to 0 and gets BalanceN, 470
            ' gets BalanceDebit and -15 gets BalanceCredit.
            Row("Bal") = Math.Round(Val(TotalOPBal) + Val(TotalPreBal) + Val(TotalTransBal), 2)
            If Val(Row("Bal")) = 0 Then
                Row("DateGrD") = Clsmain.GetMsg("BalanceN")
            ElseIf Val(Row("Bal")) > 0 Then
                Row("DateGrD") = Clsmain.GetMsg("BalanceDebit")
            ElseIf Val(Row("Bal")) < 0 Then
                Row("DateGrD") = Clsmain.GetMsg("BalanceCredit")
            End If
            Row("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(Row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colours only the BalN cell: pink for a positive running balance and yellow for a negative
    ''' one. Zero keeps the existing style. Any error while reading the cell is swallowed by the
    ''' Try, and the cell stays unformatted.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enables the branch box, Show and Print according to PermissionString. The Shown handler
    ''' loads that string first, so this must not run earlier. Disabled buttons also block the F7
    ''' and F4 shortcuts in ProcessCmdKey.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsP As New Classes.ClsPermissions
        CmbBranch.Enabled = ClsP.HasPermission(PermissionString, 473)
        BtnShow.Enabled = ClsP.HasPermission(PermissionString, 258)
        BtnPrint.Enabled = ClsP.HasPermission(PermissionString, 259)
    End Sub
    ''' <summary>
    ''' Rebuilds the whole statement. It checks each selected account, clears Tb, adds the
    ''' brought-forward row, reads posted movements from ViewMovementsEntry and appends the totals.
    ''' It then computes running balances, rebinds the grid and numbers the rows. The wait form is
    ''' closed on every path: before the early Exit Sub, and after the Try otherwise.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FL As New Classes.FrmPleaseWait
        FL.Show()

        ' Lets the wait form paint before the blocking database work starts on the UI thread.
        Application.DoEvents()
        Try
            Dim sqlSelect As String
            Dim str1, str2 As String
            str1 = ""
            str2 = ""
            Dim Operation As String
            Operation = ""
            ' Picks the movement-type name column for the interface language. The query aliases it
            ' back to TypeNameGaid, so the table column stays the same.
            If currentLanguage = "ar-Sa" Then
                Operation = " TypeNameGaid"
            ElseIf currentLanguage = "en-Us" Then
                Operation = " TypeNameGaidEng"
            End If
            str1 = CmbAccountName.Text
            ' Items are expected in quoted form such as "'101','102'". Splitting each item on the
            ' quote puts the account code in s(1); for example, "'101'" gives "", "101", "". An
            ' item without a quote makes s(1) fail, and the outer Catch ends the search.
            Dim str As Array = str1.Split(",")

            For i As Integer = 0 To str.Length - 1
                str2 = str(i)
                Dim s As Array = str2.Split("'")
                If CmbAccountName.Text <> "" Then
                    ' Code "0" is skipped. Any other account for which GetBalanceAcc returns True
                    ' stops the search with the NotActiveAccount message.
                    If s(1) <> "0" Then
                        If Clsmain.GetBalanceAcc(s(1), PermissionStringAcc) = True Then
                            ' Exit Sub skips the DBOperation and FL.Close calls at the end of the
                            ' method, so both are done here first.
                            Clsmain.DBOperation()
                            FL.Close()
                            MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                            Exit Sub
                        End If
                    End If
                End If

            Next


            ' Clear removes the rows but keeps the columns created by FillGridAdju, which NewRow
            ' needs.
            Tb.Clear()

            ' Must come before the movement rows so the brought-forward row is first.
            ADDTotalPer()
            ' The command is created before the filter text because InParams adds the @Acc
            ' parameters to it while str21 is built.
            Dim SqlCom08 As New SqlClient.SqlCommand
            Dim str21 As String = ""
            str21 = str21 & " and AccID in (" & InParams(SqlCom08, "Acc", CmbAccountName.Text) & ")"

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim strCostCenter As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                str21 = str21 & " And CostCenterID  in (" & strCostCenter & ") "
            End If

            ' ORDER BY is appended last, after every filter, so str21 can simply close the WHERE
            ' clause. Index 0 gives a single statement. Any other index puts AccID first in every
            ' ordering, so each account's lines stay together for the grouped report that
            ' BTNPRINTED picks.
            If CmbTypeAcc.SelectedIndex = 0 Then

                '0  Multi Sort Option 4 Sort By
                If CmbOrder.SelectedIndex = 0 Then 'No
                    ' DocNo is cast to BIGINT so document numbers sort numerically (2 before 10),
                    ' which needs every DocNo in the result to hold an integer.
                    str21 = str21 & " Order by BranchCode,Cast(DocNo as BIGINT),MoveCode"
                ElseIf CmbOrder.SelectedIndex = 1 Then 'Date
                    str21 = str21 & " Order by DateGrD,MoveCode"
                ElseIf CmbOrder.SelectedIndex = 2 Then 'TypeName
                    str21 = str21 & " Order by GaneralType,MoveCode"
                ElseIf CmbOrder.SelectedIndex = 3 Then 'No
                    str21 = str21 & " Order by MoveCode"
                End If
            Else
                '0  Multi Sort Option 4 Sort By
                If CmbOrder.SelectedIndex = 0 Then 'No
                    str21 = str21 & " Order by AccID,Cast(DocNo as BIGINT),MoveCode"
                ElseIf CmbOrder.SelectedIndex = 1 Then 'Date
                    str21 = str21 & " Order by AccID,DateGrD,MoveCode"
                ElseIf CmbOrder.SelectedIndex = 2 Then 'TypeName
                    str21 = str21 & " Order by AccID,GaneralType,MoveCode"
                ElseIf CmbOrder.SelectedIndex = 3 Then 'No
                    str21 = str21 & " Order by AccID,MoveCode"
                End If
            End If


            Dim Sqlcon08 As New SqlClient.SqlConnection
            Sqlcon08.ConnectionString = SqlConstring

            SqlCom08.Connection = Sqlcon08
            Sqlcon08.Open()
            ' Reads only posted entries (Done='True') in the current FinancialID, the selected
            ' branches and the DTFrom to DTTo range on DateGrD. The @Bra parameters are added to
            ' the same command inside this line under their own prefix.
            SqlCom08.CommandText = "Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal," & Operation & " as TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,AccID,AccName,AccNameEng,EntDocNo   from ViewMovementsEntry where  DateGrD >= @DateFrom and DateGrD <=  @DateTo And Done='True' and BranchID in (" & InParams(SqlCom08, "Bra", CmbBranch.Text) & ") and FinancialID=" & FinancialID & str21 & "  "
            SqlCom08.Parameters.AddWithValue("@DateFrom", If(DTFrom.Text, ""))
            SqlCom08.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))
            'Function GetSplit(Details, '0')
            Dim s08 As SqlClient.SqlDataReader
            s08 = SqlCom08.ExecuteReader
            While (s08.Read())
                Dim Row As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
                Row("MoveCode") = s08("MoveCode").ToString
                Row("DateGr") = s08("DateGr").ToString
                ' Types 0 and 16 show the entry's own DocNo; every other type shows EntDocNo. The
                ' double-click handler later passes this DocNo value to the source form for all
                ' types except 16 and 100 and above.
                If Val(s08("GaneralType").ToString) = 0 Or Val(s08("GaneralType").ToString) = 16 Then
                    Row("DocNo") = s08("DocNo").ToString
                Else
                    Row("DocNo") = s08("EntDocNo").ToString
                End If
                Row("DateGrD") = s08("DateGrD").ToString
                Row("GaneralType") = s08("GaneralType").ToString
                ' Val converts the text to a Double, so a null amount becomes 0 instead of failing
                ' the row.
                Row("DebitLocal") = Val(s08("DebitLocal").ToString)
                Row("CreditLocal") = Val(s08("CreditLocal").ToString)
                Row("TypeNameGaid") = s08("TypeNameGaid").ToString
                Row("Bal") = Val(s08("Bal").ToString)
                Row("BalN") = 0
                Row("AccTo") = s08("AccTo").ToString
                Row("Details") = s08("Details").ToString
                Row("BraID") = s08("BraID").ToString


                Row("AccID") = s08("AccID").ToString
                If currentLanguage = "ar-Sa" Then
                    Row("AccName") = s08("AccName").ToString
                ElseIf currentLanguage = "en-Us" Then
                    Row("AccName") = s08("AccNameEng").ToString
                End If
                Tb.Tables("ViewStatmentsBalance").Rows.Add(Row)

            End While
            SqlCom08.Dispose()
            s08.Close()
            Sqlcon08.Close()

            ' Totals must be appended after the movement rows so that they are the last four rows
            ' SumTN and SerialNo expect.
            ADDTotal()

            ' Running balances are written into Tb before binding. SerialNo runs after binding
            ' because it writes grid cells, not table columns.
            SumTN()
            DGVINVOICE.DataSource = Tb.Tables("ViewStatmentsBalance")
            SerialNo()
            ' Records which account list the grid now shows, for the refresh check in BTNPRINTED.
            AccNoPrint = CmbAccountName.Text


            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        FL.Close()
    End Sub
    ''' <summary>
    ''' Makes the last grid row, the closing-balance row, current so the grid scrolls to the end.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE(DGVINVOICE.Columns("MoveCode").Index, DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row's index into the Sr grid column, stopping at the first of the last four rows
    ''' so the totals stay unnumbered. The brought-forward row gets 0. Example: with 7 rows, rows 0
    ''' to 2 get 0, 1 and 2, and the loop exits at index 3. Sr is not among the columns FillGridAdju
    ''' creates in Tb, so the numbers exist only in the grid and are rewritten after each rebind.
    ''' </summary>
    Sub SerialNo()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If (DGVINVOICE.Rows.Count - 4 = row.Index) Then
                Exit For
            End If
            row.Cells("Sr").Value = row.Index
        Next
    End Sub
    ''' <summary>
    ''' Accumulates debit minus credit over every row except the last four, stores the result in
    ''' BalN rounded to two decimals, and copies the final value into the closing-balance row. The
    ''' accumulator itself is not rounded. Example: brought-forward 100/0, then 0/30 and 50/0, then
    ''' four totals give Count 7. The loop covers rows 0 to 2 and sets BalN to 100, 70 and 120, and
    ''' row 6 also gets 120. With fewer than five rows the loop does not run and 0 is returned.
    ''' </summary>
    Function SumTN()
        Dim ReportTN As Object = 0
        Dim count As Integer = 0
        For count = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 5
            ReportTN = (Val(Tb.Tables("ViewStatmentsBalance").Rows(count)("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(count)("CreditLocal")) + Val(ReportTN))
            Tb.Tables("ViewStatmentsBalance").Rows(count)("BalN") = Math.Round(Val(ReportTN), 2)
            If count = Tb.Tables("ViewStatmentsBalance").Rows.Count - 5 Then
                ' count + 4 is the last row index, the closing-balance row added by ADDTotal.
                Tb.Tables("ViewStatmentsBalance").Rows(count + 4)("BalN") = Math.Round(Val(ReportTN), 2)
            End If
        Next
        Return ReportTN
    End Function
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Fills Tb from ViewMovementsEntry with the column set the statement uses, including BalN as a
    ''' decimal from 0.00. This creates the ViewStatmentsBalance table that every other method adds
    ''' rows to. The Shown handler calls it before the first FillGridSearch, which clears any rows
    ''' fetched here.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            Ad = New SqlClient.SqlDataAdapter("Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal,TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,dbo.GetSplit(Details,'1') as Details,BranchID As BraID,0.00 as BalN,AccID,AccName   from ViewMovementsEntry where BranchID=0", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewStatmentsBalance")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 act like the Show and Print buttons only while those buttons are enabled, so the
    ''' permission checks also cover the shortcuts. Escape closes the form. The return value is
    ''' never assigned, so the function returns False for every key, and MyBase.ProcessCmdKey is not
    ''' called.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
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
        If keyData = Keys.Escape Then Me.Close()
    End Function
    ''' <summary>
    ''' Opens the document behind a movement row, chosen by GaneralType, but only when the row's
    ''' BraID equals the current BranchID. Brought-forward and total rows have no BraID. Comparing
    ''' GaneralType text with numbers makes VB convert the text, so "16" matches 16 and the &gt;=
    ''' 100 test is numeric. Most types pass DocNo through GetInvoiceRef; types 16 and 100 and above
    ''' pass MoveCode. Each form takes its width from GetSizeWForm unless that returns "0", and
    ''' opens under this form's MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString <> BranchID Then
                Exit Sub
            End If
            If DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 14 Then
                ' A count of exactly 1 in ViewAllVouchers_VouchersDetails for this voucher opens
                ' the simple payment voucher form; any other count opens the composite form.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim frm = New Accounting.FrmPaymentVouchers()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                Else
                    Dim frm = New Accounting.FrmPaymentVouchersComposite()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                End If

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 15 Then
                ' Same choice as for type 14, with FrmValueVoucher "1", between the simple and
                ' composite receipt voucher forms.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim frm = New Accounting.FrmReceiptVouchers()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                Else
                    Dim frm = New Accounting.FrmReceiptVouchersComposite()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                End If

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 16 Then
                Dim frm = New Accounting.FrmMovementsEntry()
                frm.DocNoR = Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString, String))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString >= 100 Then
                Dim frm = New Accounting.FrmMovementsEntry()
                frm.DocNoR = Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString, String))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 9 Then
                Dim frm = New PointOfSales.FrmSalesInvoices()
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Sales")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 10 Then
                Dim frm = New PointOfSales.FrmReturnSalesInvoices()
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Sales")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 12 Then
                Dim frm = New Purchases.FrmPurchaseInvoices()
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Purch")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 13 Then
                Dim frm = New Purchases.FrmReturnPurchasesInvoices()
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 17 Then
                Dim frm = New Accounting.FrmDiscountVouchers()
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Vou")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 18 Then
                Dim frm = New Purchases.FrmExpPurchases_Sales()
                frm.InExp = Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 19 Then
                Dim frm = New PointOfSales.FrmExpeesSales()
                frm.InExp = Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 5 Then
                Dim frm = New Inventory_Stocks.FrmTransferBranches()
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 6 Then
                Dim frm = New Inventory_Stocks.FrmReceivesBranches()
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 1 Then
                Dim frm = New Inventory_Stocks.FrmEditAdjustment()
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 2 Then
                Dim frm = New Inventory_Stocks.FrmEditAdjustment()
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                ' Types 1 and 2 open the same adjustment form; only the first argument to
                ' GetTypeAddj differs, 0 versus 1.
                frm.GetTypeAddj(1, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 7 Then
                Dim frm = New Inventory_Stocks.FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Dif")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 3 Then
                Dim frm = New Inventory_Stocks.FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 4 Then
                Dim frm = New Inventory_Stocks.FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 21 Then
                Dim frm = New FrmFxiedAsset()
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Ass")
                End If
                ' Types 21 and 22 both open FrmFxiedAsset but look up the AssetID in different
                ' tables. Type 21 looks it up by AssetNo in FxiedAssetsDetails and type 22 by
                ' AssetCode in FxiedAssets, both limited to the current branch.
                frm.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)), "BranchID", BranchID))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 22 Then
                Dim frm = New FrmFxiedAsset()
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Ass")
                End If
                frm.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)), "BranchID", BranchID))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 37 Then
                Dim frm = New Accounting.FrmBankDeposits()
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Vou")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 30 Then
                Dim frm = New PointOfSales.FrmInvoiceJobOrder()
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Book")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 31 Then
                Dim frm = New PointOfSales.FrmReturnInvoiceJobOrder()
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("RBook")
                End If
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(CType(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString, String)))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Because this event has a handler, the grid does not show its default error dialog, and bad
    ''' cell values are passed over silently.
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
    ''' Prints the current statement. If the account text differs from AccNoPrint, the search runs
    ''' again first so that Tb matches it. Only the account text is compared, not the dates, branch
    ''' or cost center. CmbTypeAcc 0 uses the single-statement report and any other index the
    ''' grouped one. Each has an Arabic and an English file, with a title built from DTFrom and
    ''' DTTo.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim FRH As New Reports.FrmMainReport
            Dim Name, ReportPath, TypePrint As String

            Name = ""
            ReportPath = ""
            If AccNoPrint <> CmbAccountName.Text Then
                FillGridSearch()
            End If
            If CmbTypeAcc.SelectedIndex = 0 Then
                '      MultiAccounting
                If currentLanguage = "ar-Sa" Then
                    ReportPath = Application.StartupPath & "\StatmentBalance.rpt"
                    Name = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    ReportPath = Application.StartupPath & "\StatmentBalanceEng.rpt"
                    Name = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""

                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    ReportPath = Application.StartupPath & "\StatmentBalanceGroup.rpt"
                    Name = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    Name = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                    ReportPath = Application.StartupPath & "\StatmentBalanceGroupEng.rpt"

                End If
            End If
            Dim RP1 = New Reports.ClsReport
            ' Tb goes to the report with its ViewStatmentsBalance table, including the
            ' brought-forward and total rows.
            RP1.SetvaluesForReport("", Tb, ReportPath, "ViewStatmentsBalance")
            Dim NAMEBraWa As String = ""
            Dim R1 As Array
            ' One branch code gives that branch's name from BranchsAndWarehouse in the current
            ' language; several codes give the MultiBranch message. An empty branch box still
            ' splits into one empty item and is looked up as such.
            R1 = CmbBranch.Text.Split(",")
            If R1.Length = 1 Then

                If currentLanguage = "ar-Sa" Then
                    NAMEBraWa = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", R1(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    NAMEBraWa = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", R1(0), "BWType", "0")
                End If

            ElseIf R1.Length > 1 Then
                NAMEBraWa = Clsmain.GetMsg("MultiBranch")
            End If

            If CmbTypeAcc.SelectedIndex = 0 Then
                ' Single mode passes the joined account names, then branch and cost center as one
                ' text; grouped mode passes branch and cost center as separate arguments.
                FRH.GetValue(9, Name, GetAllNameAccount(), NAMEBraWa & " - " & CmbCostCenter.Text, "")
            Else
                FRH.GetValue(9, Name, NAMEBraWa, CmbCostCenter.Text, "")
            End If
            FRH.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the names of the selected accounts from TreeAccount in the current language. Empty
    ''' names are skipped, and the rest are joined with line breaks, so two names become one text
    ''' with a break between them. Returns "" when nothing matches; errors are swallowed and keep
    ''' whatever was built so far.
    ''' </summary>
    Public Function GetAllNameAccount()
        Dim result
        Try
            Dim Operation As String = ""
            Dim NameField As String = ""
            If currentLanguage = "ar-Sa" Then
                NameField = "AccName"
            ElseIf currentLanguage = "en-Us" Then
                NameField = "AccNameEng"
            End If
            result = ""
            Dim Sqlcon As New SqlClient.SqlConnection
            Dim SqlCmd As New SqlClient.SqlCommand
            Sqlcon.ConnectionString = SqlConstring
            SqlCmd.Connection = Sqlcon
            Sqlcon.Open()
            SqlCmd.CommandText = "SELECT " & NameField & " as AccName FROM   TreeAccount WHERE  AccID in (" & InParams(SqlCmd, "Acc", CmbAccountName.Text) & ") "
            Dim r3 As SqlClient.SqlDataReader
            r3 = SqlCmd.ExecuteReader
            While r3.Read
                If r3("AccName").ToString <> "" Then
                    If result = "" Then
                        result = r3("AccName").ToString
                    Else
                        result = result & vbNewLine & r3("AccName").ToString
                    End If
                End If
            End While
            SqlCmd.Dispose()
            r3.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
        Return result
    End Function
    ''' <summary>
    ''' The setup order matters. Permission strings load before SetThisFormPermissions reads them,
    ''' and FillGridAdju creates Tb's table before FillGridSearch fills it. An error in any step is
    ''' swallowed and skips the remaining steps.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountMult_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
            PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
            SetThisFormPermissions()
            FillGridAdju()
            FillGridSearch()
            CmbAccountName.Focus()
            g.GetValType("")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the account tree picker modally and replaces the account box with its SqlAcc text.
    ''' FillGridSearch and InParams later parse that text as a comma list of quoted codes.
    ''' </summary>
    Private Sub BtnAddAcc_Click(sender As Object, e As EventArgs) Handles BtnAddAcc.Click
        Dim frmTreeAccountSelect As New FrmTreeAccountSelect()
        frmTreeAccountSelect.ShowDialog()
        CmbAccountName.Text = frmTreeAccountSelect.SqlAcc
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog with Frm set to "1". A returned NOR other than "0"
    ''' becomes the selected cost center. On Error Resume Next lets any failure pass silently.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F = New BasicData.FrmSearchData()
                F.Frm = "1"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = F.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        ' Leaving the branch box reloads the cost centers so the list matches the branches typed
        ' there.
        FillCostCenter()
    End Sub
    ''' <summary>
    ''' Splits a comma list into values for IN clauses and trims each item. A quoted item becomes
    ''' its inner text with doubled quotes undone, an integer item becomes a Long, and anything else
    ''' stays as text. Example: "'A''B', 12, x" gives "A'B", 12 and "x". Null or empty input yields
    ''' one empty string, not an empty list.
    ''' </summary>
    Private Function SplitInList(ByVal list As String) As List(Of Object)
        Dim values As New List(Of Object)
        For Each item As String In If(list, "").Split(","c)
            Dim value As String = item.Trim()
            Dim number As Long
            If value.Length >= 2 AndAlso value.StartsWith("'") AndAlso value.EndsWith("'") Then
                values.Add(value.Substring(1, value.Length - 2).Replace("''", "'"))
            ElseIf Long.TryParse(value, number) Then
                values.Add(number)
            Else
                values.Add(value)
            End If
        Next
        Return values
    End Function
    Private Function InParams(ByVal command As SqlClient.SqlCommand, ByVal prefix As String, ByVal list As String) As String
        Dim names As New List(Of String)
        For Each value As Object In SplitInList(list)
            Dim name As String = "@" & prefix & names.Count
            command.Parameters.AddWithValue(name, value)
            names.Add(name)
        Next
        Return String.Join(",", names)
    End Function
    ''' <summary>
    ''' Builds the same IN list as inline SQL literals for queries that take no parameters. Longs
    ''' are written as digits; everything else is quoted with inner quotes doubled. Example: "3,
    ''' 'O''K'" gives "3,'O''K'".
    ''' </summary>
    Private Function InLiterals(ByVal list As String) As String
        Dim items As New List(Of String)
        For Each value As Object In SplitInList(list)
            If TypeOf value Is Long Then
                items.Add(value.ToString())
            Else
                items.Add("'" & value.ToString().Replace("'", "''") & "'")
            End If
        Next
        Return String.Join(",", items)
    End Function
End Class
