' Shows four lists of account balances for the current FinancialID and BranchID: accounts in
' ProviderCustomers with FrmValueCust 0, those with FrmValueCust 1, MainData accounts with
' MFrmValue 0, and accounts referenced by EmployeesDetails. On Shown it loads the user's
' permission strings. Each FillGridSearch method then queries into its own table of the shared
' DataSet Tb, drops zero balances, blanks the balances GetBalanceAcc flags, binds the table to its
' grid and appends a separator and a total row. F7 repeats the four fills and Escape closes the
' form. Grid events colour balances by sign and number the account rows.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmAccountFlowChartBalance
#Region "Variables"
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the four tables C, P, F and E, one per grid; only FillGridSearchCust clears it, and
    ''' that clears every table.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Ad and cmd are replaced by each fill call, so only the last fill's adapter remains
    ''' referenced.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
#End Region
    Private Sub FrmAccountFlowChartBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

#Region "Invoice Customer" 
    ''' <summary>
    ''' Colours this row's CurrentBalancec cell light red for a positive balance and yellow for a
    ''' negative one; a zero balance, as in the separator row, keeps the default colour. Any
    ''' exception is swallowed so that formatting never interrupts painting.
    ''' </summary>
    Private Sub DGVINVOICECUS_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICECUS.CellFormatting


        Try
            If DGVINVOICECUS.Rows(e.RowIndex).Cells("CurrentBalancec").Value > 0 Then
                DGVINVOICECUS(DGVINVOICECUS.Columns("CurrentBalancec").Index, DGVINVOICECUS.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICECUS.Rows(e.RowIndex).Cells("CurrentBalancec").Value < 0 Then
                DGVINVOICECUS(DGVINVOICECUS.Columns("CurrentBalancec").Index, DGVINVOICECUS.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try



    End Sub
    ''' <summary>
    ''' Same sign colouring as the customer grid, applied to CurrentBalancep.
    ''' </summary>
    Private Sub DGVINVOICEPRO_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICEPRO.CellFormatting


        Try
            If DGVINVOICEPRO.Rows(e.RowIndex).Cells("CurrentBalancep").Value > 0 Then
                DGVINVOICEPRO(DGVINVOICEPRO.Columns("CurrentBalancep").Index, DGVINVOICEPRO.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICEPRO.Rows(e.RowIndex).Cells("CurrentBalancep").Value < 0 Then
                DGVINVOICEPRO(DGVINVOICEPRO.Columns("CurrentBalancep").Index, DGVINVOICEPRO.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Same sign colouring as the customer grid, applied to CurrentBalancef.
    ''' </summary>
    Private Sub DGVINVOICFUND_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICFUND.CellFormatting


        Try
            If DGVINVOICFUND.Rows(e.RowIndex).Cells("CurrentBalancef").Value > 0 Then
                DGVINVOICFUND(DGVINVOICFUND.Columns("CurrentBalancef").Index, DGVINVOICFUND.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICFUND.Rows(e.RowIndex).Cells("CurrentBalancef").Value < 0 Then
                DGVINVOICFUND(DGVINVOICFUND.Columns("CurrentBalancef").Index, DGVINVOICFUND.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Same sign colouring as the customer grid, applied to CurrentBalancee.
    ''' </summary>
    Private Sub DGVINVOICEMPL_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICEMPL.CellFormatting


        Try
            If DGVINVOICEMPL.Rows(e.RowIndex).Cells("CurrentBalancee").Value > 0 Then
                DGVINVOICEMPL(DGVINVOICEMPL.Columns("CurrentBalancee").Index, DGVINVOICEMPL.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            ElseIf DGVINVOICEMPL.Rows(e.RowIndex).Cells("CurrentBalancee").Value < 0 Then
                DGVINVOICEMPL(DGVINVOICEMPL.Columns("CurrentBalancee").Index, DGVINVOICEMPL.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Loads accounts linked to ProviderCustomers rows with FrmValueCust = 0 in the current branch
    ''' into table C and binds it to DGVINVOICECUS. It is the only fill that clears Tb, so it must
    ''' run first whenever the grids are refreshed; otherwise the other fills would append a second
    ''' copy of their rows.
    ''' </summary>
    Private Sub FillGridSearchCust()
        Try
            Dim Printcondition As String = ""
            ' Correlated subquery summing StartDebit - StartCredit + BalanceDebit - BalanceCredit
            ' over the account's AccountBalance rows for the year and branch, e.g. 1000 - 0 + 250
            ' - 400 = 850. When there are no rows, isnull yields 0, and the account is then
            ' dropped below.
            Dim strCurrentBalance As String = "(select isnull(Sum(StartDebit-StartCredit+BalanceDebit-BalanceCredit) ,0)  from AccountBalance where AccID = TreeAccount.AccID  And FinancialID=@FinancialID And BranchID=@BranchID)"
            Dim strCondition As String = ""
            ' Chooses the Arabic or English account name column by currentLanguage.
            If currentLanguage = "ar-Sa" Then
                strCondition = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                strCondition = " AccNameEng"
            End If
            Printcondition = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=0 And BranchID=@BranchID) "

            ' The c-suffixed aliases are the column names that the formatting, numbering and total
            ' code refer to, so they must change together. DESC puts the largest positive balances
            ' first. FinancialID and BranchID are passed as parameters; only the name column and
            ' the fixed filter are concatenated.
            Ad = New SqlDataAdapter("Select AccID as AccIDc," & strCondition & " as AccNamec," & strCurrentBalance & " as CurrentBalancec from TreeAccount  where " & Printcondition & "  Order By CurrentBalancec DESC", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)

            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows of every table in Tb, not just C, while keeping the tables
            ' themselves.
            Tb.Clear()
            Ad.Fill(Tb, "C")


            Dim iw As Integer = 0
            For iw = 0 To Tb.Tables("C").Rows.Count - 1
                ' A balance that rounds to zero at two decimals is marked deleted, e.g. 0.004 goes
                ' and 0.01 stays. Fill leaves rows Unchanged, so Delete only marks them and the
                ' loop indexes stay valid until AcceptChanges removes them.
                If Math.Round(Val(Tb.Tables("C").Rows(iw)("CurrentBalancec")), 2) = 0 Then
                    Tb.Tables("C").Rows(iw).BeginEdit()
                    Tb.Tables("C").Rows(iw).Delete()
                End If

            Next
            Tb.Tables("C").AcceptChanges()

            For iws As Integer = 0 To Tb.Tables("C").Rows.Count - 1

                ' When GetBalanceAcc returns True for the account and the user's
                ' PermissionStringAcc, the balance becomes DBNull: the grid shows it blank and the
                ' Sum in SumTotal skips it.
                If Clsmain.GetBalanceAcc(Tb.Tables("C").Rows(iws)("AccIDc"), PermissionStringAcc) = True Then
                    Tb.Tables("C").Rows(iws)("CurrentBalancec") = DBNull.Value


                End If
            Next

            DGVINVOICECUS.DataSource = Tb.Tables("C")
            ' Totals are added after binding; the bound grid shows the new rows and raises
            ' RowsAdded for them.
            ADDTotalCust()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Makes the last row of each non-empty grid the current cell, which scrolls that grid to its
    ''' bottom where the total rows sit.
    ''' </summary>
    Private Sub MoveRow()

        Try
            If DGVINVOICECUS.Rows.Count > 0 Then
                DGVINVOICECUS.CurrentCell = DGVINVOICECUS.Item("AccIDc", DGVINVOICECUS.Rows.Count - 1)
            End If
            If DGVINVOICEPRO.Rows.Count > 0 Then
                DGVINVOICEPRO.CurrentCell = DGVINVOICEPRO.Item("AccIDp", DGVINVOICEPRO.Rows.Count - 1)
            End If
            If DGVINVOICFUND.Rows.Count > 0 Then
                DGVINVOICFUND.CurrentCell = DGVINVOICFUND.Item("AccIDf", DGVINVOICFUND.Rows.Count - 1)
            End If
            If DGVINVOICEMPL.Rows.Count > 0 Then
                DGVINVOICEMPL.CurrentCell = DGVINVOICEMPL.Item("AccIDe", DGVINVOICEMPL.Rows.Count - 1)
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Invoice Supplierr"
    ''' <summary>
    ''' Same steps as FillGridSearchCust for FrmValueCust = 1 into table P, but without Tb.Clear, so
    ''' a refresh relies on FillGridSearchCust running first.
    ''' </summary>
    Private Sub FillGridSearchProv()
        Try
            Dim Printcondition As String = ""
            Dim strCurrentBalance As String = "(select isnull(Sum(StartDebit-StartCredit+BalanceDebit-BalanceCredit) ,0)  from AccountBalance where AccID = TreeAccount.AccID  And FinancialID=@FinancialID And BranchID=@BranchID)"
            Dim strCondition As String = ""
            If currentLanguage = "ar-Sa" Then
                strCondition = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                strCondition = " AccNameEng"
            End If
            Printcondition = " AccID in (Select AccID from ProviderCustomers where FrmValueCust=1 And BranchID=@BranchID) "

            Ad = New SqlDataAdapter("Select AccID as AccIDp," & strCondition & " as AccNamep," & strCurrentBalance & " as CurrentBalancep from TreeAccount  where " & Printcondition & "  Order By CurrentBalancep DESC", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends to table P, creating it on the first call.
            Ad.Fill(Tb, "P")

            Dim iw As Integer = 0
            For iw = 0 To Tb.Tables("P").Rows.Count - 1

                If Math.Round(Val(Tb.Tables("P").Rows(iw)("CurrentBalancep")), 2) = 0 Then
                    Tb.Tables("P").Rows(iw).BeginEdit()
                    Tb.Tables("P").Rows(iw).Delete()
                End If

            Next
            Tb.Tables("P").AcceptChanges()
            For iws As Integer = 0 To Tb.Tables("P").Rows.Count - 1

                If Clsmain.GetBalanceAcc(Tb.Tables("P").Rows(iws)("AccIDp"), PermissionStringAcc) = True Then
                    Tb.Tables("P").Rows(iws)("CurrentBalancep") = DBNull.Value


                End If
            Next

            DGVINVOICEPRO.DataSource = Tb.Tables("P")
            ADDTotalProv()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same steps for accounts listed in MainData with MFrmValue = 0 for the branch, into table F
    ''' bound to DGVINVOICFUND.
    ''' </summary>
    Private Sub FillGridSearchFund()
        Try
            Dim Printcondition As String = ""
            Dim strCurrentBalance As String = "(select isnull(Sum(StartDebit-StartCredit+BalanceDebit-BalanceCredit) ,0)  from AccountBalance where AccID = TreeAccount.AccID  And FinancialID=@FinancialID And BranchID=@BranchID)"
            Dim strCondition As String = ""
            If currentLanguage = "ar-Sa" Then
                strCondition = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                strCondition = " AccNameEng"
            End If
            Printcondition = " AccID in (Select MAccID from MainData where MFrmValue=0 and MBranchID=@BranchID) "

            Ad = New SqlDataAdapter("Select AccID as AccIDf," & strCondition & " as AccNamef," & strCurrentBalance & " as CurrentBalancef from TreeAccount  where " & Printcondition & " Order By CurrentBalancef DESC", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "F")

            Dim iw As Integer = 0
            For iw = 0 To Tb.Tables("F").Rows.Count - 1

                If Math.Round(Val(Tb.Tables("F").Rows(iw)("CurrentBalancef")), 2) = 0 Then
                    Tb.Tables("F").Rows(iw).BeginEdit()
                    Tb.Tables("F").Rows(iw).Delete()
                End If

            Next
            Tb.Tables("F").AcceptChanges()
            For iws As Integer = 0 To Tb.Tables("F").Rows.Count - 1

                If Clsmain.GetBalanceAcc(Tb.Tables("F").Rows(iws)("AccIDf"), PermissionStringAcc) = True Then
                    ' "f" and "F" reach the same table, because a DataSet resolves a table name
                    ' case-insensitively when only one table matches.
                    Tb.Tables("f").Rows(iws)("CurrentBalancef") = DBNull.Value


                End If
            Next
            DGVINVOICFUND.DataSource = Tb.Tables("f")
            ADDTotalFund()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub FillGridSearchEmpl()
        Try
            Dim Printcondition As String = ""
            Dim strCurrentBalance As String = "(select isnull(Sum(StartDebit-StartCredit+BalanceDebit-BalanceCredit) ,0)  from AccountBalance where AccID = TreeAccount.AccID  And FinancialID=@FinancialID And BranchID=@BranchID)"
            Dim strCondition As String = ""

            If currentLanguage = "ar-Sa" Then
                strCondition = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                strCondition = " AccNameEng"
            End If
            Printcondition &= " AccID in (Select AccIDDe from  EmployeesDetails)"


            Ad = New SqlDataAdapter("Select AccID as AccIDe," & strCondition & " as AccNamee," & strCurrentBalance & " as CurrentBalancee from TreeAccount  where " & Printcondition & "  Order By CurrentBalancee DESC", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)

            cmd = New SqlCommandBuilder(Ad)

            Ad.Fill(Tb, "E")


            Dim iw As Integer = 0
            For iw = 0 To Tb.Tables("E").Rows.Count - 1

                If Math.Round(Val(Tb.Tables("E").Rows(iw)("CurrentBalancee")), 2) = 0 Then
                    Tb.Tables("E").Rows(iw).BeginEdit()
                    Tb.Tables("E").Rows(iw).Delete()
                End If

            Next
            Tb.Tables("E").AcceptChanges()
            For iws As Integer = 0 To Tb.Tables("E").Rows.Count - 1

                If Clsmain.GetBalanceAcc(Tb.Tables("E").Rows(iws)("AccIDe"), PermissionStringAcc) = True Then
                    Tb.Tables("E").Rows(iws)("CurrentBalancee") = DBNull.Value


                End If
            Next
            DGVINVOICEMPL.DataSource = Tb.Tables("E")
            ADDTotalEmpl()
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Add Row Total"
    ''' <summary>
    ''' Sums column T over every row of table Tab, where the separator adds 0 and DBNull balances
    ''' are ignored. If every value is null, Compute returns DBNull, ToString gives an empty string
    ''' and Val turns it into 0. Example: 150.25, -40 and separator 0 give 110.25. Any error, such
    ''' as a missing table, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String, ByVal Tab As String)
        Try
            Return Math.Round(Val(Tb.Tables(Tab & "").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row with balance 0, then a total row labelled by GetMsg("TotalN").
    ''' AccIDc stays DBNull in both rows, which stops the numbering in RowsAdded. Because the sum
    ''' runs after the separator is added, the separator counts as 0 and the total row is not
    ''' included.
    ''' </summary>
    Private Sub ADDTotalCust()
        Try

            Dim row As DataRow = Tb.Tables("C").NewRow()
            row("AccNamec") = "================"
            row("CurrentBalancec") = 0
            Tb.Tables("C").Rows.Add(row)

            row = Tb.Tables("C").NewRow
            row("AccNamec") = Clsmain.GetMsg("TotalN")
            row("CurrentBalancec") = SumTotal("CurrentBalancec", "C")

            Tb.Tables("C").Rows.Add(row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Separator and total rows for table P; "p" and "P" name the same table.
    ''' </summary>
    Private Sub ADDTotalProv()
        Try

            Dim row As DataRow = Tb.Tables("P").NewRow()
            row("AccNamep") = "================"
            row("CurrentBalancep") = 0
            Tb.Tables("p").Rows.Add(row)

            row = Tb.Tables("p").NewRow
            row("AccNamep") = Clsmain.GetMsg("TotalN")
            row("CurrentBalancep") = SumTotal("CurrentBalancep", "P")

            Tb.Tables("P").Rows.Add(row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Separator and total rows for table F.
    ''' </summary>
    Private Sub ADDTotalFund()
        Try

            Dim row As DataRow = Tb.Tables("f").NewRow()
            row("AccNamef") = "================"
            row("CurrentBalancef") = 0
            Tb.Tables("f").Rows.Add(row)

            row = Tb.Tables("f").NewRow
            row("AccNamef") = Clsmain.GetMsg("TotalN")
            row("CurrentBalancef") = SumTotal("CurrentBalancef", "f")

            Tb.Tables("f").Rows.Add(row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Separator and total rows for table E; SumTotal receives "e", which resolves to the same
    ''' table.
    ''' </summary>
    Private Sub ADDTotalEmpl()
        Try

            Dim row As DataRow = Tb.Tables("E").NewRow()
            row("AccNamee") = "================"
            row("CurrentBalancee") = 0
            Tb.Tables("E").Rows.Add(row)

            row = Tb.Tables("E").NewRow
            row("AccNamee") = Clsmain.GetMsg("TotalN")
            row("CurrentBalancee") = SumTotal("CurrentBalancee", "e")

            Tb.Tables("E").Rows.Add(row)

        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' F7 reruns the fills with FillGridSearchCust first, because it clears Tb for the rest. The
    ''' function never sets a return value, so it returns False and every key still goes through
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            FillGridSearchCust()
            FillGridSearchProv()
            FillGridSearchFund()
            FillGridSearchEmpl()

        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Handling DataError at all stops the grid from showing its default error dialog for values it
    ''' cannot display.
    ''' </summary>
    Private Sub DGVINVOICECUS_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICECUS.DataError
        Try

        Catch ex As Exception

            ex.ToString()
        End Try

    End Sub
    ''' <summary>
    ''' Suppresses the default data-error dialog for DGVINVOICEPRO.
    ''' </summary>
    Private Sub DGVINVOICEPRO_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEPRO.DataError
        Try

        Catch ex As Exception

            ex.ToString()
        End Try

    End Sub
    ''' <summary>
    ''' Suppresses the default data-error dialog for DGVINVOICFUND.
    ''' </summary>
    Private Sub DGVINVOICFUND_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICFUND.DataError
        Try

        Catch ex As Exception

            ex.ToString()
        End Try

    End Sub
    ''' <summary>
    ''' Suppresses the default data-error dialog for DGVINVOICEMPL.
    ''' </summary>
    Private Sub DGVINVOICEMPL_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEMPL.DataError
        Try

        Catch ex As Exception

            ex.ToString()
        End Try

    End Sub
    Private Sub FrmAccountFlowChartBalance_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission strings are read before the fills, because each fill passes
        ' PermissionStringAcc to GetBalanceAcc.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)

        Dim ClsmainFrm As New FrmPleaseWait
        ClsmainFrm.Show()
        ' DoEvents lets the wait form paint before the blocking queries run on the UI thread.
        Application.DoEvents()


        FillGridSearchCust()
        FillGridSearchProv()
        FillGridSearchFund()
        FillGridSearchEmpl()

        Clsmain.DBOperation()
        ClsmainFrm.Close()
        ' MoveRow runs after all four grids are bound, so each grid scrolls to its final last row.
        MoveRow()
    End Sub

    ''' <summary>
    ''' Renumbers column Src from 1 across the whole grid on every add. It skips the new-row
    ''' placeholder and stops at the first row with a DBNull AccIDc, which is the separator. For
    ''' example, three accounts get 1, 2 and 3, while the separator and total rows get none.
    ''' </summary>
    Private Sub DGVINVOICECUS_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICECUS.RowsAdded

        Try
            Dim Src As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICECUS.Rows
                If row.IsNewRow Then
                Else
                    If IsDBNull(row.Cells("AccIDc").Value) Then
                        Exit For
                    End If
                    row.Cells("Src").Value = Src
                    Src += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same numbering into Srp, stopping at the first DBNull AccIDp.
    ''' </summary>
    Private Sub DGVINVOICEPRO_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEPRO.RowsAdded

        Try
            Dim Src As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEPRO.Rows
                If row.IsNewRow Then
                Else
                    If IsDBNull(row.Cells("AccIDp").Value) Then
                        Exit For
                    End If
                    row.Cells("Srp").Value = Src
                    Src += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same numbering into Srf, stopping at the first DBNull AccIDf.
    ''' </summary>
    Private Sub DGVINVOICFUND_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICFUND.RowsAdded
        Try
            Dim Src As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICFUND.Rows
                If row.IsNewRow Then
                Else
                    If IsDBNull(row.Cells("AccIDf").Value) Then
                        Exit For
                    End If
                    row.Cells("Srf").Value = Src
                    Src += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same numbering into Sre, stopping at the first DBNull AccIDe.
    ''' </summary>
    Private Sub DGVINVOICEMPL_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEMPL.RowsAdded

        Try
            Dim Src As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICEMPL.Rows
                If row.IsNewRow Then
                Else
                    If IsDBNull(row.Cells("AccIDe").Value) Then
                        Exit For
                    End If
                    row.Cells("Sre").Value = Src
                    Src += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
