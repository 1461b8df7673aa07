' Provides a search dialog that finds either a registered provider/customer (type index 1) or a
' distinct cash-invoice customer name (any other type), filtering by the chosen field as the user
' types. The user picks a row by double-click or Enter, and its ID and name are left in
' CustSearchNo and CustSearchName for the caller. Load sets both combos and the permission
' strings, Shown runs the first search, and text or type changes re-run it. A second grid shows
' limits and balance for the account of the current row.
Imports System.Data.SqlClient

Public Class FrmSearchProviderAll

    ''' <summary>
    ''' Search-result state: FillGridSearch replaces the adapter and clears Tb on every run, and
    ''' DGVINVOICE is bound to table "T".
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Balance state used only by ShowBalanceAccount, which binds table "Balance" to DataGridView1.
    ''' </summary>
    Dim TbB As New DataSet
    Dim AdB As SqlDataAdapter
    Dim cmdB As SqlCommandBuilder


    ''' <summary>
    ''' Filled by GetDataSelected just before closing. Both stay "" if the dialog is closed with
    ''' Escape and nothing was picked.
    ''' </summary>
    Public CustSearchNo As String = ""
    Public CustSearchName As String = ""

    ''' <summary>
    ''' Assigned to CmbTypeInvoice.SelectedIndex on load, so it must hold an integer as text, such
    ''' as "1".
    ''' </summary>
    Public TypeCus As String = 0


    Private Sub FrmSearchProviderAll_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This raises CmbTypeInvoice_SelectedIndexChanged, which sets the DataGridView1 headers.
        ' SelectionChangeCommitted is not raised by code, so no search runs here.
        CmbTypeInvoice.SelectedIndex = TypeCus
        CmbTypeSearch.SelectedIndex = 0
        ' Loaded per user and branch. PermissionStringAcc is later passed to GetBalanceAcc.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
    End Sub
    ''' <summary>
    ''' If GetDataSelected throws, Close is skipped and the dialog stays open.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            GetDataSelected()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers every data row on each add, skipping the new-row placeholder. For example, three
    ''' rows get Sr values 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim SerialNumber As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("Sr").Value = SerialNumber
                    SerialNumber += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs only in account mode, meaning type index other than 0. The result of GetBalanceAcc
    ''' decides whether the query leaves out CurrentBalance or includes it.
    ''' </summary>
    Function ShowBalanceAccount()
        Try
            If CmbTypeInvoice.SelectedIndex = 0 Then
            Else
                If Clsmain.GetBalanceAcc(DGVINVOICE.CurrentRow.Cells("AccID").Value, PermissionStringAcc) Then
                    AdB = New SqlDataAdapter("Select '---' AS CardNoCustomer,AccPeriod,MaxBalance from ViewChartOfAccount where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID", SqlConstring)
                Else
                    ' Net opening plus net movement. For example, StartDebit 100, StartCredit 40,
                    ' BalanceDebit 30 and BalanceCredit 10 give 60 + 20 = 80.
                    AdB = New SqlDataAdapter("Select '---' AS CardNoCustomer,AccPeriod,MaxBalance,(StartDebit-StartCredit)+(BalanceDebit-BalanceCredit) as CurrentBalance from ViewChartOfAccount where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID", SqlConstring)
                End If
                ' Convert.ToString turns a DBNull cell into "" rather than failing.
                AdB.SelectCommand.Parameters.AddWithValue("@AccID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("AccID").Value))
                AdB.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                AdB.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
                cmdB = New SqlCommandBuilder(AdB)
                ' Fill appends to an existing table, so without Clear the rows of earlier
                ' selections would pile up.
                TbB.Clear()
                AdB.Fill(TbB, "Balance")
                DataGridView1.DataSource = TbB.Tables("Balance")
            End If
        Catch ex As Exception
        End Try
    End Function
    Private Sub FillGridSearch()
        Try
            Dim Var As String = ""
            Dim LangCol As String = ""
            ' LangCol picks which name column is returned under the alias PCName.
            If currentLanguage = "ar-Sa" Then
                LangCol = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                LangCol = "PCNameEng"
            End If
            ' Index 1 searches ProviderCustomers rows flagged FrmValueCust=1. Search index 3 adds
            ' no filter in this branch, so it returns every such row for the branch.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbTypeSearch.SelectedIndex = 0 Then
                    Var = Var & " and (PCName  LIKE N'%' + @Search + N'%' Or PCNameEng  LIKE N'%' + @Search + N'%')"
                ElseIf CmbTypeSearch.SelectedIndex = 1 Then
                    Var = Var & " and Mobile  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 2 Then
                    Var = Var & " and PCAddress  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 4 Then
                    Var = Var & " and TaxNo  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 5 Then
                    Var = Var & " and AccID  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 6 Then
                    ' Code search is an exact match, unlike the LIKE searches above.
                    Var = Var & " and ProviderCustomerCode=@Search"

                End If
                Ad = New SqlDataAdapter("SELECT ProviderCustomerID," & LangCol & " as PCName,Mobile,PCAddress,AccID,'---' as CardNo,TaxNo FROM    ProviderCustomers   where  BranchID=@BranchID and  FrmValueCust=1 " & Var & " order by ProviderCustomerCode ", SqlConstring)
            Else
                ' Here names come from AllInvoices rows with FrmValue=12 and PayType=0.
                ' ProviderCustomerID and AccID are returned as 0, so a pick yields CustSearchNo
                ' "0". Indexes 5 and 6 add no filter.
                If CmbTypeSearch.SelectedIndex = 0 Then
                    Var = Var & " and CustomerName  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 1 Then
                    Var = Var & " and MobileCustomer  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 2 Then
                    Var = Var & " and AddressCustomer  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 3 Then
                    Var = Var & " and CardNoCustomer  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 4 Then
                    Var = Var & " and PCTaxNo  LIKE N'%' + @Search + N'%' "
                End If
                Ad = New SqlDataAdapter("SELECT Distinct 0 as ProviderCustomerID,CustomerName as PCName,MobileCustomer as Mobile,AddressCustomer as PCAddress,0 as AccID,CardNoCustomer as CardNo,PCTaxNo as TaxNo FROM    AllInvoices   where  BranchID=@BranchID and  FrmValue=12  and PayType=0 and CustomerName<>''" & Var & "", SqlConstring)
            End If
            ' The text is bound as a parameter and wrapped in % inside the SQL. Empty text
            ' therefore matches every non-null value.
            Ad.SelectCommand.Parameters.AddWithValue("@Search", TxtSearch.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "T")
            DGVINVOICE.DataSource = Tb.Tables("T")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes without calling GetDataSelected.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Enter is suppressed on KeyDown so the grid does not move to the next row. The pick happens
    ''' on KeyUp instead.
    ''' </summary>
    Private Sub DGVINVOICE_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub DGVINVOICE_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyUp
        If e.KeyData = Keys.Enter Then
            GetDataSelected()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the first selected row, which must contain the ProviderCustomerID and PCName columns.
    ''' A row with ID 15 gives CustSearchNo "15".
    ''' </summary>
    Private Sub GetDataSelected()

        If DGVINVOICE.Rows.Count > 0 And DGVINVOICE.SelectedRows.Count > 0 Then
            CustSearchNo = DGVINVOICE.SelectedRows(0).Cells("ProviderCustomerID").Value.ToString()

            CustSearchName = DGVINVOICE.SelectedRows(0).Cells("PCName").Value.ToString()

        End If
    End Sub

    ''' <summary>
    ''' Switches the keyboard input language to match the UI language.
    ''' </summary>
    Private Sub TxtSearch_GotFocus(sender As Object, e As EventArgs) Handles TxtSearch.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")

        End If
    End Sub

    ''' <summary>
    ''' Enter hands focus to the grid, so the user can pick a row with the arrow keys and Enter.
    ''' </summary>
    Private Sub TxtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DGVINVOICE.Focus()
        End Select

    End Sub
    ''' <summary>
    ''' Every keystroke re-queries the database.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        FillGridSearch()
    End Sub


    ''' <summary>
    ''' Only the headers change here. The labels for type 0 differ from those for the account type,
    ''' and these columns must already exist in DataGridView1.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        If currentLanguage = "ar-Sa" Then

            If CmbTypeInvoice.SelectedIndex = 0 Then

                DataGridView1.Columns("MaxBalance").HeaderText = "حالة الاشتراك"
                DataGridView1.Columns("AccPeriod").HeaderText = "نوع الاشتراك"
                DataGridView1.Columns("CurrentBalance").HeaderText = "أقل مبلغ فاتورة"

            Else
                DataGridView1.Columns("MaxBalance").HeaderText = "حد المديونية"
                DataGridView1.Columns("AccPeriod").HeaderText = "فترة السداد / يوم"
                DataGridView1.Columns("CurrentBalance").HeaderText = "الرصيد الحالي"

            End If
        ElseIf currentLanguage = "en-Us" Then

            If CmbTypeInvoice.SelectedIndex = 0 Then

                DataGridView1.Columns("MaxBalance").HeaderText = "Subscribe Stats"
                DataGridView1.Columns("AccPeriod").HeaderText = "Subscribe Type"
                DataGridView1.Columns("CurrentBalance").HeaderText = "Less Amount"

            Else
                DataGridView1.Columns("MaxBalance").HeaderText = "Debt Limit"
                DataGridView1.Columns("AccPeriod").HeaderText = "Payment Period / Day"
                DataGridView1.Columns("CurrentBalance").HeaderText = "Current Balance"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Raised only by user changes, so a new type triggers a fresh search.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbTypeInvoice.SelectionChangeCommitted
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Enter moves from the field combo to the search box.
    ''' </summary>
    Private Sub CmbTypeSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSearch.Focus()
        End Select
    End Sub
    Private Sub CmbTypeSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeSearch.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The first search runs once the form is visible. With empty text it lists all rows for the
    ''' type.
    ''' </summary>
    Private Sub FrmSearchProviderAll_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtSearch.Focus()
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Returns focus to the text box but does not re-search. The next keystroke applies the new
    ''' field.
    ''' </summary>
    Private Sub CmbTypeSearch_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbTypeSearch.SelectionChangeCommitted
        TxtSearch.Focus()
    End Sub

    ''' <summary>
    ''' Every row repaint re-runs the balance query for the current row, which keeps DataGridView1
    ''' in step as the user moves through the list.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        ShowBalanceAccount()
    End Sub

End Class
