' Lists the fund accounts (TreeAccount rows whose AccID appears in MainData with MFrmValue=0) with
' opening debit, credit and balance, movements up to a chosen date, and current balance,
' optionally narrowed to one branch and one account. Load fills the combos and picks the user's
' branch, and Shown then loads the permission strings for that branch, enables controls and runs
' the first search. FillGridSearch builds one SQL statement from GetBalance subquery fragments and
' fills the shared DataSet Tb. It then blanks rows flagged by Clsmain.GetBalanceAcc and appends a
' separator row and a totals row before selecting the last row. Printing hands that same Tb to the
' report, so the report shows whatever the last search produced, including the appended rows.
Imports System.Data.SqlClient

Public Class FrmAccountFundBalance
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, ADDLine, ADDTotal and BTNPRINTED, which all work on its table
    ''' "ViewChartOfAccount".
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Ad and cmd are replaced on every search.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmAccountFundBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbBranchName.SelectedValue = BranchID
        ' Index 1 makes the first search order by CurrentBalance descending.
        DUOrder.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Shades the CurrentBalance cell light red when positive and light yellow when negative,
    ''' leaving zero unshaded, and paints the Sr cell dark blue with white text; any exception
    ''' during formatting is swallowed, so that cell keeps its default style.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
            End If
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        ' Pressing Ctrl opens the search dialog; a returned NOR of "0" leaves the branch selection
        ' unchanged, and On Error Resume Next lets any failure pass silently.
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim FSH As New BasicData.FrmSearchData With {
                .Frm = "16"
            }
                FSH.ShowDialog()
                If FSH.NOR <> "0" Then CmbBranchName.SelectedValue = FSH.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Both combos are reset to 0 after filling, which FillGridSearch and GetBalance treat as no
    ''' filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Strsql As String
        Dim TbBBranch As New DataSet
        Strsql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, TbBBranch, Strsql, "1")
        CmbBranchName.SelectedValue = 0
        'Select CashFund
        Dim TbBank As New DataSet
        ' The bank list uses the same MainData condition as the grid's account filter, so every
        ' choice here can match grid rows.
        Strsql = "SELECT AccID,AccName,AccNameEng from TreeAccount where AccID in (select MAccID from MainData where MFrmValue=0)"
        Clsmain.filldataset(CmbBankName, TbBank, Strsql, "1")
        CmbBankName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Must run after Shown has loaded PermissionString, since each control's Enabled state comes
    ''' from one permission code in it.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsPermissions As New Classes.ClsPermissions
        CmbBranchName.Enabled = clsPermissions.HasPermission(PermissionString, 466)
        BtnShow.Enabled = clsPermissions.HasPermission(PermissionString, 401)
        BtnPrint.Enabled = clsPermissions.HasPermission(PermissionString, 400)
    End Sub
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the blocking query runs on the UI thread.
        Dim F2 As New Classes.FrmPleaseWait
        F2.Show()
        Application.DoEvents()

        Try
            ' WhStr first collects extra conditions for the inner MainData subquery, and then
            ' becomes the outer WHERE clause and ORDER BY.
            Dim WhStr As String = ""
            Dim Accorder As String = ""
            If currentLanguage = "ar-Sa" Then
                Accorder = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                Accorder = " AccNameEng"
            End If
            ' Conditions are added only for nonzero selections; @BankID and @BranchID are still
            ' added below, and a parameter the SQL does not reference has no effect.
            If CmbBankName.SelectedValue = "0" Then
            Else
                WhStr = WhStr & "  And MAccID = @BankID"
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                WhStr = WhStr & "  And MBranchID=@BranchID"
            End If

            ' With bank 5 and branch 2 this yields " AccID in (Select MAccID from MainData where
            ' MFrmValue=0   And MAccID = @BankID  And MBranchID=@BranchID) ".
            WhStr = " AccID in (Select MAccID from MainData where MFrmValue=0 " & WhStr & ") "
            ' Index 0 sorts by the language's name column, 1 by CurrentBalance descending, 2 by
            ' CurrentBalance ascending, 3 by AccID.
            If DUOrder.SelectedIndex = 0 Then
                WhStr = WhStr & " Order By " & Accorder
            ElseIf DUOrder.SelectedIndex = 1 Then
                WhStr += " ORDER BY CurrentBalance  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                WhStr = WhStr & " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                WhStr = WhStr & " Order By AccID"

            End If
            ' Each balance column is a correlated subquery on TreeAccount.AccID, and
            ' CurrentBalance adds the net opening to the net movement up to @DateTo; for example,
            ' opening debit 1000 and credit 200 give StartBalance 800, and movement debit 500 and
            ' credit 300 add 200, giving CurrentBalance 1000.
            Ad = New SqlDataAdapter("Select AccID," & Accorder & " as AccName," & GetBalance("SD") & " as StartDebit," & GetBalance("SC") & " as StartCredit," & GetBalance("SDC") & " as StartBalance," & GetBalance("BD") & "  as BalanceDebit," & GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount Where " & WhStr & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BankID", CmbBankName.SelectedValue & "")
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' The date goes in as the picker's text, so its comparison with DateGr relies on the
            ' server converting that string.
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing also drops the separator and totals rows left by the previous search, so
            ' repeated searches do not pile them up.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccount")

            ' For accounts where GetBalanceAcc returns True, every amount is set to DBNull;
            ' SUMTotal skips DBNull, so these accounts add nothing to the totals.
            For i = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccount").Rows(i).Item("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("StartBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("CurrentBalance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("StartCredit") = DBNull.Value
                End If
            Next
            ' The order matters: ADDTotal sums the grid rows, so the grid must be bound first, and
            ' MoveRow must run last to land on the totals row.
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccount")
            ADDLine()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs whether the search succeeded or failed, before the wait form closes.
        Clsmain.DBOperation()
        F2.Close()
    End Sub
    Function GetBalance(ByVal T As String)
        Dim ss As String
        Dim WhStr As String = ""
        ' The branch condition is added only when a branch other than 0 is selected, matching the
        ' outer filter.
        If CmbBranchName.SelectedValue = "0" Then
        Else
            WhStr = WhStr & "  And BranchID=@BranchID"
        End If
        If T = "SDC" Then
            ss = "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & WhStr & "),0)"
        ElseIf T = "SD" Then
            ss = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & WhStr & "),0)"
        ElseIf T = "SC" Then
            ss = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=@FinancialID and AccID=TreeAccount.AccID " & WhStr & "),0)"

        ElseIf T = "BDC" Then
            ss = "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & WhStr & "),0)"

        ElseIf T = "BD" Then
            ss = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & WhStr & "),0)"

        ElseIf T = "BC" Then
            ss = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=@FinancialID and AccID=TreeAccount.AccID and DateGr<=@DateTo " & WhStr & "),0)"

        End If
        Return ss
    End Function
    ''' <summary>
    ''' Selecting the AccID cell of the last grid row, which is the totals row after a search,
    ''' scrolls the grid to the bottom.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ADDLine()
        Try
            ' Only the balance columns are zeroed, so StartDebit and StartCredit stay DBNull on
            ' the separator row.
            Dim newRow As DataRow = Tb.Tables("ViewChartOfAccount").NewRow()

            newRow("AccName") = "===================="
            newRow("StartBalance") = 0

            newRow("BalanceDebit") = 0
            newRow("BalanceCredit") = 0
            newRow("CurrentBalance") = 0
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRow)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sums one column over the grid's rows with Val, skipping DBNull cells, and rounds to 2
    ''' decimals; for example, 100.456, 20 and a DBNull cell give 120.46.
    ''' </summary>
    Function SUMTotal(ByVal TN As String)
        Dim TotalD As Object = 0
        For Each DR As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(DR.Cells(TN & "").Value) Then
            Else
                TotalD = Val(DR.Cells(TN & "").Value) + Val(TotalD)
            End If
        Next
        TotalD = Math.Round(TotalD, 2)
        Return TotalD

    End Function
    Private Sub ADDTotal()
        Try
            ' Called after ADDLine, so the sums cover the fetched rows plus the separator row,
            ' whose zeros do not change the result.
            Dim newRow As DataRow = Tb.Tables("ViewChartOfAccount").NewRow()

            newRow("AccName") = Clsmain.GetMsg("TotalN")

            newRow("CurrentBalance") = SUMTotal("CurrentBalance")
            newRow("BalanceDebit") = SUMTotal("BalanceDebit")
            newRow("BalanceCredit") = SUMTotal("BalanceCredit")
            newRow("StartBalance") = SUMTotal("StartBalance")
            newRow("StartDebit") = SUMTotal("StartDebit")
            newRow("StartCredit") = SUMTotal("StartCredit")
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRow)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled, and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F7 Then   ' Search 
            If BtnShow.Enabled = True Then

                FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then   ' Print
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then   ' Exit 
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Opens the account statement for the current row's account and the selected branch as a
        ' child of the same MDI parent.
        Dim FBSAllInvoice As New FrmReportOfStatmentAccount
        FBSAllInvoice.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        FBSAllInvoice.BrID = CmbBranchName.SelectedValue
        FBSAllInvoice.CoID = 0
        FBSAllInvoice.MdiParent = MdiParent
        FBSAllInvoice.Show()
    End Sub

    ''' <summary>
    ''' An empty handler is enough to stop the grid's default error dialog from appearing.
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
    Function BTNPRINTED()
        Try
            Dim Report As String = ""
            ' The report file is chosen by language, and the DataSet is passed under the same
            ' table name the grid uses.
            If currentLanguage = "ar-Sa" Then
                Report = Application.StartupPath & "\CardAccountFundsBank.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Report = Application.StartupPath & "\CardAccountFundsBankEng.rpt"
            End If

            Dim RepClass As New Reports.ClsReport
            RepClass.SetvaluesForReport("", Tb, Report, "ViewChartOfAccount")
            Dim Fr As New Reports.FrmMainReport
            Fr.GetValue(3, DTTo.Text, "", "", "")
            Fr.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub FrmAccountFundBalance_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Reads the branch chosen during Load, so both permission strings are those for the user's
        ' current branch.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        ' The first search runs only after permissions are applied.
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub

    ''' <summary>
    ''' When the separator row is present, sets format strings on the four balance cells of the row
    ''' at index Rows.Count - 2.
    ''' </summary>
    Sub FormDG()
        For Each Dgr As DataGridViewRow In DGVINVOICE.Rows
            If Not Dgr.IsNewRow Then
                If Dgr.Cells("AccName").Value.ToString = "====================" Then
                    DGVINVOICE(DGVINVOICE.Columns("StartBalance").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("BalanceDebit").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    DGVINVOICE(DGVINVOICE.Columns("BalanceCredit").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                    DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============="
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Renumbers Sr from 1 across all rows whenever rows are added, stopping at the first row with
    ''' a DBNull AccID; the separator and totals rows have no AccID, so they get no number. For
    ''' example, three accounts are numbered 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            Try
                ' Loop through the DataGridView rows
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    ' Check if the row is not the "new row" placeholder
                    If Not row.IsNewRow Then
                        If IsDBNull(row.Cells("AccID").Value) Then
                            Exit Try
                        End If
                        row.Cells("Sr").Value = i  ' Assign the count to the serial number column
                        i += 1  ' Increment for the next row
                    End If
                Next

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

    End Sub
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
    End Sub
End Class
