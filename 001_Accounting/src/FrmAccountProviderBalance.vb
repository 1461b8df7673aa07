''' <summary>
''' Lists the accounts that have ProviderCustomers rows with FrmValueCust=1, one row per account,
''' with opening debit, opening credit, movements up to a chosen date and a current balance. Load
''' fills the filter combo boxes and sets their defaults. Shown then reads the user's permission
''' strings, enables the controls and runs the first search. FillGridSearch builds one SQL query
''' from the filters, using GetBalance for each amount column, and fills the form-level DataSet Tb.
''' It then removes rows by the balance condition, blanks amounts per GetBalanceAcc and appends a
''' separator row and a totals row through ADDTotal. The grid, both prints and the mobile export all
''' read that same table, so each reflects the latest search.
''' </summary>
Public Class FrmAccountProviderBalance
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Form-level results set shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED;
    ''' FillComboBoxes declares its own local Tb, which shadows this one.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Private Sub FrmAccountProviderBalance_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillComboBoxes()
        ' Index 1 sorts by CurrentBalance descending. Setting CmbBalance to index 2 raises its
        ' SelectedIndexChanged handler, which resets TxtBalance to 0, so zero-balance accounts are
        ' hidden by default.
        DUOrder.SelectedIndex = 1
        CmbBalance.SelectedIndex = 2
        ' Index 0 on both combos adds no PCType or PcStatus condition.
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ' Runs after FillComboBoxes, which reset the branch to 0; Shown then reads this branch to
        ' fetch permissions, so this line must stay after the fill.
        CmbBranchName.SelectedValue = BranchID
    End Sub

    Private Sub CmbProviderGroup_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderGroup.KeyUp
        ' Pressing Ctrl opens the shared search dialog; a returned NOR other than "0" becomes the
        ' selection, and On Error Resume Next ignores any failure.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim f As New BasicData.FrmSearchData
                f.Frm = "27"
                f.ShowDialog()
                If Not f.NOR = "0" Then
                    CmbProviderGroup.SelectedValue = f.NOR
                End If
                CmbProviderGroup.Focus()
        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        ' Same Ctrl search pattern as the provider group combo, for the branch list.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim F As New BasicData.FrmSearchData
                F.Frm = "16"
                F.ShowDialog()
                If Not F.NOR = "0" Then
                    CmbBranchName.SelectedValue = F.NOR
                End If

        End Select
    End Sub

    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameCustomers.KeyUp
        ' Same Ctrl search pattern, for the customer list.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim F As New BasicData.FrmSearchData
                F.Frm = "33"
                F.ShowDialog()
                If Not F.NOR = "0" Then
                    CmbNameCustomers.SelectedValue = F.NOR
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Colours only the CurrentBalance cell: pink when positive, yellow when negative, nothing for
    ''' zero (the separator row). Any exception, for example on a value that cannot be compared, is
    ''' swallowed so painting continues.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                Me.DGVINVOICE.Item(Me.DGVINVOICE.Columns("CurrentBalance").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0 Then
                Me.DGVINVOICE.Item(Me.DGVINVOICE.Columns("CurrentBalance").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets through digits, a dot and backspace (character code 8); every other key is marked
    ''' handled so it never reaches the text box.
    ''' </summary>
    Private Sub TxtAmountFrom_KeyPress(sender As Object, e As KeyPressEventArgs)

        If (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then

        ElseIf (Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Each query returns a code plus Arabic and English names, and the same local DataSet is
    ''' passed to all four filldataset calls. Each combo is then set to value 0, which
    ''' FillGridSearch and GetBalance read as "no filter".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim str As String
        Dim Tb As New DataSet
        str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"

        Clsmain.filldataset(CmbBranchName, Tb, str, "1")
        CmbBranchName.SelectedValue = 0

        str = "SELECT CityID,CityNameArb,CityNameEng FROM Cities"
        Clsmain.filldataset(CmbCity, Tb, str, "1")
        CmbCity.SelectedValue = 0

        ' Restricted to the same ProviderCustomers set (FrmValueCust=1) that the report itself
        ' lists.
        str = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select AccID from ProviderCustomers where FrmValueCust=1)"

        Clsmain.filldataset(CmbNameCustomers, Tb, str, "1")
        CmbNameCustomers.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        Clsmain.filldataset(CmbProviderGroup, Tb, str, "1")
        CmbProviderGroup.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Relies on PermissionString already being loaded by the Shown handler. The branch combo has
    ''' its own permission; Show, Print and confirmation print share one, and ProcessCmdKey checks
    ''' these Enabled flags for its shortcuts.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim MyPermissions As New Classes.ClsPermissions()
        CmbBranchName.Enabled = MyPermissions.HasPermission(PermissionString, 465)


        'Buttons
        BtnShow.Enabled = MyPermissions.HasPermission(PermissionString, 300)
        BtnPrint.Enabled = MyPermissions.HasPermission(PermissionString, 300)
        BtnPrintBalConfirm.Enabled = MyPermissions.HasPermission(PermissionString, 300)

    End Sub

    Private Sub FillGridSearch()


        ' The wait form is shown and DoEvents lets it paint before the blocking query. It is
        ' closed after the Try block, so it also closes when the search fails.
        Dim f As New Classes.FrmPleaseWait
        f.Show()
        Application.DoEvents()
        Try


            Dim StrWhere As String = ""
            Dim strName As String = ""

            ' Picks the name column by UI language; the same name is reused for the AccName alias
            ' and for sort option 0.
            If currentLanguage = "ar-Sa" Then
                strName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                strName = " AccNameEng"
            End If

            '=================================== المدينه ===========================================
            If CmbCity.SelectedValue = "0" Then
            Else
                ' A combo value of "0" means "all"; any other value adds a parameterised
                ' condition.
                StrWhere &= " And CityID = @CityID"
            End If

            '============================================ اسم العميل================================
            If CmbNameCustomers.SelectedValue = "0" Then
            Else
                StrWhere &= "  And AccID = @AccID"
            End If

            If CmbType.SelectedIndex = 0 Then
            Else
                ' The type index is shifted by one: index 1 filters PCType '0', index 2 filters
                ' '1'.
                StrWhere &= "  And PCType = '" & CmbType.SelectedIndex - 1 & "'"
            End If

            '================================ مجموعات الموردين =============================================
            If CmbProviderGroup.SelectedValue = "0" Then
            Else
                StrWhere &= "  And GroupNo = @GroupNo"
            End If

            If CmbBranchName.SelectedValue = "0" Then

            Else
                StrWhere &= "  And BranchID=@BranchID"
            End If
            ' Index 1 keeps PcStatus True, index 2 keeps False, and index 0 keeps both.
            If CmbStats.SelectedIndex = 1 Then
                StrWhere &= "  And PcStatus='True'"
            ElseIf CmbStats.SelectedIndex = 2 Then
                StrWhere &= "  And PcStatus='False'"
            End If

            ' All filters sit inside the ProviderCustomers subquery, so an account is listed when
            ' at least one of its rows meets every condition together. Example: with only a city
            ' chosen the text becomes " AccID in (Select AccID from ProviderCustomers where
            ' FrmValueCust=1  And CityID = @CityID) ".
            StrWhere = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=1 " & StrWhere & ") "
            '===================================Order BY ===========================================
            If DUOrder.SelectedIndex = 0 Then
                ' The ORDER BY is appended after the subquery's closing parenthesis, so it sorts
                ' the outer TreeAccount query.
                StrWhere &= " Order By " & strName
            ElseIf DUOrder.SelectedIndex = 1 Then
                StrWhere &= " ORDER BY CurrentBalance DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                StrWhere &= " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                StrWhere &= " Order By AccID"
            End If
            ' Mobile is the smallest mobile among the account's rows. StartBalance is opening
            ' debit minus credit, and CurrentBalance is that plus debit minus credit up to the
            ' date. Example: opening 500/200 and movement 300/100 give StartBalance 300 and
            ' CurrentBalance 300+200=500.
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & strName & " as AccName," _
                & "(Select Min(Mobile) from ProviderCustomers where FrmValueCust=1 and ProviderCustomers.AccID=TreeAccount.AccID) as Mobile ," &
                GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," &
                GetBalance("SDC") & " as StartBalance," & GetBalance("BD") & "  as BalanceDebit," &
                GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount " _
                & " where " & StrWhere & "", SqlConstring)
            ' All four parameters are always added, even when their condition is absent; SQL
            ' Server accepts unreferenced parameters. @BranchID is also used inside every
            ' GetBalance subquery.
            Ad.SelectCommand.Parameters.AddWithValue("@CityID", "" & CmbCity.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@AccID", "" & CmbNameCustomers.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@GroupNo", "" & CmbProviderGroup.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", "" & CmbBranchName.SelectedValue)
            ' Inclusive upper bound (DateGr<=@DateTo) for the TrialBal subqueries; opening amounts
            ' are not date-limited.
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text & "")

            cmd = New SqlClient.SqlCommandBuilder(Ad)

            ' Clears the previous search, including its separator and totals rows, before Fill
            ' adds the new rows to the same named table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccountCustomer")
            ' Index 1 keeps balances equal to TxtBalance, 2 drops them, 3 keeps greater, 4 keeps
            ' greater or equal, 5 keeps less and 6 keeps less or equal; index 0 keeps all. The
            ' balance is rounded to 2 places first, so with TxtBalance 100 and index 3, 100.004
            ' becomes 100.00 and is removed.
            If CmbBalance.SelectedIndex = 1 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Not Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) = Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        ' After Fill the rows are unchanged, so Delete only marks them and they
                        ' stay in Rows. This keeps the loop indexes valid until AcceptChanges
                        ' physically removes them.
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()

            ElseIf CmbBalance.SelectedIndex = 2 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) = Val(TxtBalance.Text) Then

                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Not Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) > Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Not Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) >= Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Not Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) < Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then
                For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                    If Not Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance")), 2) <= Val(TxtBalance.Text) Then
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccountCustomer").AcceptChanges()
            End If

            ' Runs after the balance filter, so filtering used the real amounts. For accounts
            ' where GetBalanceAcc returns True, all six amount columns become DBNull; the grid
            ' shows blanks, and Compute's Sum skips them in the totals.
            For i As Integer = 0 To Tb.Tables("ViewChartOfAccountCustomer").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("StartBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("CurrentBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccountCustomer").Rows(i).Item("StartCredit") = DBNull.Value
                End If
            Next

            ' ADDTotal adds to the bound table, so the separator and totals appear in the grid.
            ' MoveRow then lands on the totals row.
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountCustomer")
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        f.Close()


    End Sub
    Function GetBalance(ByVal T As String)
        Dim A As Object
        Dim where As String = ""
        If CmbBranchName.SelectedValue = "0" Then

        Else
            where &= "  And BranchID=@BranchID"
        End If
        If T = "SDC" Then
            A = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & where & "),0)"
        ElseIf T = "SD" Then
            A = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & where & "),0)"
        ElseIf T = "SC" Then
            A = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & where & "),0)"
        ElseIf T = "BDC" Then
            A = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & where & "),0)"
        ElseIf T = "BD" Then
            A = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & where & "),0)"
        ElseIf T = "BC" Then
            A = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr<=@DateTo " & where & "),0)"
        End If
        Return A
    End Function
    ''' <summary>
    ''' Moves the current cell to the last row, the totals row after ADDTotal, which also scrolls it
    ''' into view; errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Compute returns DBNull when no row holds a value; its ToString gives "" and Val turns that
    ''' into 0. Example: 120.456 and 10 sum to 130.456, shown as 130.46. A missing table or column
    ''' also yields 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim S As Object
        Try
            S = Math.Round(Val(Tb.Tables("ViewChartOfAccountCustomer").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            S = 0
        End Try
        Return S
    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The separator row leaves AccID DBNull, which is where the Sr numbering in RowsAdded stops.
    ''' Its Mobile marker "=========" is where the mobile export stops.
    ''' </summary>
    Private Sub ADDTotal()

        Try

            Dim dr As DataRow
            dr = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            dr("AccName") = "===================="
            dr("Mobile") = "========="
            dr("StartBalance") = 0
            dr("BalanceDebit") = 0
            dr("BalanceCredit") = 0
            dr("CurrentBalance") = 0
            dr("StartDebit") = 0
            dr("StartCredit") = 0
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(dr)

            dr = Tb.Tables("ViewChartOfAccountCustomer").NewRow
            ' Sums are taken after the separator row is added, but its zeros do not change them.
            ' The totals row's own AccID stays DBNull.
            dr("AccName") = Clsmain.GetMsg("TotalN")
            dr("CurrentBalance") = SumTotal("CurrentBalance")
            dr("BalanceDebit") = SumTotal("BalanceDebit")
            dr("BalanceCredit") = SumTotal("BalanceCredit")
            dr("StartBalance") = SumTotal("StartBalance")
            dr("StartDebit") = SumTotal("StartDebit")
            dr("StartCredit") = SumTotal("StartCredit")
            Tb.Tables("ViewChartOfAccountCustomer").Rows.Add(dr)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' F7 and F4 act only when their buttons are enabled, so the shortcuts follow the same
    ''' permissions; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then

                FillGridSearch()

            Else

                Exit Function

            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then

                BTNPRINTED()
            Else
                Exit Function

            End If
        End If
        If keyData = Keys.Escape Then


            Me.Close()

        End If

    End Function

    ''' <summary>
    ''' Opens the account statement for the clicked row's account, with the currently selected
    ''' branch, inside the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim Bal As New FrmReportOfStatmentAccount
        Bal.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        Bal.BrID = CmbBranchName.SelectedValue
        Bal.CoID = 0
        Bal.MdiParent = Me.MdiParent
        Bal.Show()
    End Sub

    ''' <summary>
    ''' Handling DataError suppresses the grid's default error dialog for bad cell values.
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
    ''' The report file follows the UI language. The report receives the whole form-level Tb,
    ''' including the separator and totals rows, plus the city text and the to-date.
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim str As String = ""
            If currentLanguage = "ar-Sa" Then
                str = Application.StartupPath & "\CardAccountProvider.rpt"
            ElseIf currentLanguage = "en-Us" Then
                str = Application.StartupPath & "\CardAccountProviderEng.rpt"
            End If

            Dim Clsrpt As New Reports.ClsReport
            Clsrpt.SetvaluesForReport("", Tb, str, "ViewChartOfAccountCustomer")

            Dim frmrpt As New Reports.FrmMainReport
            frmrpt.GetValue(3, "", CmbCity.Text, DTTo.Text, "")
            frmrpt.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub FrmAccountProviderBalance_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '=============== الاذونات ======================================
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        ' The first search runs automatically with the defaults set in Load.
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 across the whole grid every time rows are added, stopping at the first
    ''' row whose AccID is DBNull, the separator, so the separator and totals stay unnumbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            Try

                For Each R As DataGridViewRow In DGVINVOICE.Rows
                    If Not R.IsNewRow Then
                        If IsDBNull(R.Cells("AccID").Value) Then
                            Exit For
                        End If
                        R.Cells("Sr").Value = i
                        i += 1
                    End If
                Next
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 means no balance condition, so the text box is disabled; both branches reset it to
    ''' 0.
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

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameCustomers.SelectedIndexChanged

    End Sub
    Private Sub BtnPrintBalConfirm_Click(sender As Object, e As EventArgs) Handles BtnPrintBalConfirm.Click
        BTNPRINTEDCONFIMATION()
    End Sub

    ''' <summary>
    ''' Separator and totals rows have a DBNull AccID, whose ToString is "", so the check skips
    ''' them. The account id has its quotes doubled before going into the SQL, and the branch comes
    ''' from BranchID rather than the combo.
    ''' </summary>
    Function BTNPRINTEDCONFIMATION()

        Try
            If DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString = "" Then Exit Function
            Dim Strsql As String = ""
            Dim DS As New Reports.DSReport
            Strsql = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and AccID='" & Replace(DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString, "'", "''") & "'"
            Dim str As String = ""

            str = Application.StartupPath & "\StatmentBalanceConfirmation.rpt"

            Dim Clsrpt As New Reports.ClsReport
            Clsrpt.SetvaluesForReport(Strsql, DS, str, "ViewPrintCustomerProvider")

            Dim frmrpt As New Reports.FrmMainReport
            ' Passes the to-date, the row's current balance, that balance converted by tafketArb
            ' with CurrName and PartCurr, and the company name from CompanyInformation.
            frmrpt.GetValue(3, DTTo.Text, Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString), Clsmain.tafketArb(Val(DGVINVOICE.CurrentRow.Cells("CurrentBalance").Value.ToString), CurrName, PartCurr), Clsmain.GetEnter2("CompanyInformation", "CINameArb"))
            frmrpt.Show()

        Catch ex As Exception

        End Try
    End Function


    Private Sub ExportMobile_Click(sender As Object, e As EventArgs) Handles ExportMobile.Click
        ExportMobileCustomer()
    End Sub

    ''' <summary>
    ''' Writes one "name,mobile" line per grid row into MobileSupplier.txt in a folder the user
    ''' picks, replacing any earlier file.
    ''' </summary>
    Public Sub ExportMobileCustomer()
        Try
            If DGVINVOICE.RowCount = 0 Then Exit Sub
            Dim ph As String = ""
            Dim f As New FolderBrowserDialog
            With f
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "C:\windows"
                .Description = Clsmain.GetMsg("SelectfolderN")
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ph = .SelectedPath
                End If
            End With

            ' Cancelling the folder dialog leaves ph empty, so nothing is written.
            If Not ph = "" Then
                If Not System.IO.Directory.Exists(ph) Then
                    System.IO.Directory.CreateDirectory(ph)
                End If

                Dim PHA As String = ph & "\" & "MobileSupplier.txt"

                If System.IO.File.Exists(PHA) Then
                    My.Computer.FileSystem.DeleteFile(PHA, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                End If

                ' Opened in append mode, but the file was just deleted, so each export starts
                ' empty.
                Using outputFile As New System.IO.StreamWriter(PHA, True)
                    Dim StrB As String = ""
                    Dim str2 As String = ""
                    Dim NunP As Integer = 0
                    For Each Row As DataGridViewRow In DGVINVOICE.Rows
                        ' Rows without a mobile are skipped; reaching the separator's marker ends
                        ' the loop, so the totals row is never exported.
                        If Convert.ToString(Row.Cells("Mobile").Value) <> "" Then
                            If Row.Cells("Mobile").Value <> "=========" Then
                                If str2 = "" Then
                                    str2 = Convert.ToString(Row.Cells("AccName").Value) & "," & Row.Cells("Mobile").Value & ""
                                Else
                                    str2 = str2 & vbCrLf & Convert.ToString(Row.Cells("AccName").Value) & "," & Row.Cells("Mobile").Value & ""

                                End If

                            Else
                                Exit For
                            End If

                        End If
                    Next
                    ' The joined text is written once; if no row had a mobile, the file holds only
                    ' an empty line.
                    outputFile.WriteLine(str2)
                    MessageBox.Show(Clsmain.GetMsg("FinishedExport"), Clsmain.GetMsg("HeaderRepN"))

                End Using
            End If

        Catch ex As Exception

        End Try

    End Sub


End Class
