' Builds a customer balance report on a Windows form: combo boxes pick branch, city, customer,
' salesman, group and status, and FillGridSearch turns those picks into one SQL query. GetBalance
' supplies the opening and period amount subqueries for that query. After filling, rows are
' filtered in memory against TxtBalance and amounts are blanked for some accounts. A separator row
' and a totals row are then appended, and the grid is bound. The same loaded table feeds printing,
' the balance confirmation print and the mobile export. The selected branch also decides which
' permission strings are loaded when the form is shown.
Imports Classes
Imports Reports
Public Class FrmAccountCustomerBalance
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Leaves the balance filter at index 2 with TxtBalance reset to 0 by its change handler, so by
    ''' default accounts whose rounded balance is zero are dropped. Ordering starts at index 1,
    ''' balance descending, and the status combo at index 0, which adds no status filter.
    ''' </summary>
    Private Sub FrmAccountCustomerBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbBranchName.SelectedValue = BranchID
        DUOrder.SelectedIndex = 1
        CmbBalance.SelectedIndex = 2
        CmbStats.SelectedIndex = 0
        GetCyrrency()
    End Sub

    ''' <summary>
    ''' Tints the CurrentBalance cell one colour for a positive balance and another for a negative
    ''' one; a zero balance keeps its default style, and any failure reading or comparing the cell
    ''' value is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns.Item("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns.Item("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the local currency row (LocalOrForiegn=0) into the shared CurrName and PartCurr in the
    ''' current language. BTNPRINTEDCONFIMATION later passes these to tafketArb. If no row matches,
    ''' or the language is neither of the two checked, the previous values stay.
    ''' </summary>
    Sub GetCyrrency()
        Dim Con As New SqlClient.SqlConnection
        Con.ConnectionString = SqlConstring
        Dim CMD As New SqlClient.SqlCommand
        CMD.Connection = Con
        Con.Open()

        CMD.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim Dr1 As SqlClient.SqlDataReader = CMD.ExecuteReader
        If Dr1.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = Dr1.Item("CurrencyName")
                PartCurr = Dr1.Item("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = Dr1.Item("CurrencyNameEng")
                PartCurr = Dr1.Item("CurrencyPartEng")
            End If
        End If
        CMD.Dispose()
        Dr1.Close()
        Con.Close()
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the shared search dialog in the mode set by Frm; a returned NOR of "0"
    ''' means nothing was picked, so the combo keeps its value. The other KeyUp handlers below
    ''' follow the same pattern with their own Frm codes.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New BasicData.FrmSearchData
                SearchData.Frm = 26
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = SearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCustomerGroup_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New BasicData.FrmSearchData
                SearchData.Frm = 19
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbCustomerGroup.SelectedValue = SearchData.NOR
                End If
        End Select
        ' Returns focus to the combo after the dialog closes; On Error Resume Next lets this run
        ' even if setting the value failed.
        CmbCustomerGroup.Focus()
    End Sub

    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New BasicData.FrmSearchData
                SearchData.Frm = 16
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbBranchName.SelectedValue = SearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchData As New BasicData.FrmSearchData
                SearchData.Frm = 32
                SearchData.ShowDialog()
                If SearchData.NOR <> "0" Then
                    CmbNameCustomers.SelectedValue = SearchData.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Each lookup is loaded through filldataset into a shared DataSet and then set to value 0.
    ''' FillGridSearch reads a value of "0" as "no filter on this field".
    ''' </summary>
    Sub FillComboBoxes()
        Dim DatSetChart As New DataSet
        Dim SqlChartsComb = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DatSetChart, SqlChartsComb, "1")
        CmbBranchName.SelectedValue = 0

        SqlChartsComb = "SELECT CityID,CityNameArb,CityNameEng FROM Cities"
        Clsmain.filldataset(CmbCity, DatSetChart, SqlChartsComb, "1")
        CmbCity.SelectedValue = 0
        SqlChartsComb = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=0)"
        Clsmain.filldataset(CmbNameCustomers, DatSetChart, SqlChartsComb, "1")
        CmbNameCustomers.SelectedValue = 0
        SqlChartsComb = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
        Clsmain.filldataset(CmbCustomerGroup, DatSetChart, SqlChartsComb, "1")
        CmbCustomerGroup.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' BtnShow, BtnPrint and BtnPrintBalConfirm share one permission code; ProcessCmdKey checks
    ''' these Enabled flags, so the F7 and F4 shortcuts follow the same permissions.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim NewPerm As New ClsPermissions
        CmbBranchName.Enabled = NewPerm.HasPermission(PermissionString, 464)
        BtnShow.Enabled = NewPerm.HasPermission(PermissionString, 294)
        BtnPrint.Enabled = NewPerm.HasPermission(PermissionString, 294)
        BtnPrintBalConfirm.Enabled = NewPerm.HasPermission(PermissionString, 294)

    End Sub
    ''' <summary>
    ''' Runs the whole search: builds the filter, fills Tb, filters and masks rows in memory, then
    ''' binds, adds totals and moves to the last row. Any exception is swallowed, but DBOperation
    ''' and closing the wait form still run.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim PleaseWait = New FrmPleaseWait
        PleaseWait.Show()
        ' Lets the wait form paint before the long query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim stpWhere As String = ""
            Dim stp As String = ""
            If currentLanguage = "ar-Sa" Then
                stp = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                stp = " AccNameEng"
            End If

            ' Each combo set to something other than "0" adds one parameterised condition. These
            ' conditions go inside the ProviderCustomers subquery built below, not on TreeAccount.
            If CmbCity.SelectedValue = "0" Then
            Else
                stpWhere = stpWhere & " And CityID = @CityID"
            End If
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                stpWhere = stpWhere & "  And AccID = @AccID"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                stpWhere = stpWhere & "  And SalemanID = @SalemanID"
            End If
            If CmbCustomerGroup.SelectedValue = "0" Then
            Else
                stpWhere = stpWhere & "  And GroupNo = @GroupNo"
            End If

            If CmbBranchName.SelectedValue = "0" Then
            Else
                stpWhere = stpWhere & "  And BranchID=@BranchID"
            End If

            ' Status index 1 keeps PcStatus true and index 2 keeps it false; index 0 adds nothing.
            If CmbStats.SelectedIndex = 1 Then
                stpWhere = stpWhere & "  And PcStatus='True'"
            ElseIf CmbStats.SelectedIndex = 2 Then
                stpWhere = stpWhere & "  And PcStatus='False'"
            End If

            ' Wraps the filters so only customer accounts (FrmValueCust=0) that match them are
            ' kept. The ORDER BY is appended after the closing bracket so it applies to the outer
            ' query.
            stpWhere = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=0 " & stpWhere & ") "
            If DUOrder.SelectedIndex = 0 Then
                stpWhere = stpWhere & " Order By " & stp
            ElseIf DUOrder.SelectedIndex = 1 Then
                stpWhere = stpWhere & " ORDER BY CurrentBalance  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                stpWhere = stpWhere & " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                stpWhere = stpWhere & " Order By AccID"
            End If
            ' CurrentBalance is the opening net plus the net of movements up to @DateTo. Example:
            ' start debit 500 and start credit 200 give StartBalance 300; movements of debit 150
            ' and credit 50 add 100, so CurrentBalance is 400. Mobile takes the smallest matching
            ' number when a customer has several.
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & stp & " as AccName,(Select Min(Mobile) from ProviderCustomers where FrmValueCust=0 and ProviderCustomers.AccID=TreeAccount.AccID) as Mobile ," & GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," & GetBalance("SDC") & " as StartBalance," & GetBalance("BD") & "  as BalanceDebit," & GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount  where " & stpWhere & "", SqlConstring)
            ' Every parameter is added even when its condition was left out; SQL Server ignores
            ' unreferenced parameters. @BranchID is also used inside the GetBalance subqueries.
            Ad.SelectCommand.Parameters.AddWithValue("@CityID", Convert.ToString(CmbCity.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@AccID", Convert.ToString(CmbNameCustomers.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@SalemanID", Convert.ToString(CmbNameSalesman.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@GroupNo", Convert.ToString(CmbCustomerGroup.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", Convert.ToString(CmbBranchName.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", Convert.ToString(DTTo.Text))
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clears rows from an earlier search so refilling the same table name replaces them
            ' instead of adding to them.
            Tb.Clear()

            '''''*********************  Amount Balance StartDebit, StartCredit, StartBalance, BalanceDebit  ''''''''''''''''''''''''''
            Ad.Fill(Tb, "ViewChartOfAccountCustomer")
            ' Each branch deletes the rows that fail the chosen comparison against TxtBalance,
            ' comparing the balance rounded to 2 decimals. Example with "<>" and 0: a balance of
            ' 0.004 rounds to 0 and its row is deleted. Fill leaves rows Unchanged, so Delete only
            ' marks them and the loop indexes stay valid until AcceptChanges removes them.
            If CmbBalance.SelectedIndex = 1 Then ' =
                For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance")), 2) <> Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then ' <>
                For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance")), 2) = Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then ' >
                For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance")), 2) <= Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then ' >=
                For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance")), 2) < Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then ' <
                For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance")), 2) >= Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then ' <=
                For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance")), 2) > Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            End If
            ' When GetBalanceAcc returns True for an account under PermissionStringAcc, all six
            ' amount columns are set to DBNull. DataTable.Compute skips nulls, so these rows add
            ' nothing to the totals.
            For ii As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("StartBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("CurrentBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(ii).Item("StartCredit") = DBNull.Value
                End If
            Next
            ' ADDTotal must run after binding and after the filtering above, so its sums cover
            ' only the rows still shown.
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountCustomer")
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        PleaseWait.Close()
    End Sub
    Public Function GetBalance(ByVal T As String)
        Dim Str As String = ""
        ' The branch condition uses @BranchID, so the command running these fragments must define
        ' that parameter; FillGridSearch always adds it.
        If Me.CmbBranchName.SelectedValue = "0" Then
        Else
            Str = "  And BranchID=@BranchID"
        End If

        If T = "SDC" Then
            ' The outer isnull turns an account with no balance rows into 0 instead of NULL, so
            ' the sums in CurrentBalance stay numeric.
            Return "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & Str & "),0)"
        ElseIf T = "SD" Then
            Return "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & Str & "),0)"
        ElseIf T = "SC" Then
            Return "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & Str & "),0)"

        ElseIf T = "BDC" Then
            Return "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        ElseIf T = "BD" Then
            Return "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        ElseIf T = "BC" Then
            Return "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & Str & "),0)"
        End If
    End Function
    ''' <summary>
    ''' After ADDTotal the last row is the totals row, so this scrolls the grid to the bottom; an
    ''' empty grid is left alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sums a column with DataTable.Compute and rounds to 2 decimals. A missing table or column, or
    ''' an empty result, gives 0 through the catch or Val.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim total
        Try
            total = Math.Round(Val(Me.Tb.Tables("ViewChartOfAccountCustomer").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            total = 0
        End Try
        Return total
    End Function
    ''' <summary>
    ''' First appends a separator row whose amounts are 0, so it does not change the sums, then a
    ''' totals row whose values are computed before it is added. Both rows have a null AccID;
    ''' RowsAdded and BTNPRINTEDCONFIMATION rely on that to tell them from real accounts.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim r As DataRow = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            r("AccName") = "===================="
            r("Mobile") = "========="
            r("StartBalance") = 0
            r("BalanceDebit") = 0
            r("BalanceCredit") = 0
            r("CurrentBalance") = 0
            r("StartDebit") = 0
            r("StartCredit") = 0
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(r)
            r = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            r("AccName") = Clsmain.GetMsg("TotalN") ' " الاجمالى"
            r("CurrentBalance") = SumTotal("CurrentBalance")
            r("BalanceDebit") = SumTotal("BalanceDebit")
            r("BalanceCredit") = SumTotal("BalanceCredit")
            r("StartBalance") = SumTotal("StartBalance")
            r("StartDebit") = SumTotal("StartDebit")
            r("StartCredit") = SumTotal("StartCredit")
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(r)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F7 searches and F4 prints, but only while the matching button is enabled by permissions;
    ''' Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.F7) Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = (Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Opens the account statement form as an MDI child for the account in the current row and the
    ''' selected branch.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim FrmDet As New FrmReportOfStatmentAccount
        FrmDet.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        FrmDet.BrID = CmbBranchName.SelectedValue
        FrmDet.CoID = 0
        FrmDet.MdiParent = MdiParent
        FrmDet.Show()
    End Sub

    ''' <summary>
    ''' Having a handler on this event stops the grid from showing its own error dialog, for example
    ''' when a separator string cannot be shown in a numeric column.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch EX As Exception
            EX.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints a balance confirmation for the current row's account. The separator and totals rows
    ''' have an empty AccID and exit at once. The query limits the data to the global BranchID, not
    ''' the combo's value.
    ''' </summary>
    Sub BTNPRINTEDCONFIMATION()
        Try
            If DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString = "" Then
                Exit Sub
            End If
            Dim stp As String = ""
            Dim ds As New DSReport
            stp = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and AccID='" & DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString & "'"

            Dim rptPath As String = ""
            rptPath = Application.StartupPath & "\StatmentBalanceConfirmation.rpt"
            Dim RepParam As New ClsReport
            RepParam.SetvaluesForReport(stp, ds, rptPath, "ViewPrintCustomerProvider")
            Dim FrmRepview As New FrmMainReport
            ' Passes the current balance as a number and as text made by tafketArb, using the
            ' currency names loaded in GetCyrrency, plus the company name.
            FrmRepview.GetValue(3, DTTo.Text, Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString), Clsmain.tafketArb(Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString), CurrName, PartCurr), Clsmain.GetEnter2("CompanyInformation", "CINameArb"))
            FrmRepview.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Prints the already loaded Tb, so the report shows the filtered rows together with the
    ''' separator and totals rows. The empty query string means no new query is passed; the header
    ''' values are the salesman, city and date shown on the form.
    ''' </summary>
    Sub BTNPRINTED()
        Try
            Dim Rptstr As String = ""
            If currentLanguage = "ar-Sa" Then
                Rptstr = Application.StartupPath & "\CardAccountCustomer.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rptstr = Application.StartupPath & "\CardAccountCustomerEng.rpt"
            End If
            Dim RepParam As New ClsReport
            RepParam.SetvaluesForReport("", Tb, Rptstr, "ViewChartOfAccountCustomer")
            Dim FrmRepview As New FrmMainReport
            FrmRepview.GetValue(3, CmbNameSalesman.Text, CmbCity.Text, DTTo.Text, "")
            FrmRepview.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs after Load has set the branch: it loads the salesman list for that branch, then reads
    ''' both permission strings for this user and branch, then applies them. The first search must
    ''' come last because it depends on PermissionStringAcc.
    ''' </summary>
    Private Sub FrmAccountCustomerBalance_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        CmbBranchName_SelectionChangeCommitted(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        FillGridSearch()

    End Sub

    ''' <summary>
    ''' Reloads the salesman list: all salesmen when the branch is "0", otherwise those of the
    ''' global BranchID. A non-"0" SalesmanPosID selects that salesman and disables the combo, so
    ''' the search is limited to them.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            Dim DtSetWahed As New DataSet
            Dim sqlCombWahed As String = ""
            If CmbBranchName.SelectedValue = "0" Then
                sqlCombWahed = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
            Else
                sqlCombWahed = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
            End If
            Clsmain.filldataset(CmbNameSalesman, DtSetWahed, sqlCombWahed, "1")
            CmbNameSalesman.SelectedValue = 0
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = SalesmanPosID
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Sub FormDG()

        For Each rowd As DataGridViewRow In DGVINVOICE.Rows
            If Not rowd.IsNewRow Then
                If rowd.Cells("AccName").Value.ToString = "====================" Then
                    Me.DGVINVOICE(Me.DGVINVOICE.Columns("StartBalance").Index, Me.DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    Me.DGVINVOICE(Me.DGVINVOICE.Columns("BalanceDebit").Index, Me.DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    Me.DGVINVOICE(Me.DGVINVOICE.Columns("BalanceCredit").Index, Me.DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    Me.DGVINVOICE(Me.DGVINVOICE.Columns("CurrentBalance").Index, Me.DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Renumbers Sr from 1 each time rows are added and stops at the first row with a null AccID.
    ''' That row is the separator, so the separator and totals rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim i As Integer
        Try
            i = 1
            For Each rowd As DataGridViewRow In DGVINVOICE.Rows
                If Not rowd.IsNewRow Then
                    If IsDBNull(rowd.Cells("AccID").Value) Then
                        Exit For
                    Else
                        rowd.Cells("Sr").Value = i
                        i = i + 1
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Accepts only the digits 0–9 (codes 48–57), the decimal point (46) and backspace (8); any
    ''' other key is swallowed. Pasted text is not checked here.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 means no balance filter, so the box is disabled; either way it resets to 0, which
    ''' becomes the comparison value in FillGridSearch.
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

    Private Sub BtnPrintBalConfirm_Click(sender As Object, e As EventArgs) Handles BtnPrintBalConfirm.Click
        BTNPRINTEDCONFIMATION()
    End Sub

    Private Sub ExportMobile_Click(sender As Object, e As EventArgs) Handles ExportMobile.Click
        Call ExportMobileCustomer()
    End Sub
    ''' <summary>
    ''' Writes one "name,mobile" line for each grid row with a mobile number into MobileCustomer.txt
    ''' in a chosen folder. An empty grid or a cancelled dialog writes nothing.
    ''' </summary>
    Sub ExportMobileCustomer()
        Try
            If DGVINVOICE.RowCount = 0 Then
                Exit Sub
            End If
            Dim stpPath As String = ""
            Dim FolderDiag As System.Windows.Forms.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
            With FolderDiag
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "C:\windows"
                .Description = Clsmain.GetMsg("SelectfolderN") ' "اختر المجلد"
                If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    stpPath = .SelectedPath
                End If
            End With
            If stpPath <> "" Then
                If (Not System.IO.Directory.Exists(stpPath)) Then
                    System.IO.Directory.CreateDirectory(stpPath)
                End If
                Dim fileD As String = stpPath & "\MobileCustomer.txt"
                ' Deletes any existing file first, because the writer below opens in append mode
                ' and would otherwise add to the old content.
                If System.IO.File.Exists(fileD) = True Then
                    My.Computer.FileSystem.DeleteFile(fileD, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                End If
                Using writer As New System.IO.StreamWriter(fileD, True)
                    Dim sss As String = ""
                    Dim GH As String = ""
                    Dim Ind As Int32 = 0
                    For Each rowd As DataGridViewRow In DGVINVOICE.Rows
                        If Convert.ToString(rowd.Cells("Mobile").Value) <> "" Then
                            ' The separator row's Mobile value marks the end of the account rows,
                            ' so the loop stops there and the totals row is never exported.
                            If rowd.Cells("Mobile").Value <> "=========" Then
                                If GH = "" Then
                                    GH = Convert.ToString(rowd.Cells("AccName").Value) & "," & rowd.Cells("Mobile").Value & ""
                                Else
                                    GH = GH & Chr(13) & Chr(10) & Convert.ToString(rowd.Cells("AccName").Value) & "," & rowd.Cells("Mobile").Value & ""
                                End If
                            Else
                                Exit For
                            End If
                        End If
                    Next
                    ' The lines are joined with CRLF into one string; WriteLine adds a final line
                    ' break after the last one.
                    writer.WriteLine(GH)
                    MessageBox.Show(Clsmain.GetMsg("FinishedExport"), Clsmain.GetMsg("HeaderRepN"))
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub
End Class
