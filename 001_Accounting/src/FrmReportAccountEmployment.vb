' Builds a report of employee-linked ledger accounts with opening, period and current balances as
' of a chosen date. Load fills the filter combos, and FillGridSearch turns the selected filters
' into one SQL query, using subquery fragments from GetBalance. It fills the shared DataSet Tb and
' binds it to the grid, then appends a separator row and a totals row and selects the last row. Tb
' is also the data source that BTNPRINTED hands to the report, so printing shows whatever the last
' search loaded. The Shown event loads the user's permissions before the first search runs.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmReportAccountEmployment
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmReportAccountEmployment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DUOrder.SelectedIndex = 1
            CmbBalance.SelectedIndex = 2
            FillComboBoxes()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours the CurrentBalance cell pink when it is positive and yellow when it is negative; a
    ''' zero balance keeps its default colour. Any failure, such as comparing an empty cell, is
    ''' swallowed, so that row is left unstyled.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("CurrentBalance").Value < 0 Then

                DGVINVOICE(DGVINVOICE.Columns("CurrentBalance").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Each query returns an id followed by two name columns. Each combo is then set to value 0,
    ''' which FillGridSearch reads as "no filter" for that field.
    ''' </summary>
    Sub FillComboBoxes()
        Dim ST As String = "'"
        Dim Dt As New DataSet
        'CmbNameEmp
        ST = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM EmployeesDetails"
        Clsmain.filldataset(CmbNameEmp, Dt, ST, "1")
        CmbNameEmp.SelectedValue = 0
        'CmbJobDepartment
        Dim DtJobDepartment As New DataSet
        ST = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
        Clsmain.filldataset(CmbJobDepartment, DtJobDepartment, ST, "1")
        CmbJobDepartment.SelectedValue = 0
        'CmbNationality
        Dim DtNationality As New DataSet
        ST = "SELECT CountryID,CConNameArb,CConNameEng FROM Country"
        Clsmain.filldataset(CmbNationality, DtNationality, ST, "1")
        CmbNationality.SelectedValue = 0

        'CmbEmpCategory
        Dim DtEmpCategory As New DataSet
        ST = "SELECT CategoryID,CategoryNameA,CategoryNameE FROM EmployeeCategory"
        Clsmain.filldataset(CmbEmpCategory, DtEmpCategory, ST, "1")
        CmbEmpCategory.SelectedValue = 0

        Dim ST2 As String = "'"
        Dim DtB As New DataSet
        ' Only rows with BWType=0 are offered as branches.
        ST2 = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DtB, ST2, "1")
        CmbBranchName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Frmp As New FrmPleaseWait
        Frmp.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim STRINGRESULT As String = ""
            Dim STREP As String = ""
            Dim AccName As String = ""

            ' Picks the account-name column by UI language; the same expression is used for the
            ' selected name and for ordering by name.
            If currentLanguage = "ar-Sa" Then
                AccName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                AccName = " AccNameEng"
            End If
            ' Index 0 adds no balance clause. Indexes 1 to 6 compare the rounded current balance
            ' with @Balance. The SELECT below returns CurrentBalance without rounding, so a value
            ' of 0.004 passes an "= 0" filter yet shows as 0.004.
            If CmbBalance.SelectedIndex = 1 Then
                STRINGRESULT &= " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) = @Balance"
            ElseIf CmbBalance.SelectedIndex = 2 Then
                STRINGRESULT &= " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) <> @Balance"
            ElseIf CmbBalance.SelectedIndex = 3 Then
                STRINGRESULT &= " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) > @Balance"
            ElseIf CmbBalance.SelectedIndex = 4 Then
                STRINGRESULT &= " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) >= @Balance"
            ElseIf CmbBalance.SelectedIndex = 5 Then
                STRINGRESULT &= " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) < @Balance"
            ElseIf CmbBalance.SelectedIndex = 6 Then
                STRINGRESULT &= " And Round(" & GetBalance("SDC") & "+" & GetBalance("BDC") & ",2) <= @Balance"
            End If

            ' The employee combo is compared as the string "0" and the other combos as the number
            ' 0. Each filter that is set adds a clause to the employee subquery, not to the main
            ' query.
            If CmbNameEmp.SelectedValue = "0" Then

            Else
                STREP &= "  And EmployeeCode = @EmployeeCode"
            End If
            If CmbEmpCategory.SelectedValue <> 0 Then
                STREP &= " and CategoryID =@CategoryID"
            End If
            If CmbNationality.SelectedValue <> 0 Then
                STREP &= " and Nationality =@Nationality"
            End If
            If CmbBranchName.SelectedValue <> 0 Then
                STREP &= " and BranchID  =@BranchID"
            End If

            If CmbJobDepartment.SelectedValue <> 0 Then
                STREP &= " and DepartmentID =@DepartmentID"
            End If
            ' Keeps only accounts referenced by some employee row with EmployeeCode<>0 that also
            ' matches the optional filters.
            STRINGRESULT &= " And AccID in (Select AccIDDe from  EmployeesDetails Where EmployeeCode<>0 " & STREP & ")"
            If DUOrder.SelectedIndex = 0 Then
                STRINGRESULT &= " Order By " & AccName
            ElseIf DUOrder.SelectedIndex = 1 Then
                STRINGRESULT &= " ORDER BY CurrentBalance  DESC "
            ElseIf DUOrder.SelectedIndex = 2 Then
                STRINGRESULT &= " Order By CurrentBalance ASC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                STRINGRESULT &= " Order By AccID"
            End If

            ' Each balance column is a correlated subquery on TreeAccount.AccID. CurrentBalance is
            ' the opening net plus the dated net: opening debit 500 and credit 200 give 300, and
            ' period debit 100 and credit 400 give -300, so CurrentBalance is 0.
            Ad = New SqlDataAdapter("Select AccID," & AccName & " as AccName,(Select Min(Mobile) from EmployeesDetails where AccIDDe=TreeAccount.AccID) as Mobile ," & Me.GetBalance("SD") & " as StartDebit," & Me.GetBalance("SC") & " as StartCredit," & Me.GetBalance("SDC") & " as StartBalance," & Me.GetBalance("BD") & "  as BalanceDebit," & Me.GetBalance("BC") & "  as BalanceCredit," & GetBalance("SDC") & "+" & GetBalance("BDC") & "  as CurrentBalance from TreeAccount " & _
                " where  AccID<>'0' " & STRINGRESULT & "", SqlConstring)
            ' @DateTo and @Balance are always supplied because the GetBalance fragments and the
            ' balance clause may reference them. The optional parameters are added under the same
            ' conditions that added their clauses.
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text & "")
            Ad.SelectCommand.Parameters.AddWithValue("@Balance", Val(TxtBalance.Text))
            Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CStr(CmbNameEmp.SelectedValue) & "")
            If CmbEmpCategory.SelectedValue <> 0 Then Ad.SelectCommand.Parameters.AddWithValue("@CategoryID", CmbEmpCategory.SelectedValue)
            If CmbNationality.SelectedValue <> 0 Then Ad.SelectCommand.Parameters.AddWithValue("@Nationality", CmbNationality.SelectedValue)
            If CmbBranchName.SelectedValue <> 0 Then Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            If CmbJobDepartment.SelectedValue <> 0 Then Ad.SelectCommand.Parameters.AddWithValue("@DepartmentID", CmbJobDepartment.SelectedValue)

            cmd = New SqlCommandBuilder(Ad)
            ' Clears earlier rows so a repeated search does not stack results, including old
            ' separator and totals rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccountEmp")
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountEmp")
            ' Order matters. The separator is added first, then the totals, so the totals row ends
            ' up last and MoveRow selects it.
            ADDLine()
            ADDTotal()
            MoveRow()

        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Frmp.Close()
    End Sub
    Function GetBalance(ByVal T As String)

        Dim V1 As String = ""
        ' The branch filter is added only when a branch is chosen, matching the condition under
        ' which FillGridSearch adds @BranchID.
        If CmbBranchName.SelectedValue <> 0 Then
            V1 &= " and BranchID  =@BranchID"
        End If

        If T = "SDC" Then ' الدين مطروح منه الدائن
            Return "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) " & _
            "from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & _
            V1 & "),0)"

        ElseIf T = "SD" Then
            Return "isnull((select Sum(isnull(StartDebit,0)) " & _
            "from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & _
            V1 & "),0)"
        ElseIf T = "SC" Then
            Return "isnull((select Sum(isnull(StartCredit,0)) " & _
           "from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & _
           V1 & "),0)"
        ElseIf T = "BDC" Then 'الدين مطروح منه الدائن
            Return "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) " & _
           "from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & _
           "and DateGr<=@DateTo" & _
           " " & V1 & "),0)"

        ElseIf T = "BD" Then
            Return "isnull((Select Sum(isnull(Debit,0)) " & _
          "from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & _
          "and DateGr<=@DateTo" & _
          " " & V1 & "),0)"
        ElseIf T = "BC" Then
            Return "isnull((Select Sum(isnull(Credit,0)) " & _
           "from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID " & _
           "and DateGr<=@DateTo" & _
           " " & V1 & "),0)"
        End If

    End Function
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The separator's AccName text is the marker DGVINVOICE_RowsAdded stops numbering at. Its
    ''' numeric columns are 0, so SUMTotal1 adds nothing for it.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim NewRow As DataRow = Tb.Tables("ViewChartOfAccountEmp").NewRow
            NewRow.Item("AccID") = "============"
            NewRow.Item("AccName") = "========================"
            NewRow.Item("StartBalance") = 0
            NewRow.Item("BalanceDebit") = 0
            NewRow.Item("BalanceCredit") = 0
            NewRow.Item("CurrentBalance") = 0
            Tb.Tables("ViewChartOfAccountEmp").Rows.Add(NewRow)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sums a column over the grid's current rows, skipping DBNull cells, and converts each value
    ''' with Val. ADDTotal calls it before the totals row exists, so only data rows and the zero
    ''' separator are counted.
    ''' </summary>
    Function SUMTotal1(TN As String)
        Dim Tsum As Object = 0

        For Each dgvRow As DataGridViewRow In Me.DGVINVOICE.Rows


            With dgvRow.Cells

                If IsDBNull(.Item(TN & "").Value) Then
                Else
                    Tsum = Val(dgvRow.Cells(TN & "").Value) + Val(Tsum)
                End If
            End With
        Next
        Tsum = Tsum
        Return Tsum
    End Function

    Private Sub ADDTotal()
        Try
            Dim RowS As DataRow = Tb.Tables("ViewChartOfAccountEmp").NewRow
            ' The label comes from the message store, so it follows the UI language.
            RowS.Item("AccName") = Clsmain.GetMsg("TotalN")
            RowS.Item("CurrentBalance") = SUMTotal1("CurrentBalance")
            RowS.Item("StartBalance") = SUMTotal1("StartBalance")
            RowS.Item("BalanceDebit") = SUMTotal1("BalanceDebit")
            RowS.Item("BalanceCredit") = SUMTotal1("BalanceCredit")
            Tb.Tables("ViewChartOfAccountEmp").Rows.Add(RowS)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields. F7 and F4 run search and print only when
    ''' their buttons are enabled by permission. The function returns the default False, so every
    ''' key also goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F7 Then

            If BtnShow.Enabled = True Then
                Me.FillGridSearch()
            Else
            End If

        End If

        If keyData = Keys.F4 Then

            If BtnPrint.Enabled = True Then
                Me.BTNPRINTED()
            Else
            End If

        End If

        If keyData = Keys.Escape Then

            Me.Close()

        End If


    End Function
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Dim FFF As New FrmReportOfStatmentAccount

            ' Opens the statement form for the account on the current row, using the logged-in
            ' branch and 0 for the third id.
            FFF.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString()
            FFF.BrID = BranchID
            FFF.CoID = 0
            FFF.MdiParent = Me.MdiParent
            FFF.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid showing its default error dialog for bad cell values.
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
        Me.BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the Arabic or English report file by UI language and passes the whole Tb table,
    ''' including the separator and totals rows, together with the To date.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim STRINGRESULT As String = ""
            Dim STR As String = ""
            If currentLanguage = "ar-Sa" Then

                STR = Application.StartupPath & "\CardAccountEmp.rpt"

            ElseIf currentLanguage = "en-Us" Then
                STR = Application.StartupPath & "\CardAccountEmpEng.rpt"

            End If

            Dim Rptn As New ClsReport
            Rptn.SetvaluesForReport("", Tb, STR, "ViewChartOfAccountEmp")
            Dim frm As New Reports.FrmMainReport

            frm.GetValue(3, DTTo.Text, "", "", "")

            frm.Show()

        Catch ex As Exception

        End Try
    End Function


    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Renumbers Sr across all rows every time rows are added. Numbering stops at the separator, so
    ''' the separator and totals rows get no serial number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim C As Integer = 1
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            If R.IsNewRow = False Then
                If R.Cells("AccName").Value.ToString <> "========================" Then
                    R.Cells("Sr").Value = C
                    C += 1
                Else
                    Exit For
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Allows only the digits 0 to 9, the period and backspace; any other key is dropped.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf ((Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8)) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtBalance_TextChanged(sender As Object, e As EventArgs) Handles TxtBalance.TextChanged

    End Sub

    ''' <summary>
    ''' Index 0 means no balance filter, so the amount box is disabled. Every change resets the
    ''' amount to 0.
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

    Private Sub SetThisFormPermissions()
        Dim cls As New ClsPermissions
        ' Permission codes 214 and 215 decide whether the show and print buttons, and their F7 and
        ' F4 shortcuts, are enabled.
        BtnShow.Enabled = cls.HasPermission(PermissionString, 214)
        BtnPrint.Enabled = cls.HasPermission(PermissionString, 215)
    End Sub

    Private Sub FrmReportAccountEmployment_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Reads the user's HR permission string for the current user and branch. It must be loaded
        ' before SetThisFormPermissions checks it.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", _
                                             "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()
        ' Loads the grid once when the form first appears.
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog. A result other than "0" selects that employee, and
    ''' errors are ignored because of On Error Resume Next.
    ''' </summary>
    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameEmp.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FS As New BasicData.FrmSearchData
                FS.Frm = "9"
                FS.ShowDialog()
                If FS.NOR = "0" Then

                Else
                    Me.CmbNameEmp.SelectedValue = FS.NOR
                End If
                Me.CmbNameEmp.Focus()
        End Select
    End Sub

    Private Sub CmbNameCustomers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameEmp.SelectedIndexChanged

    End Sub
End Class
