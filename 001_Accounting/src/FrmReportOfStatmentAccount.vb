' Builds an account statement for one account over a date range, across a comma-separated list of
' branches and optionally one cost center, and shows it in a grid that can be printed. The Shown
' handler loads permissions and calls FillGridAdju to create the ViewStatmentsBalance table. After
' that, each FillGridSearch clears the table and rebuilds it in a fixed order: ADDTotalPer adds
' the opening row as row 0, the query adds movement rows, ADDTotal adds two or four summary rows,
' and SumTN fills the running balance. SerialNo and SumTN find where the summary rows start by
' counting from the end, so they depend on ChShowCount still matching what ADDTotal used.
' Double-clicking a movement row opens the form for its source document, chosen by GaneralType.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmReportOfStatmentAccount
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Its ViewStatmentsBalance table gets its columns from FillGridAdju and its rows from each
    ''' FillGridSearch; BTNPRINTED passes the whole dataset to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim g As New UserControl3
    Dim Br As New UserBranches
    ''' <summary>
    ''' Account number the grid was last filled for; BTNPRINTED refills before printing only when
    ''' the account combo no longer matches it.
    ''' </summary>
    Private AccNoPrint As String = ""
    ''' <summary>
    ''' AccNID, BrID and CoID are public so the caller can preset the account, branch text and cost
    ''' center before the form loads; they are applied only when AccNID is not empty.
    ''' </summary>
    Public AccNID As String = ""
    Public BrID As String = ""
    ''' <summary>
    ''' "0" is the value every query here treats as "no cost-center filter".
    ''' </summary>
    Public CoID As String = "0"
    ''' <summary>
    ''' FillCostCenter runs before the preset branch text is assigned, so the cost-center list is
    ''' built from whatever CmbBranch holds at that moment.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DTFrom.Text = Clsmain.GetSetting("D")

        FillCostCenter()
        ' Index 1 selects the "Order by DateGrD,MoveCode" clause in FillGridSearch.
        CmbOrder.SelectedIndex = 1
        If AccNID <> "" Then
            Me.CmbAccountName.Text = AccNID
            Me.CmbBranch.Text = BrID
            ' This runs after FillCostCenter, so it replaces the default 0 selection and also any
            ' position cost center FillCostCenter selected.
            CmbCostCenter.SelectedValue = CoID
            g.GetValType("NS")
        End If

    End Sub
    ''' <summary>
    ''' Lists the cost centers (MainData rows with MFrmValue=5) of the branches typed in CmbBranch
    ''' and selects 0, meaning no filter. When ModAccounting.CostCenterPosID is not "0", the combo
    ''' is locked on that cost center, so every later query is filtered by it.
    ''' </summary>
    Public Sub FillCostCenter()
        Dim Sql As String
        Dim Ds = New DataSet
        ' BranchCodeList embeds only whole numbers, so a text of "3, 07,x" becomes "in (3,7)"; if
        ' nothing parses, the IN list is empty.
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & BranchCodeList() & ")"
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "2")
        Me.CmbCostCenter.SelectedValue = 0
        If ModAccounting.CostCenterPosID <> "0" Then
            Me.CmbCostCenter.Enabled = False
            Me.CmbCostCenter.SelectedValue = ModAccounting.CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Turns the comma-separated branch text into a list of integers with spaces and non-numeric
    ''' pieces removed, formatted with the invariant culture so no group separators appear. Example:
    ''' " 12,abc, 5" gives "12,5".
    ''' </summary>
    Private Function BranchCodeList() As String
        Dim Codes As New System.Collections.Generic.List(Of String)
        Dim Code As Long
        For Each Item As String In CmbBranch.Text.Split(","c)
            If Long.TryParse(Item.Trim(), Code) Then
                Codes.Add(Code.ToString(System.Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return String.Join(",", Codes)
    End Function
    Private Function AddBranchParameters(ByVal Command As SqlCommand) As String
        Dim Names As New System.Collections.Generic.List(Of String)
        For Each Item As String In CmbBranch.Text.Split(","c)
            Dim Name As String = "@Br" & Names.Count
            Command.Parameters.AddWithValue(Name, Item.Trim())
            Names.Add(Name)
        Next
        Return String.Join(",", Names)
    End Function
    ''' <summary>
    ''' Runs one of eleven single-value queries chosen by F and returns its first column through
    ''' Val. Trans* covers DateFrom to DateTo inclusive, Pre* covers dates before DateFrom, and OP*
    ''' reads the opening figures from AccountBalance. DCo and CCo count detail lines with a
    ''' non-zero debit or credit in the period. Every movement query counts only details of posted
    ''' (Done='True') moves of the current FinancialID in the listed branches.
    ''' </summary>
    Public Function GetBalance(ByVal F As String)
        Try
            Dim Wh As String = ""

            ' The default stays "0" when the reader returns no row, when F matches no mode, or
            ' when any step throws, because the exception is caught with no further action.
            GetBalance = "0"
            Dim SqlConnection1 As New SqlConnection
            SqlConnection1.ConnectionString = ModAccounting.SqlConstring

            Dim SqlCommand1 As New SqlCommand
            SqlCommand1.Connection = SqlConnection1
            SqlConnection1.Open()
            ' Any selected value other than "0" adds a condition restricting the detail rows to
            ' the list LoadTreeCostCenter returns for it.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostCen As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Wh = " And CostCenterID  in (" & CostCen & ") "
            End If
            ' The branch parameters are added first because each command text below embeds their
            ' names.
            Dim BrList As String = AddBranchParameters(SqlCommand1)
            If F = "DCo" Then
                ' Wh is appended after the MoveGaid subquery closes, so the cost-center condition
                ' filters the MoveGaidDetails rows themselves.
                SqlCommand1.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and  DebitLocal<>0  and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "CCo" Then
                SqlCommand1.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and  CreditLocal<>0 and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "TransDebit" Then
                ' The inner isnull treats a null amount as 0, and the outer one turns the Sum over
                ' zero matching rows (NULL) into 0.
                SqlCommand1.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)  As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "TransCredit" Then
                SqlCommand1.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "TransDC" Then
                SqlCommand1.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "PreDebit" Then
                ' The strict "<" keeps Pre* and Trans* from overlapping: a line dated exactly on
                ' DateFrom counts only in the period figures.
                SqlCommand1.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D   from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "PreCredit" Then
                SqlCommand1.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D  from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "PreDC" Then
                SqlCommand1.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & ") And Done='True')" & Wh & ")"
            ElseIf F = "OPDebit" Then
                ' The OP* queries add neither a date condition nor Wh, so the opening figures
                ' ignore the cost-center filter and sum StartDebit/StartCredit over every listed
                ' branch.
                SqlCommand1.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & "))"
            ElseIf F = "OPCredit" Then
                SqlCommand1.CommandText = "(select isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & "))"
            ElseIf F = "OPDC" Then
                SqlCommand1.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0)-isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & ModAccounting.FinancialID & " and BranchID in (" & BrList & "))"
            End If
            ' All three values are bound as the controls' text; queries that do not use @DateFrom
            ' or @DateTo simply carry the unused parameters.
            SqlCommand1.Parameters.AddWithValue("@AccID", CmbAccountName.Text)
            SqlCommand1.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SqlCommand1.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Dim SqlDataReader1 As SqlDataReader

            SqlDataReader1 = SqlCommand1.ExecuteReader()

            If SqlDataReader1.Read() Then
                ' Val reads the leading number of the text, e.g. "1250.5" gives 1250.5, and the
                ' untyped function returns it as an Object.
                GetBalance = Val(SqlDataReader1.Item(0).ToString)
            End If

            SqlDataReader1.Close()
            SqlConnection1.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Appends the summary rows after the movement rows. With ChShowCount unchecked there are four:
    ''' line counts, period totals, year-to-date totals and the closing-balance row. With it checked
    ''' there are only the last two. SerialNo and SumTN rely on these exact counts of four and two.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim TransDebitCo As String = GetBalance("DCo")
            Dim TransCreditCo As String = GetBalance("CCo")
            Dim TransDebit As String = GetBalance("TransDebit")
            Dim TransCredit As String = GetBalance("TransCredit")
            ' The period difference is computed again from two fresh queries, giving the same
            ' value as GetBalance("TransDC").
            Dim TransDC As String = Val(GetBalance("TransDebit")) - Val(GetBalance("TransCredit"))

            Dim OPDebit As String = GetBalance("OPDebit")
            Dim OPCredit As String = GetBalance("OPCredit")
            Dim OPDC As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))

            Dim PreDebit As String = GetBalance("PreDebit")
            Dim PreCredit As String = GetBalance("PreCredit")
            Dim PreDC As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))

            Dim newRow As DataRow
            ' An unchecked ChShowCount adds the count row and the period-total row; both are
            ' omitted when it is checked.
            If ChShowCount.Checked = False Then
                newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
                newRow("MoveCode") = DBNull.Value
                ' "=====" in DateGr and a null MoveCode mark summary rows; their empty BraID also
                ' makes the double-click handler ignore them.
                newRow("DateGr") = "====="
                newRow("GaneralType") = 0
                newRow("DateGrD") = Clsmain.GetMsg("NoMovementsN")
                ' This row holds line counts in the amount columns, e.g. 3 debit lines and 5
                ' credit lines show as 3 and 5.
                newRow("DebitLocal") = Val(TransDebitCo)
                newRow("CreditLocal") = Val(TransCreditCo)
                newRow("Bal") = 0
                newRow("BalN") = 0
                Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)

                newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
                newRow("MoveCode") = DBNull.Value
                newRow("DateGr") = "====="
                newRow("GaneralType") = 0
                ' Period totals: Bal is debit minus credit of the date range only.
                newRow("DateGrD") = Clsmain.GetMsg("TotalPeriodN")
                newRow("DebitLocal") = Val(TransDebit)
                newRow("CreditLocal") = Val(TransCredit)
                newRow("Bal") = Val(TransDC)
                newRow("BalN") = 0
                Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)
            End If
            newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DateGrD") = Clsmain.GetMsg("TotalFinalN")
            ' Totals from the start of the year = opening + before-period + period. Example: OP
            ' 100/0, Pre 50/30, Trans 200/120 gives debit 350, credit 150 and Bal 200 on this row.
            newRow("DebitLocal") = Val(OPDebit) + Val(PreDebit) + Val(TransDebit)
            newRow("CreditLocal") = Val(OPCredit) + Val(PreCredit) + Val(TransCredit)
            newRow("Bal") = Val(OPDC) + Val(PreDC) + Val(TransDC)
            newRow("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)

            ' The closing-balance row carries no amounts, only the net balance and a label for its
            ' sign.
            newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DebitLocal") = 0
            newRow("CreditLocal") = 0
            ' The rounding to 2 decimals decides the label: 0.004 rounds to 0 and shows BalanceN,
            ' 200 shows BalanceDebit, and -15 shows BalanceCredit.
            newRow("Bal") = Math.Round(Val(OPDC) + Val(PreDC) + Val(TransDC), 2)
            If Val(newRow("Bal")) = 0 Then
                newRow("DateGrD") = Clsmain.GetMsg("BalanceN")
            ElseIf Val(newRow("Bal")) > 0 Then
                newRow("DateGrD") = Clsmain.GetMsg("BalanceDebit")
            ElseIf Val(newRow("Bal")) < 0 Then
                newRow("DateGrD") = Clsmain.GetMsg("BalanceCredit")
            End If
            newRow("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours the running-balance cell pink when positive and yellow when negative; a zero balance
    ''' keeps the default colour. The cell value is compared to 0 late-bound, and any exception
    ''' thrown while formatting is discarded.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            If DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value > 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value < 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Permission codes 473, 258 and 259 control the branch combo, the Show button and the Print
    ''' button. ModAccounting.PermissionString must already be loaded, as the Shown handler does.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim perms As New ClsPermissions

        CmbBranch.Enabled = perms.HasPermission(ModAccounting.PermissionString, 473)
        BtnShow.Enabled = perms.HasPermission(ModAccounting.PermissionString, 258)
        BtnPrint.Enabled = perms.HasPermission(ModAccounting.PermissionString, 259)
    End Sub
    ''' <summary>
    ''' Rebuilds the whole statement for the current account, branches, dates, cost center and
    ''' order, then binds it to the grid. A wait form stays open for the duration and is closed on
    ''' the early return, after success and after an exception.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Myfrm As New FrmPleaseWait
        Myfrm.Show()
        ' DoEvents lets the wait form paint before the blocking database work starts.
        Application.DoEvents()
        Try
            Dim TypeNameGaid As String = ""
            Dim CostCenterID As String = ""
            ' The language decides which type-name column of ViewMovementsEntry is aliased as
            ' TypeNameGaid.
            If ModAccounting.currentLanguage = "ar-Sa" Then
                TypeNameGaid = " TypeNameGaid"
            ElseIf ModAccounting.currentLanguage = "en-Us" Then
                TypeNameGaid = " TypeNameGaidEng"
            End If
            ' When GetBalanceAcc returns True, the method stops before Tb.Clear, so the grid keeps
            ' the previous statement.
            If Clsmain.GetBalanceAcc(CmbAccountName.Text, ModAccounting.PermissionStringAcc) = True Then
                Clsmain.DBOperation()
                Myfrm.Close()
                MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                Return
            End If

            ' Clear removes rows but keeps the columns FillGridAdju created. ADDTotalPer must run
            ' right after it so the opening row is row 0, where SumTN starts its running balance.
            Tb.Clear()
            ADDTotalPer()
            ' CostCenterID collects both the optional cost-center condition and the ORDER BY
            ' clause, and is appended at the end of the query.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostCen As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                CostCenterID = CostCenterID & " And CostCenterID  in (" & CostCen & ") "
            End If

            ' Indexes 0 to 3 sort by branch then numeric document number, by date, by type, or by
            ' move code; any other index leaves the rows unsorted.
            If CmbOrder.SelectedIndex = 0 Then
                CostCenterID = CostCenterID & " Order by BranchCode,Cast(DocNo as BIGINT),MoveCode"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                CostCenterID = CostCenterID & " Order by DateGrD,MoveCode"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                CostCenterID = CostCenterID & " Order by GaneralType,MoveCode"
            ElseIf CmbOrder.SelectedIndex = 3 Then
                CostCenterID = CostCenterID & " Order by MoveCode"
            End If


            Dim SqlConnection1 As New SqlConnection
            SqlConnection1.ConnectionString = ModAccounting.SqlConstring

            Dim SqlCommand1 As New SqlCommand
            SqlCommand1.Connection = SqlConnection1
            SqlConnection1.Open()
            Dim BrList As String = AddBranchParameters(SqlCommand1)
            ' Selects the account's posted movements in the date range for the current year and
            ' the listed branches. Bal here is the line's own debit minus credit; the running
            ' balance is computed later by SumTN.
            SqlCommand1.CommandText = "Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal," & TypeNameGaid & " as TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,AccID,AccName,AccNameEng,BranchName,EntDocNo   from ViewMovementsEntry where  DateGrD >= @DateFrom and DateGrD <=  @DateTo And Done='True' and BranchID in (" & BrList & ") and AccID =@AccID and FinancialID=" & ModAccounting.FinancialID & CostCenterID & "  "
            SqlCommand1.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SqlCommand1.Parameters.AddWithValue("@DateTo", DTTo.Text)
            SqlCommand1.Parameters.AddWithValue("@AccID", CmbAccountName.Text)

            Dim SqlDataReader1 As SqlDataReader

            SqlDataReader1 = SqlCommand1.ExecuteReader()

            While SqlDataReader1.Read()
                Dim newRow As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow()
                newRow("MoveCode") = SqlDataReader1("MoveCode").ToString
                newRow("DateGr") = SqlDataReader1("DateGr").ToString
                ' Types 0 and 16 show DocNo as the document number, and every other type shows
                ' EntDocNo.
                If Val(SqlDataReader1("GaneralType").ToString) = 0 Or Val(SqlDataReader1("GaneralType").ToString) = 16 Then
                    newRow("DocNo") = SqlDataReader1("DocNo").ToString
                Else
                    newRow("DocNo") = SqlDataReader1("EntDocNo").ToString
                End If
                newRow("DateGrD") = SqlDataReader1("DateGrD").ToString
                newRow("GaneralType") = SqlDataReader1("GaneralType").ToString
                newRow("DebitLocal") = Val(SqlDataReader1("DebitLocal").ToString)
                newRow("CreditLocal") = Val(SqlDataReader1("CreditLocal").ToString)
                newRow("TypeNameGaid") = SqlDataReader1("TypeNameGaid").ToString
                newRow("Bal") = Val(SqlDataReader1("Bal").ToString)
                newRow("BalN") = 0
                newRow("AccTo") = SqlDataReader1("AccTo").ToString
                newRow("Details") = SqlDataReader1("Details").ToString

                newRow("BraID") = SqlDataReader1("BraID").ToString
                newRow("AccID") = SqlDataReader1("AccID").ToString
                ' AccName receives the Arabic or English name from the view, matching the
                ' language.
                If ModAccounting.currentLanguage = "ar-Sa" Then
                    newRow("AccName") = SqlDataReader1("AccName").ToString
                ElseIf ModAccounting.currentLanguage = "en-Us" Then
                    newRow("AccName") = SqlDataReader1("AccNameEng").ToString
                End If
                newRow("BranchName") = SqlDataReader1("BranchName").ToString
                Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)
            End While

            SqlCommand1.Dispose()
            SqlDataReader1.Close()

            SqlConnection1.Close()

            ' The summary rows must be added after the movement rows, and SumTN must run on the
            ' finished table because it counts the summary rows from the end.
            ADDTotal()
            SumTN()

            DGVINVOICE.DataSource = Tb.Tables("ViewStatmentsBalance")
            ' SerialNo runs after binding because it writes to grid cells, not to table columns.
            SerialNo()
            ' Recording the filled account lets BTNPRINTED skip a refill when the account has not
            ' changed.
            AccNoPrint = CmbAccountName.Text
            MoveRow()
            ' Loads the saved statement note for this account and branch text through GetEnter6;
            ' SaveNotesAcc writes it back.
            TxtNote.Text = Clsmain.GetEnter6("AccountBalance", "NoteAccStat", "AccID", CmbAccountName.Text, "BranchID", CmbBranch.Text)
        Catch ex As Exception
        End Try
        ' Placed after the Try block so the wait form also closes after a caught exception.
        Clsmain.DBOperation()
        Myfrm.Close()
    End Sub
    ''' <summary>
    ''' Adds the opening row placed before the movements: debit and credit are opening plus
    ''' before-period sums, and Bal is their net. Example: OP 100/0 and Pre 50/30 give debit 150,
    ''' credit 30 and Bal 120. DateGrD is left empty, and the label goes into TypeNameGaid.
    ''' </summary>
    Private Sub ADDTotalPer()
        Try


            Dim OPDebit As String = GetBalance("OPDebit")
            Dim OPCredit As String = GetBalance("OPCredit")
            Dim OPDC As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))

            Dim PreDebit As String = GetBalance("PreDebit")
            Dim PreCredit As String = GetBalance("PreCredit")
            Dim PreDC As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))

            Dim newRow As DataRow

            ' Like the summary rows, this row has "=====" in DateGr and a null MoveCode.
            newRow = Tb.Tables("ViewStatmentsBalance").NewRow()
            newRow("MoveCode") = DBNull.Value
            newRow("DateGr") = "====="
            newRow("GaneralType") = 0
            newRow("DateGrD") = ""
            newRow("DebitLocal") = Val(OPDebit) + Val(PreDebit)
            newRow("CreditLocal") = Val(OPCredit) + Val(PreCredit)
            newRow("TypeNameGaid") = Clsmain.GetMsg("PorBal")
            newRow("BalN") = 0
            newRow("Bal") = Val(OPDC) + Val(PreDC)
            Tb.Tables("ViewStatmentsBalance").Rows.Add(newRow)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Makes the last grid row current so the grid scrolls to the end of the statement.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("MoveCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row's index into the Sr column, so the opening row gets 0 and the first movement
    ''' gets 1. It stops where the summary rows begin, leaving 2 rows unnumbered when ChShowCount is
    ''' checked and 4 when it is not. Example: 3 movements, unchecked: 8 rows, and the loop stops at
    ''' index 4.
    ''' </summary>
    Public Sub SerialNo()
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If ChShowCount.Checked = True Then
                If DGVINVOICE.Rows.Count - 2 = Row.Index Then
                    Exit For
                Else
                    Row.Cells("Sr").Value = Row.Index
                End If
            Else
                If DGVINVOICE.Rows.Count - 4 = Row.Index Then
                    Exit For
                Else
                    Row.Cells("Sr").Value = Row.Index
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Accumulates debit minus credit row by row into BalN, from the opening row through the last
    ''' movement row. It then copies the final figure into the closing-balance row. Example,
    ''' checked, with an opening row of 150/30 and movements of 50 debit and 20 credit: BalN becomes
    ''' 120, 170, 150, and the last row also gets 150. It returns the final sum as an Object.
    ''' </summary>
    Public Function SumTN()
        If ChShowCount.Checked = True Then
            SumTN = 0
            ' With two summary rows, Count-3 is the last movement row and a+2 is the closing row;
            ' a table with fewer than three rows skips the loop.
            For a = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 3
                SumTN = Val(Tb.Tables("ViewStatmentsBalance").Rows(a)("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(a)("CreditLocal")) + Val(SumTN)
                Tb.Tables("ViewStatmentsBalance").Rows(a)("BalN") = Math.Round(Val(SumTN), 2)
                If a = Tb.Tables("ViewStatmentsBalance").Rows.Count - 3 Then
                    Tb.Tables("ViewStatmentsBalance").Rows(a + 2)("BalN") = Math.Round(Val(SumTN), 2)

                End If
            Next
        Else
            SumTN = 0
            ' With four summary rows, Count-5 is the last movement row and a+4 is the
            ' closing-balance row.
            For a = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 5
                SumTN = Val(Tb.Tables("ViewStatmentsBalance").Rows(a)("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(a)("CreditLocal")) + Val(SumTN)
                Tb.Tables("ViewStatmentsBalance").Rows(a)("BalN") = Math.Round(Val(SumTN), 2)
                If a = Tb.Tables("ViewStatmentsBalance").Rows.Count - 5 Then
                    Tb.Tables("ViewStatmentsBalance").Rows(a + 4)("BalN") = Math.Round(Val(SumTN), 2)

                End If
            Next
        End If
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 shows and F4 prints, each only while its button is enabled, and Escape closes the form.
    ''' No value is assigned, so the function returns False and the key still goes through normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Opens the form for the document behind the double-clicked row, chosen by GaneralType. Each
    ''' form receives the reference GetInvoiceRef derives from the row's DocNo or MoveCode. Where
    ''' GetSizeWForm returns something other than "0", that width is applied. Types not listed open
    ''' nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Rows of another branch are ignored; so are the opening and summary rows, whose BraID
            ' is empty, unless ModAccounting.BranchID is also empty.
            If DGVINVOICE.CurrentRow.Cells.Item("BraID").Value.ToString <> ModAccounting.BranchID Then
                Exit Sub
            End If
            ' The cell text is compared with a number, so VB converts it: "14" matches 14.
            If DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 14 Then
                ' When GetCount9 returns 1 for the voucher, the single payment-voucher form opens;
                ' any other count opens the composite form.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString), "FrmValueVoucher", "0", "BranchID", ModAccounting.BranchID, "FinancialID", ModAccounting.FinancialID) = 1 Then
                    Dim FrmPayVo = New FrmPaymentVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        FrmPayVo.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    FrmPayVo.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                    FrmPayVo.MdiParent = Me.MdiParent
                    FrmPayVo.Show()
                Else
                    Dim FrmPayVoC = New FrmPaymentVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        FrmPayVoC.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    FrmPayVoC.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                    FrmPayVoC.MdiParent = Me.MdiParent
                    FrmPayVoC.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 15 Then
                ' The same count rule as type 14, applied to receipt vouchers with FrmValueVoucher
                ' "1".
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString), "FrmValueVoucher", "1", "BranchID", ModAccounting.BranchID, "FinancialID", ModAccounting.FinancialID) = 1 Then
                    Dim FrmRecVo = New FrmReceiptVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        FrmRecVo.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    FrmRecVo.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                    FrmRecVo.MdiParent = Me.MdiParent
                    FrmRecVo.Show()
                Else
                    Dim FrmRecVoC = New FrmReceiptVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        FrmRecVoC.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    FrmRecVoC.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                    FrmRecVoC.MdiParent = Me.MdiParent
                    FrmRecVoC.Show()
                End If

            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 16 Then
                ' Journal entries open by the row's MoveCode, not by its document number.
                Dim FrmGen = New FrmMovementsEntry
                FrmGen.DocNoR = (Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("MoveCode").Value.ToString))
                FrmGen.MdiParent = Me.MdiParent
                FrmGen.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString >= 100 Then
                Dim FrmGen = New FrmMovementsEntry
                FrmGen.DocNoR = (Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("MoveCode").Value.ToString))
                FrmGen.MdiParent = Me.MdiParent
                FrmGen.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 9 Then
                Dim FrmSales = New PointOfSales.FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmSales.Width = Clsmain.GetSizeWForm("Sales")
                End If
                FrmSales.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmSales.MdiParent = Me.MdiParent
                FrmSales.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 10 Then
                Dim FrmSales = New PointOfSales.FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmSales.Width = Clsmain.GetSizeWForm("Sales")
                End If
                FrmSales.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmSales.MdiParent = Me.MdiParent
                FrmSales.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 12 Then
                Dim FrmPur = New Purchases.FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    FrmPur.Width = Clsmain.GetSizeWForm("Purch")
                End If
                FrmPur.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmPur.MdiParent = Me.MdiParent
                FrmPur.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 13 Then
                Dim FrmPur = New Purchases.FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                    FrmPur.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                FrmPur.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmPur.MdiParent = Me.MdiParent
                FrmPur.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 17 Then
                Dim FrmDisc = New FrmDiscountVouchers
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    FrmDisc.Width = Clsmain.GetSizeWForm("Vou")
                End If
                FrmDisc.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmDisc.MdiParent = Me.MdiParent
                FrmDisc.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 18 Then
                Dim FrmExp = New Purchases.FrmExpPurchases_Sales
                FrmExp.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString)
                FrmExp.MdiParent = Me.MdiParent
                FrmExp.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 19 Then
                Dim FrmExp = New PointOfSales.FrmExpeesSales
                FrmExp.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString)
                FrmExp.MdiParent = Me.MdiParent
                FrmExp.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 5 Then
                Dim FrmTrans = New Inventory_Stocks.FrmTransferBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmTrans.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 6 Then
                Dim FrmTrans = New Inventory_Stocks.FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmTrans.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 1 Then
                Dim FrmTrans = New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                FrmTrans.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 2 Then
                Dim FrmTrans = New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                FrmTrans.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 7 Then
                Dim FrmTrans = New Inventory_Stocks.FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("Dif")
                End If
                FrmTrans.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 3 Then
                Dim FrmTrans = New Inventory_Stocks.FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmTrans.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 4 Then
                Dim FrmTrans = New Inventory_Stocks.FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmTrans.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 21 Then
                Dim FrmTrans = New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("Ass")
                End If
                FrmTrans.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString), "BranchID", ModAccounting.BranchID))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 22 Then
                Dim FrmTrans = New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    FrmTrans.Width = Clsmain.GetSizeWForm("Ass")
                End If
                FrmTrans.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString), "BranchID", ModAccounting.BranchID))
                FrmTrans.MdiParent = Me.MdiParent
                FrmTrans.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 37 Then
                Dim Fr = New FrmBankDeposits
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    Fr.Width = Clsmain.GetSizeWForm("Vou")
                End If
                Fr.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                Fr.MdiParent = Me.MdiParent
                Fr.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 30 Then
                Dim Fr = New PointOfSales.FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    Fr.Width = Clsmain.GetSizeWForm("Book")
                End If
                Fr.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                Fr.MdiParent = Me.MdiParent
                Fr.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells.Item("GaneralType").Value.ToString = 31 Then
                Dim Fr = New PointOfSales.FrmReturnInvoiceJobOrder
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    Fr.Width = Clsmain.GetSizeWForm("RBook")
                End If
                Fr.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells.Item("DocNo").Value.ToString))
                Fr.MdiParent = Me.MdiParent
                Fr.Show()
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog; the handler itself
    ''' does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) _
                 Handles DGVINVOICE.DataError
        Try
        Catch ee As Exception
            ee.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Stores TxtNote in NoteAccStat of the AccountBalance rows for this account and branch. It
    ''' does nothing when several branches are listed or the note is blank. The update has no
    ''' FinancialID condition, so every matching row for that account and branch gets the note.
    ''' </summary>
    Public Sub SaveNotesAcc()
        Try
            ' Splitting on "," yields a single element when no comma is present, and that element
            ' becomes @BranchID after trimming.
            Dim Br As Array = CmbBranch.Text.Split(",")
            If Br.Length > 1 Then
                Exit Sub
            End If
            If TxtNote.Text.Trim = "" Then
                Exit Sub
            End If

            Dim ConN As New SqlClient.SqlConnection
            ConN.ConnectionString = ModAccounting.SqlConstring
            ConN.Open()


            Dim SqlCmd = New SqlClient.SqlCommand
            SqlCmd.Connection = ConN
            SqlCmd.CommandType = CommandType.Text
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = "Update AccountBalance set NoteAccStat=@Note Where BranchID=@BranchID and AccID=@AccID"
            SqlCmd.Parameters.AddWithValue("@BranchID", CStr(Br(0)).Trim())
            SqlCmd.Parameters.AddWithValue("@Note", TxtNote.Text)
            SqlCmd.Parameters.AddWithValue("@AccID", CmbAccountName.Text)

            SqlCmd.ExecuteNonQuery()

            SqlCmd.Dispose()
            ConN.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves the note and refills the grid if the account changed since the last fill. It then
    ''' picks the report file by language and by ShowBranchPrint, and opens the report on Tb. A
    ''' change of dates, branches or cost center alone does not trigger a refill, so the report
    ''' shows the last filled rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            SaveNotesAcc()
            If AccNoPrint <> CmbAccountName.Text Then
                FillGridSearch()
            End If

            Dim Rpath As String = ""
            Dim Caption As String = ""
            Dim AccNa As String = ""
            If ModAccounting.currentLanguage = "ar-Sa" Then
                ' A checked ShowBranchPrint selects the "All" report layouts; the same box
                ' controls the grid's BranchName column.
                If ShowBranchPrint.Checked = True Then
                    Rpath = Application.StartupPath & "\StatmentBalanceAll.rpt"
                Else
                    Rpath = Application.StartupPath & "\StatmentBalance.rpt"
                End If


                ' Arabic caption built around the From and To date texts, the counterpart of the
                ' English caption below.
                Caption = " تقرير كشف حساب  من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""
                AccNa = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", CmbAccountName.Text)
            ElseIf ModAccounting.currentLanguage = "en-Us" Then
                If ShowBranchPrint.Checked = True Then
                    Rpath = Application.StartupPath & "\StatmentBalanceAllEng.rpt"
                Else
                    Rpath = Application.StartupPath & "\StatmentBalanceEng.rpt"
                End If


                Caption = " Account Statement  From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
                AccNa = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", CmbAccountName.Text)
            End If
            Dim RptStat = New Reports.ClsReport
            ' The report receives the same table the grid shows, including the opening, summary
            ' and closing rows.
            RptStat.SetvaluesForReport("", Tb, Rpath, "ViewStatmentsBalance")
            Dim fr = New Reports.FrmMainReport
            Dim BraName As String = ""

            ' With one branch its name is looked up in the current language; with several the
            ' MultiBranch message is used.
            Dim Br As Array = CmbBranch.Text.Split(",")
            If Br.Length = 1 Then
                If ModAccounting.currentLanguage = "ar-Sa" Then
                    BraName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", Br(0), "BWType", "0")
                ElseIf ModAccounting.currentLanguage = "en-Us" Then
                    BraName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", Br(0), "BWType", "0")
                End If

            ElseIf Br.Length > 1 Then
                BraName = Clsmain.GetMsg("MultiBranch")

            End If

            ' The third argument joins account name and number as "Name | number"; the fourth
            ' joins branch name and cost-center text.
            fr.GetValue(9, Caption, AccNa & " | " & CmbAccountName.Text, BraName & " - " & CmbCostCenter.Text, TxtNote.Text)
            fr.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Creates the ViewStatmentsBalance table in Tb from the shape of this query; its column names
    ''' must cover every column the other methods write. 0.00 as BalN makes BalN a decimal column
    ''' for the running balance. Any rows returned are removed by the Clear in the next
    ''' FillGridSearch.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            Ad = New SqlDataAdapter("Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal,TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,0.00 as BalN,AccID,AccName,BranchName   from ViewMovementsEntry where BranchID=0", ModAccounting.SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewStatmentsBalance")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Permission strings must be loaded before SetThisFormPermissions and GetBalanceAcc use them.
    ''' FillGridAdju must run before FillGridSearch, since the table does not exist until then.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccount_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ModAccounting.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModAccounting.UserLoginID, "BranchID", ModAccounting.BranchID)
            ModAccounting.PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", ModAccounting.UserLoginID, "BranchID", ModAccounting.BranchID)
            SetThisFormPermissions()
            FillGridAdju()

            FillGridSearch()
            CmbAccountName.Focus()
            g.GetValType("")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        FillCostCenter()
    End Sub

    ''' <summary>
    ''' Pressing Ctrl in the cost-center combo opens a search dialog with Frm "1". Any NOR other
    ''' than "0" becomes the selected cost center; On Error Resume Next skips any failing statement.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewForm As New BasicData.FrmSearchData()
                NewForm.Frm = "1"

                Call NewForm.ShowDialog()
                If NewForm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = NewForm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Shows the BranchName column only while ShowBranchPrint is checked.
    ''' </summary>
    Private Sub ShowBranchPrint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowBranchPrint.CheckedChanged
        If ShowBranchPrint.Checked = True Then
            DGVINVOICE.Columns("BranchName").Visible = True
        Else
            DGVINVOICE.Columns("BranchName").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Leaving the branch combo rebuilds the cost-center list, which resets the selection to 0
    ''' unless a position cost center locks it.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
