' Builds one account statement from several yearly databases on the same server, shows it in a
' grid and can print it. On load the form lists the sibling databases whose names share the
' current database's prefix. When the form is shown it loads permissions, creates the empty
' ViewStatmentsBalance table in Tb and runs a first load. Each load clears Tb, adds an
' opening-balance row from the first checked database, appends the account's movements from every
' checked database in list order, recomputes the running balance, numbers the grid rows and
' appends four summary rows. SqlCon is the shared state behind every data query; it is pointed at
' each checked database in turn before the data methods run.
Imports BasicData
Imports Classes
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Public Class FrmReportOfStatmentAccountYears
    ''' <summary>
    ''' Shared helper that supplies settings, localized messages, single-value lookups and combo
    ''' filling to every part of the form.
    ''' </summary>
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the ViewStatmentsBalance table. FillGridAdju creates it, ADDTotalPer, FillGridSearch
    ''' and ADDTotal add rows to it, DGVINVOICE is bound to it and BTNPRINTED hands it to the
    ''' report. Its columns come only from FillGridAdju's query, so every row built elsewhere must
    ''' use those column names.
    ''' </summary>
    Private Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private g As New UserControl3
    ''' <summary>
    ''' Connection string used by GetBalance, GetFinincelData and FillGridSearch. ADDTotalPer and
    ''' GetDataAccountYear overwrite it with one built for a checked database, and after a load it
    ''' still points at the last checked one.
    ''' </summary>
    Dim SqlCon As String = SqlConstring
    ''' <summary>
    ''' Account number of the last successful FillGridSearch. BTNPRINTED compares it with the combo
    ''' so it can reload before printing when the account has changed.
    ''' </summary>
    Dim AccNoPrint As String = ""
    ''' <summary>
    ''' Seeds the start date from the "D" setting, fills the database list and the cost centres,
    ''' then picks date order. The report is not loaded here; that happens in the Shown handler.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountYears_Load(sender As Object, e As EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        BindDatabaseNames()

        FillCostCenter()
        ' Index 1 selects "Order by DateGrD,MoveCode" in FillGridSearch.
        CmbOrder.SelectedIndex = 1

    End Sub
    ''' <summary>
    ''' Fills CmbCostCenter from MainData rows with MFrmValue=5 that belong to the branches typed in
    ''' CmbBranch. CmbBranch_Leave calls this again, so the list follows branch edits.
    ''' </summary>
    Sub FillCostCenter()
        Dim B As String
        Dim Dt As New DataSet
        B = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5" & " and MBranchID in (" & BranchListLiteral() & ")"
        Clsmain.filldataset(CmbCostCenter, Dt, B, 2)
        ' A selected value of 0 means "all cost centres": GetBalance and FillGridSearch add no
        ' cost-centre filter when the value is "0".
        CmbCostCenter.SelectedValue = 0
        ' When the session is tied to one cost centre, the combo is forced to that centre and
        ' locked, so every query is filtered by it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Turns the comma-separated branch text into a quoted SQL list, doubling any embedded single
    ''' quote. Example: "1, 2" gives "'1','2'". Empty text still yields one element, so the result
    ''' is "''".
    ''' </summary>
    Private Function BranchListLiteral() As String
        Dim parts() As String = CmbBranch.Text.Split(","c)
        For i As Integer = 0 To parts.Length - 1
            parts(i) = "'" & parts(i).Trim().Replace("'", "''") & "'"
        Next
        Return String.Join(",", parts)
    End Function
    Private Function AddBranchParameters(ByVal command As SqlCommand) As String
        Dim parts() As String = CmbBranch.Text.Split(","c)
        Dim names(parts.Length - 1) As String
        For i As Integer = 0 To parts.Length - 1
            names(i) = "@BranchID" & i
            command.Parameters.AddWithValue(names(i), parts(i).Trim())
        Next
        Return String.Join(",", names)
    End Function
    ''' <summary>
    ''' Lists the server's user databases that belong to the same family as the current database and
    ''' checks all of them. Every error is swallowed, which leaves the list empty or partly filled.
    ''' </summary>
    Private Sub BindDatabaseNames()
        CKBFileName.Items.Clear()
        CKBFileName.Items.Remove(CKBFileName.DisplayMember)
        Try
            Dim sqlConnect As New SqlConnection
            Dim TableName As String = ""
            ' This local Tb hides the form's Tb, so the database list never touches the statement
            ' table.
            Dim Tb As New DataSet
            Dim mySplit As Array
            Dim mySplit2 As Array
            Dim Dbname1 As String = ""
            Dim Dbname2 As String = ""
            If AppTyp = 0 Then
                ' The DataBase keyword is left empty, so the connection opens the login's default
                ' database; only sys.databases is read through it.
                sqlConnect = New SqlConnection("Server=" & DbPath & ";DataBase=" & ";Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                sqlConnect = New SqlConnection("Server=" & DbPath & ";DataBase=" & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")
            End If

            ' database_id values 1 to 4 are SQL Server's system databases, so they are excluded.
            ' Ordering by name decides which checked database counts as "first" in ADDTotalPer.
            Dim sql As String = "SELECT * FROM sys.databases d WHERE d.database_id > 4  order by name"
            Dim DAdapt As New System.Data.SqlClient.SqlDataAdapter(sql, sqlConnect)
            Tb.Clear()
            DAdapt.Fill(Tb, "T")
            Dim i As Integer = 0
            For i = 0 To Tb.Tables("T").Rows.Count - 1
                Try
                    Dbname1 = Tb.Tables("T").Rows(i)("name")
                    Dbname2 = DBName
                    ' Names are compared as prefix_number. Example with current DBName "Shop_3":
                    ' "Shop_1" and "Shop_3" are kept, while "Shop_4" and "Other_1" are dropped.
                    ' Val turns a non-numeric suffix into 0.
                    mySplit = Dbname1.Split("_")
                    mySplit2 = Dbname2.Split("_")

                    If mySplit2(0) = mySplit(0) Then
                        If Val(mySplit2(1)) >= Val(mySplit(1)) Then
                            CKBFileName.Items.Add(Tb.Tables("T").Rows(i)("name"))
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next

            DAdapt.Dispose()
            ' Every listed database starts checked, so by default a load spans all earlier years
            ' as well as the current one.
            For Y As Integer = 0 To CKBFileName.Items.Count - 1
                CKBFileName.SetItemCheckState(Y, CheckState.Checked)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Summary helper used by ADDTotal that reads the bound grid rows, not Tb. "CD"/"CC" count
    ''' movement rows with a non-zero debit or credit, "TD"/"TC" sum those amounts, and "DN"/"CN"
    ''' sum every row from the top. Any other code returns 0.
    ''' </summary>
    Public Function SUMTotal(ByVal T As String)
        SUMTotal = 0

        If T = "CD" Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Opening and summary rows have a null MoveCode, which becomes "". Because "" is
                ' not greater than "0", only real movement rows are counted or summed.
                If row.Cells("MoveCode").Value.ToString > "0" And Val(row.Cells("DebitLocal").Value) <> 0 Then SUMTotal = Val(SUMTotal) + 1
            Next
        ElseIf T = "CC" Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("MoveCode").Value.ToString > "0" And Val(row.Cells("CreditLocal").Value) <> 0 Then SUMTotal = Val(SUMTotal) + 1
            Next
        ElseIf T = "TD" Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("MoveCode").Value.ToString > "0" And Val(row.Cells("DebitLocal").Value) <> 0 Then SUMTotal = Val(SUMTotal) + Val(row.Cells("DebitLocal").Value)
            Next
        ElseIf T = "TC" Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("MoveCode").Value.ToString > "0" And Val(row.Cells("CreditLocal").Value) <> 0 Then SUMTotal = Val(SUMTotal) + Val(row.Cells("CreditLocal").Value)
            Next
        ElseIf T = "DN" Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Stops at the first row labelled NoMovementsN, which is ADDTotal's first summary
                ' row. The result is therefore the opening row plus all movements. Example:
                ' opening debit 100 and movement debits 50 give DN = 150.
                If row.Cells("DateGrD").Value.ToString = Clsmain.GetMsg("NoMovementsN") Then Exit For Else SUMTotal = Val(SUMTotal) + Val(row.Cells("DebitLocal").Value)
            Next
        ElseIf T = "CN" Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("DateGrD").Value.ToString = Clsmain.GetMsg("NoMovementsN") Then Exit For Else SUMTotal = Val(SUMTotal) + Val(row.Cells("CreditLocal").Value)
            Next
        End If
    End Function
    ''' <summary>
    ''' Returns one amount for the selected account in the current SqlCon database and financial
    ''' year. "PreDebit"/"PreCredit" sum posted detail lines dated before DTFrom, and
    ''' "OPDebit"/"OPCredit" sum the stored start balances. All four are limited to the chosen
    ''' branches.
    ''' </summary>
    Public Function GetBalance(ByVal F As String)
        Try

            Dim SBranch As String = ""

            ' Set before any database work, so a failed connection or query, or an unrecognised F
            ' that leaves CommandText empty, returns "0" through the empty Catch.
            GetBalance = "0"
            Dim sqlconnect As New SqlConnection
            sqlconnect.ConnectionString = SqlCon
            Dim sqlcommand As New SqlCommand
            sqlcommand.Connection = sqlconnect
            sqlconnect.Open()
            Dim BranchList As String = AddBranchParameters(sqlcommand)
            Dim sqlreader As SqlDataReader
            ' Cost-centre filtering uses the list LoadTreeCostCenter returns for the chosen
            ' centre. It applies only to the two "Pre" queries, because SBranch is not appended to
            ' the AccountBalance queries.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim St As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                SBranch = " And CostCenterID  in (" & St & ") "
            End If
            If F = "PreDebit" Then
                ' The branch and Done='True' conditions sit in the subquery on MoveGaid headers,
                ' while the date, account and cost-centre conditions apply to the detail lines.
                sqlcommand.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D  from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=@FinancialID And Done='True' and BranchID in (" & BranchList & ")) " & SBranch & ")"
            ElseIf F = "PreCredit" Then
                sqlcommand.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D  from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=@FinancialID And Done='True' and BranchID in (" & BranchList & ")) " & SBranch & ")"
            ElseIf F = "OPDebit" Then
                sqlcommand.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=@FinancialID and BranchID in (" & BranchList & "))"
            ElseIf F = "OPCredit" Then
                sqlcommand.CommandText = "(select isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=@FinancialID and BranchID in (" & BranchList & "))"
            End If
            ' All three parameters are added for every F. The start-balance queries do not
            ' reference @DateFrom, and SQL Server ignores the unused one.
            sqlcommand.Parameters.AddWithValue("@AccID", CmbAccountName.Text)
            sqlcommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            sqlcommand.Parameters.AddWithValue("@FinancialID", FinancialID)

            sqlreader = sqlcommand.ExecuteReader
            ' The aggregate is wrapped in isnull, so one row always comes back; Val converts it to
            ' a number.
            If sqlreader.Read Then GetBalance = Val(sqlreader(0).ToString)
            sqlreader.Close()
            sqlconnect.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reads BeginingFYGr from the first row of FinancialYear in the database SqlCon currently
    ''' points at. There is no WHERE clause, and on no row or any error the function returns
    ''' Nothing.
    ''' </summary>
    Public Function GetFinincelData()
        Try
            Dim sqlconnect As New SqlConnection
            sqlconnect.ConnectionString = SqlCon
            Dim sqlcommand As New SqlCommand
            sqlcommand.Connection = sqlconnect
            sqlconnect.Open()
            sqlcommand.CommandText = "SELECT BeginingFYGr FROM  FinancialYear"
            Dim sqlreader As SqlDataReader
            sqlreader = sqlcommand.ExecuteReader
            If sqlreader.Read Then GetFinincelData = sqlreader("BeginingFYGr")
            sqlcommand.Dispose()
            sqlreader.Close()
            sqlconnect.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Adds the single opening-balance row. It uses only the first checked database: it points
    ''' SqlCon there, resets DTFrom to that database's financial-year start, and sums start balances
    ''' plus movements before that date. If nothing is checked, no row is added.
    ''' </summary>
    Private Sub ADDTotalPer()
        Try
            Dim z As Int16 = 0
            For Y As Integer = 0 To CKBFileName.Items.Count - 1
                If CKBFileName.GetItemChecked(Y) Then
                    z = z + 1
                    If AppTyp = 0 Then
                        SqlCon = "Server=" & DbPath & ";DataBase=" & CKBFileName.Items(Y) & ";Integrated Security=True;"
                    ElseIf AppTyp = 1 Then
                        SqlCon = "Server=" & DbPath & ";DataBase=" & CKBFileName.Items(Y) & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
                    End If
                    ' DTFrom must be set before the GetBalance calls below, because the "Pre"
                    ' queries use it as their cut-off. The new value also becomes the lower date
                    ' bound for every FillGridSearch in the same load.
                    If z = 1 Then DTFrom.Text = GetFinincelData()
                    Dim newRow As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow()
                    newRow("MoveCode") = DBNull.Value
                    newRow("DateGr") = "====="
                    newRow("GaneralType") = 0
                    newRow("DateGrD") = ""
                    ' Example: StartDebit 100 plus earlier debits 20, against StartCredit 0 plus
                    ' earlier credits 30, gives Debit 120, Credit 30 and Bal 90.
                    newRow("DebitLocal") = GetBalance("OPDebit") + GetBalance("PreDebit")
                    newRow("CreditLocal") = GetBalance("OPCredit") + GetBalance("PreCredit")

                    newRow("TypeNameGaid") = Clsmain.GetMsg("PorBal")
                    ' Placeholder only; SumTN overwrites BalN for every row once movements are
                    ' loaded.
                    newRow("BalN") = 0
                    newRow("Bal") = Math.Round(Val(newRow("DebitLocal")) - Val(newRow("CreditLocal")), 2)
                    Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)
                    ' Ends the loop after the first checked database, so later databases add
                    ' movements but no opening row.
                    Exit For
                End If
            Next
        Catch EX As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends four summary rows after the movements: movement counts, period totals, totals
    ''' including the opening row, and the closing balance with its debit/credit label. All of them
    ''' use "=====" as DateGr and a null MoveCode, so the SUMTotal filters skip them.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim newRow As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DateGrD") = Clsmain.GetMsg("NoMovementsN")
            ' The grid must already be bound to Tb, since SUMTotal reads DGVINVOICE rows; rows
            ' added here show up in the grid before the next SUMTotal call runs.
            newRow("DebitLocal") = SUMTotal("CD")
            newRow("CreditLocal") = SUMTotal("CC")
            newRow("Bal") = 0
            newRow("BalN") = DBNull.Value
            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)

            newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DateGrD") = Clsmain.GetMsg("TotalPeriodN")
            ' Period totals cover movement rows only and exclude the opening balance, unlike the
            ' "DN"/"CN" row below.
            newRow("DebitLocal") = SUMTotal("TD")
            newRow("CreditLocal") = SUMTotal("TC")
            newRow("Bal") = 0
            newRow("BalN") = DBNull.Value
            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)

            newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DateGrD") = Clsmain.GetMsg("TotalFinalN")
            ' Each row's totals are computed before that row is added. "DN"/"CN" therefore stop at
            ' the count row added above and do not include the period-total row.
            newRow("DebitLocal") = SUMTotal("DN")
            newRow("CreditLocal") = SUMTotal("CN")
            newRow("Bal") = 0
            newRow("BalN") = DBNull.Value
            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)


            newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DebitLocal") = 0
            newRow("CreditLocal") = 0
            newRow("Bal") = 0
            ' Closing balance = final debit minus final credit, rounded to 2 places. Example: DN
            ' 150 and CN 30 give 120, which is labelled BalanceDebit.
            newRow("BalN") = Math.Round(Val(SUMTotal("DN")) - Val(SUMTotal("CN")), 2)
            ' Zero gives the neutral label, a positive value the debit label and a negative value
            ' the credit label.
            If Val(newRow("BalN")) = 0 Then newRow("DateGrD") = Clsmain.GetMsg("BalanceN") Else If Val(newRow("BalN")) > 0 Then newRow("DateGrD") = Clsmain.GetMsg("BalanceDebit") Else If Val(newRow("BalN")) < 0 Then newRow("DateGrD") = Clsmain.GetMsg("BalanceCredit")

            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)
        Catch EX As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Colours the running-balance cell pink when BalN is positive and yellow when it is negative.
    ''' Any exception, such as a row whose BalN is null, leaves the cell with its default style.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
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
    ''' Enables the branch combo, Show and Print from PermissionString, which the Shown handler
    ''' loads just before calling this. ProcessCmdKey checks the same Enabled flags, so the F7/F4
    ''' shortcuts follow these permissions.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim userPermissions As New ClsPermissions
        Me.CmbBranch.Enabled = userPermissions.HasPermission(PermissionString, 473)
        BtnShow.Enabled = userPermissions.HasPermission(PermissionString, 258)
        BtnPrint.Enabled = userPermissions.HasPermission(PermissionString, 259)

    End Sub
    ''' <summary>
    ''' Full reload of the statement. It is run by Show, F7, the Shown handler and BTNPRINTED when
    ''' the account has changed. The steps must run in this order: opening row, movements per
    ''' database, serial numbers, summary rows, note, then move to the last row.
    ''' </summary>
    Sub GetDataAccountYear()
        Dim frmPleasewait As New FrmPleaseWait
        frmPleasewait.Show()
        ' Lets the wait form paint before the long synchronous queries block the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            ' When GetBalanceAcc returns True the account is reported as not active and nothing is
            ' loaded. DBOperation and closing the wait form are repeated here because Exit Sub
            ' skips the lines at the end.
            If Clsmain.GetBalanceAcc(CmbAccountName.Text, PermissionStringAcc) Then
                Clsmain.DBOperation()
                frmPleasewait.Close()
                MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            ' Tb.Clear empties the rows but keeps the table and its columns from FillGridAdju,
            ' which the row-building code depends on.
            Tb.Clear()
            ADDTotalPer()
            ' Each checked database gets its own SqlCon before FillGridSearch, and its rows are
            ' appended in list order. The running balance therefore continues across databases.
            For Y As Integer = 0 To CKBFileName.Items.Count - 1
                If CKBFileName.GetItemChecked(Y) Then
                    If AppTyp = 0 Then
                        SqlCon = "Server=" & DbPath & ";DataBase=" & CKBFileName.Items(Y) & ";Integrated Security=True;"
                    ElseIf AppTyp = 1 Then
                        SqlCon = "Server=" & DbPath & ";DataBase=" & CKBFileName.Items(Y) & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";"
                    End If
                    FillGridSearch(CKBFileName.Items(Y))
                End If
            Next
            ' Runs before ADDTotal, so only the opening row and movements receive serial numbers.
            SerialNo()
            ADDTotal()
            ' The note is looked up from AccountBalance with the whole branch text as the BranchID
            ' value.
            TxtNote.Text = Clsmain.GetEnter6("AccountBalance", "NoteAccStat", "AccID", CmbAccountName.Text, "BranchID", CmbBranch.Text)
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after both success and a caught error, so the wait form is always closed once data
        ' loading was attempted.
        Clsmain.DBOperation()
        frmPleasewait.Close()

    End Sub
    ''' <summary>
    ''' Scrolls to the last grid row, which after a load is the closing-balance row.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE("MoveCode", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends the chosen account's posted movements from one database (named by NDB) to Tb. It
    ''' filters by date range, branches, financial year and optionally cost centre, then recomputes
    ''' every running balance and rebinds the grid. NDB is stored per row so double-click can tell
    ''' which database a row came from.
    ''' </summary>
    Private Sub FillGridSearch(ByVal NDB As String)
        Try
            Dim searchValue As String = ""
            Dim TextGaid As String = ""
            Dim AccValue As String = "0"
            ' Picks the Arabic or English description column according to the current UI language.
            If currentLanguage = "ar-Sa" Then
                TextGaid = " TypeNameGaid"
            ElseIf currentLanguage = "en-Us" Then
                TextGaid = " TypeNameGaidEng"
            End If

            ' The account filter is always applied. A blank account searches for AccID "0" instead
            ' of returning every account.
            If CmbAccountName.Text.Trim <> "" Then
                searchValue = searchValue & " and AccID =@AccID"
                AccValue = CmbAccountName.Text
            Else
                searchValue = searchValue & " and AccID =@AccID"
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim St As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                searchValue = searchValue & " And CostCenterID  in (" & St & ") "
            End If
            ' The ORDER BY applies inside one database only. Rows from later databases are always
            ' appended after earlier ones, whatever order is chosen.
            If CmbOrder.SelectedIndex = 0 Then
                searchValue = searchValue & " Order by BranchCode,Cast(DocNo as BIGINT),MoveCode"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                searchValue = searchValue & " Order by DateGrD,MoveCode"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                searchValue = searchValue & " Order by GaneralType,MoveCode"
            ElseIf CmbOrder.SelectedIndex = 3 Then
                searchValue = searchValue & " Order by MoveCode"
            End If

            Dim sqlconnect As New SqlConnection
            sqlconnect.ConnectionString = SqlCon
            Dim sqlcommand As New SqlCommand
            sqlcommand.Connection = sqlconnect
            sqlconnect.Open()
            Dim BranchList As String = AddBranchParameters(sqlcommand)
            ' Bal is each line's own debit minus credit. The running balance is computed later in
            ' SumTN, not in SQL.
            sqlcommand.CommandText = "Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal," _
            & TextGaid & " as TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo, Details,BranchID As BraID ,EntDocNo " _
             & " from ViewMovementsEntry where  DateGrD >= @DateFrom" _
            & " and DateGrD <=  @DateTo" _
            & " And Done='True' and BranchID in (" & BranchList & ")" _
             & " and FinancialID=@FinancialID" & searchValue & "  "
            sqlcommand.Parameters.AddWithValue("@AccID", AccValue)
            sqlcommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            sqlcommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            sqlcommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim sqlreader As SqlDataReader
            sqlreader = sqlcommand.ExecuteReader
            While sqlreader.Read
                Dim newRow As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow()
                newRow("MoveCode") = sqlreader("MoveCode").ToString
                newRow("DateGr") = sqlreader("DateGr").ToString
                ' Types 0 and 16 show the movement's own DocNo; every other type shows EntDocNo
                ' from the view.
                If Val(sqlreader("GaneralType").ToString) = 0 Or Val(sqlreader("GaneralType").ToString) = 16 Then
                    newRow("DocNo") = sqlreader("DocNo").ToString
                Else
                    newRow("DocNo") = sqlreader("EntDocNo").ToString
                End If

                newRow("DateGrD") = sqlreader("DateGrD").ToString
                newRow("GaneralType") = sqlreader("GaneralType").ToString
                newRow("DebitLocal") = Val(sqlreader("DebitLocal").ToString)
                newRow("CreditLocal") = Val(sqlreader("CreditLocal").ToString)
                newRow("TypeNameGaid") = sqlreader("TypeNameGaid").ToString
                newRow("Bal") = Val(sqlreader("Bal").ToString)
                ' Placeholder; SumTN below replaces it.
                newRow("BalN") = 0
                newRow("AccTo") = sqlreader("AccTo").ToString
                newRow("Details") = sqlreader("Details").ToString
                newRow("BraID") = sqlreader("BraID").ToString
                ' Tags the row with its source database for the double-click check against DBName.
                newRow("DBN") = NDB
                Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)
            End While
            ' SumTN walks the whole table each time, including the opening row and rows from
            ' earlier databases, so balances stay cumulative across databases.
            SumTN()
            DGVINVOICE.DataSource = Tb.Tables("ViewStatmentsBalance")
            sqlconnect.Close()
            ' Set only when the load reaches this line without an error, so BTNPRINTED sees a
            ' failed load as a change of account.
            AccNoPrint = CmbAccountName.Text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Numbers grid rows from 0 in display order, so the opening-balance row gets 0 and the first
    ''' movement gets 1.
    ''' </summary>
    Public Sub SerialNo()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("Sr").Value = row.Index
        Next
    End Sub
    ''' <summary>
    ''' Running balance: each row's BalN is the rounded sum of debit minus credit over that row and
    ''' every row above it in Tb. Example: an opening row of 100/0 gives 100, and a next row of 0/30
    ''' gives 70. The function returns the final unrounded total.
    ''' </summary>
    Public Function SumTN()
        SumTN = 0
        For i As Integer = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 1
            SumTN = Val(Tb.Tables("ViewStatmentsBalance").Rows(i).Item("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(i).Item("CreditLocal")) + Val(SumTN)
            Tb.Tables("ViewStatmentsBalance").Rows(i).Item("BalN") = Math.Round(Val(SumTN), 2)
        Next
    End Function
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates the empty ViewStatmentsBalance table in Tb by filling it from a query that selects
    ''' BranchID=0. The query adds BalN, AccID, AccName, BranchName and DBN columns, which the other
    ''' methods write to. It must run before any load, which the Shown handler ensures.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            ' Uses the global SqlConstring, not SqlCon, so the schema always comes from the
            ' current database whatever is checked.
            Ad = New SqlClient.SqlDataAdapter("Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal,TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,0.00 as BalN,AccID,AccName,BranchName,'' as DBN   from ViewMovementsEntry where BranchID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewStatmentsBalance")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F7 loads and F4 prints, but only while the matching button is enabled,
    ''' and Escape closes the form. No value is assigned, so the function returns False and the key
    ''' is still handled normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                GetDataAccountYear()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then Me.Close()
    End Function
    ''' <summary>
    ''' Opens the source document of the double-clicked movement, choosing the form by GaneralType.
    ''' Opening and summary rows carry no BraID or DBN, so they are handled like rows from another
    ''' branch or database.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Documents can be opened only for the session's own branch and database, because the
            ' forms below look them up through the current connection and BranchID.
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then Else Exit Sub
            If DGVINVOICE.CurrentRow.Cells("DBN").Value.ToString = DBName Then Else Exit Sub
            ' For types 14 and 15, GetCount9 decides the form: a count of 1 opens the single-line
            ' voucher form, any other count opens the composite form.
            If CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 14 Then
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim frm As New FrmPaymentVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                Else
                    Dim frm As New FrmPaymentVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                End If
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 15 Then
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim frm As New FrmReceiptVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                Else
                    Dim frm As New FrmReceiptVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
                    frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                End If
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 16 Then
                ' Type 16 and types 100 and above are journal-style movements, opened by the entry
                ' number in MoveCode rather than by DocNo.
                Dim frm As New FrmMovementsEntry
                frm.DocNoR = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString)
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) >= 100 Then
                Dim frm As New FrmMovementsEntry
                frm.DocNoR = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString)
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 9 Then
                Dim frm As New PointOfSales.FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Sales")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 10 Then
                Dim frm As New PointOfSales.FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Sales")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 12 Then
                Dim frm As New Purchases.FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Purch")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 13 Then
                Dim frm As New Purchases.FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then frm.Width = Clsmain.GetSizeWForm("RPurch")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 17 Then
                Dim frm As New FrmDiscountVouchers
                If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 18 Then
                Dim frm As New Purchases.FrmExpPurchases_Sales
                frm.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 19 Then
                Dim frm As New PointOfSales.FrmExpeesSales
                frm.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 5 Then
                Dim frm As New Inventory_Stocks.FrmTransferBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then frm.Width = Clsmain.GetSizeWForm("TrRe")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 6 Then
                Dim frm As New Inventory_Stocks.FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then frm.Width = Clsmain.GetSizeWForm("TrRe")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 1 Then
                Dim frm As New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then frm.Width = Clsmain.GetSizeWForm("SoEd")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 2 Then
                ' Types 1 and 2 open the same adjustment form and differ only in the first
                ' argument, 0 or 1, passed to GetTypeAddj.
                Dim frm As New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then frm.Width = Clsmain.GetSizeWForm("SoEd")
                frm.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 7 Then
                Dim frm As New Inventory_Stocks.FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Dif")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 3 Then
                Dim frm As New Inventory_Stocks.FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then frm.Width = Clsmain.GetSizeWForm("TrRe")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 4 Then
                Dim frm As New Inventory_Stocks.FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then frm.Width = Clsmain.GetSizeWForm("TrRe")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 21 Then
                Dim frm As New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Ass")
                ' Fixed-asset rows pass an AssetID looked up from the document number instead of
                ' the number itself. Type 21 looks it up in FxiedAssetsDetails by AssetNo, and
                ' type 22 in FxiedAssets by AssetCode.
                frm.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "BranchID", BranchID))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 22 Then
                Dim frm As New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Ass")
                frm.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "BranchID", BranchID))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 37 Then
                Dim frm As New FrmBankDeposits()
                If Clsmain.GetSizeWForm("Vou") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Vou")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 30 Then
                Dim frm As New PointOfSales.FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then frm.Width = Clsmain.GetSizeWForm("Book")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            ElseIf CDbl(DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString) = 31 Then
                Dim frm As New PointOfSales.FrmReturnInvoiceJobOrder
                If Clsmain.GetSizeWForm("RBook") <> "0" Then frm.Width = Clsmain.GetSizeWForm("RBook")
                frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Having a handler stops the grid from showing its default error dialog when a cell value
    ''' cannot be formatted or parsed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        GetDataAccountYear()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints the statement currently in Tb through the report viewer. When the combo account
    ''' differs from the last loaded one, it reloads first, so the printout matches the selected
    ''' account.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            If AccNoPrint <> CmbAccountName.Text Then GetDataAccountYear()

            Dim Pathrpt As String = ""
            Dim StrRep2 As String = ""
            Dim AccName As String = ""
            ' The report file, title text and account-name column are chosen by UI language; for
            ' any other language they stay empty.
            If currentLanguage = "ar-Sa" Then
                Pathrpt = Application.StartupPath & "\StatmentBalance.rpt"
                StrRep2 = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                AccName = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", CmbAccountName.Text)
            ElseIf currentLanguage = "en-Us" Then
                Pathrpt = Application.StartupPath & "\StatmentBalanceEng.rpt"
                StrRep2 = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                AccName = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", CmbAccountName.Text)
            End If
            Dim Rp As New Reports.ClsReport
            ' The report is fed the whole Tb under the ViewStatmentsBalance name, so the summary
            ' rows are printed as well.
            Rp.SetvaluesForReport("", Tb, Pathrpt, "ViewStatmentsBalance")
            Dim frm As New Reports.FrmMainReport
            Dim BnName As String = ""
            ' A single branch code prints that branch's name, and several codes print the
            ' MultiBranch message.
            Dim mySplit() As String = CmbBranch.Text.Split(",")
            If mySplit.Length = 1 Then
                If currentLanguage = "ar-Sa" Then
                    BnName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", mySplit(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    BnName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", mySplit(0), "BWType", "0")
                End If
            ElseIf mySplit.Length > 1 Then
                BnName = Clsmain.GetMsg("MultiBranch")
            End If
            ' The header combines the title with dates, "account name | account number", "branch -
            ' cost centre" and the note text.
            frm.GetValue(9, StrRep2, AccName & " | " & CmbAccountName.Text, BnName & " - " & CmbCostCenter.Text, TxtNote.Text)
            frm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Loads this user's permission strings for the current branch, applies them, creates the table
    ''' schema and runs a first load. FillGridAdju must come before GetDataAccountYear, because the
    ''' loaders write into the table it creates.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountYears_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' PermissionString drives the button permissions, and PermissionStringAcc is passed to
            ' GetBalanceAcc on every load.
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
            PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)

            SetThisFormPermissions()
            FillGridAdju()
            GetDataAccountYear()

            CmbAccountName.Focus()
            g.GetValType("")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub

    ''' <summary>
    ''' Pressing Ctrl in the cost-centre combo opens the search dialog with Frm "1". A result other
    ''' than "0" becomes the selected cost centre, and On Error Resume Next ignores a value the
    ''' combo cannot select.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRM As New FrmSearchData
                FRM.Frm = "1"
                FRM.ShowDialog()
                If FRM.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FRM.NOR
                End If
                CmbCostCenter.Focus()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' The cost-centre list depends on the branch text, so it is rebuilt whenever the branch combo
    ''' loses focus. The selection goes back to "all" unless it is locked by CostCenterPosID.
    ''' </summary>
    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub

    Private Sub CKBFileName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CKBFileName.SelectedIndexChanged

    End Sub

End Class
