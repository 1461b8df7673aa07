''' <summary>
''' Builds a trial-balance grid from the account tree, with one row per account showing opening
''' amounts, movement inside a date range and the closing debit balance for the branches typed into
''' the branch box. FillGridSearch is the central path. It builds the SQL, using GetBalance for each
''' amount column, and fills the shared dataset Tb. It can drop all-zero rows, blanks amounts for
''' accounts that Clsmain.GetBalanceAcc flags, binds the grid, numbers the rows and appends a
''' separator and a total row from SumTotal. Load fills the filter boxes, and Shown reads the user's
''' permission strings before the first search. Printing hands the same Tb to the report, so it
''' prints whatever the last search loaded.
''' </summary>
Public Class FrmReviewsBalanceAccount
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewReivewBalance" and is reused by every search, by SumTotal and by
    ''' printing.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As System.Data.SqlClient.SqlDataAdapter
    Dim cmd As System.Data.SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Load sets the defaults that the first search reads when Shown runs it.
    ''' </summary>
    Private Sub FrmReviewsBalanceAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        FillCostCenter()
        CmbTypeRport.SelectedIndex = 0

    End Sub
    Sub FillComboBoxes()
        Dim str As String
        Dim Catg As New DataSet
        ' LevelAccount is selected three times so the result has the same three-column shape as
        ' the other list queries, which return a code, a name and an English name.
        str = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(Me.CmbLevel, Catg, str, "11")
        Me.CmbLevel.SelectedIndex = 1
        Dim Funds As New DataSet
        str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(Me.CmbFininName, Funds, str, "10")
        ' A value of -1 means FillGridSearch applies no final-account filter.
        Me.CmbFininName.SelectedValue = -1

    End Sub
    Sub FillCostCenter()
        Dim str As String
        Dim Catg As New DataSet
        ' The branch box text is pasted in as an IN list, so it must hold one or more
        ' comma-separated branch IDs. Both lists here depend on it, which is why leaving the
        ' branch box refills them.
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(Me.CmbCostCenter, Catg, str, "2")
        Me.CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is not "0", the cost center is locked to that value.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        ' Only accounts that have balance rows in the listed branches are offered.
        str = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0' And AccID in (select AccID from AccountBalance  where BranchID in (" & CmbBranch.Text & "))"
        Clsmain.filldataset(Me.CmbAccountName, Catg, str, "1")
        ' A value of 0 means no account is chosen, which FillGridSearch and SumTotal treat as all
        ' accounts.
        Me.CmbAccountName.SelectedValue = 0

    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows with MainOrSub = 1 open a statement. The separator and total rows have no
        ' MainOrSub value, so their text is empty and they are ignored.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim Fr As New FrmReportOfStatmentAccount()
            Fr.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString()
            Fr.BrID = CmbBranch.Text
            Fr.CoID = CmbCostCenter.SelectedValue
            Fr.MdiParent = Me.MdiParent
            Fr.Show()
        End If
    End Sub

    ''' <summary>
    ''' Renumbers Sr on every addition and stops at the separator row, so the separator and total
    ''' rows stay unnumbered. For example, three accounts get 1, 2 and 3 and the last two rows stay
    ''' blank.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded

        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("AccID").Value = "==========" Then
                        Exit For
                    End If
                    row.Cells("Sr").Value = i
                    i = i + 1
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            ' Rows are coloured by LevelAccount from 1 to 5. Level 0, used by the separator, gets
            ' no colour. Errors such as a header row index are swallowed.
            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 1 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Brown
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 2 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCyan
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Navy
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 3 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 4 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MintCream
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 5 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Lavender

            End If

            ' The Sr cell of every formatted row gets a dark blue background with white text.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The branch box and the print button are enabled only when the permission string grants the
    ''' given rights.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsPermissions As New Classes.ClsPermissions
        Me.CmbBranch.Enabled = clsPermissions.HasPermission(PermissionString, 471)
        Me.BtnPrint.Enabled = clsPermissions.HasPermission(PermissionString, 279)

    End Sub
    Private Sub FillGridSearch()
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Application.DoEvents()
        Try
            Dim WH As String = ""
            Dim AccNameS As String = ""
            ' The account name column follows the interface language.
            If currentLanguage = "ar-Sa" Then
                AccNameS = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                AccNameS = " AccNameEng"
            End If
            ' A chosen account limits the rows to the IDs that LoadTreeDate returns for it at the
            ' chosen level, joined into an IN list.
            If Me.CmbAccountName.SelectedValue <> "0" Then
                Dim str As String = Clsmain.LoadTreeDate(Me.CmbLevel.Text, Me.CmbAccountName.SelectedValue, "")
                WH &= " And AccID  in (" & str & ")"
            End If

            ' Level "0" means no level bound. Otherwise rows from level 0 up to @Level are kept,
            ' and @Level is bound from CmbLevel.Text.
            If Me.CmbLevel.SelectedValue = "0" Then
            Else
                WH &= "  And LevelAccount Between  0 and @Level"

            End If

            ' Final-account filter: -1 adds no filter, 3 matches both 0 and 1, and any other value
            ' must match exactly.
            If Me.CmbFininName.SelectedValue = -1 Then
            Else
                If Me.CmbFininName.SelectedValue = 3 Then
                    WH &= "  And MainFinalAccount in (0,1)"
                Else
                    WH &= "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""

                End If

            End If

            ' Report type index 1 keeps MainOrSub = 0 rows, index 2 keeps MainOrSub = 1 rows, and
            ' index 0 keeps both.
            If CmbTypeRport.SelectedIndex = 1 Then
                WH &= "  And MainOrSub=0 "

            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                WH &= "  And MainOrSub=1 "

            End If
            ' SDebit is the opening debit plus the debit before @DateFrom, and SCredit is built
            ' the same way for credits. Debit and Credit are the movement in the range. DebitCurr
            ' is SDebit − SCredit + Debit − Credit. For example, opening debit 100, earlier debit
            ' 50, opening credit 30, earlier credit 20, period debit 40 and period credit 10 give
            ' SDebit 150, SCredit 50 and DebitCurr 150 − 50 + 40 − 10 = 130.
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & AccNameS & " as AccName," & GetBalance("SDB") & "+" & GetBalance("DPB") & " AS SDebit," & GetBalance("SCB") & "+" & GetBalance("CPB") & " AS SCredit," & GetBalance("DB") & " as Debit, " & GetBalance("CB") & " as Credit,          " & GetBalance("SDB") & "+" & GetBalance("DPB") & "-" & GetBalance("SCB") & "-" & GetBalance("CPB") & "+" & GetBalance("DB") & "-" & GetBalance("CB") & "  as DebitCurr,MainFinalAccount,LevelAccount,MainOrSub,MainAccountNo from dbo.TreeAccount where  AccID <>'0' " & WH & " Order By AccID", SqlConstring)
            ' The GetBalance subqueries refer to these parameter names, so every name used there
            ' must be bound here.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@Level", Me.CmbLevel.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Tb is cleared first so rows from an earlier search do not pile up.
            Tb.Clear()
            Ad.Fill(Tb, "ViewReivewBalance")
            ' Filled rows are unchanged, so Delete only marks them. Indexes stay stable during the
            ' loop, and AcceptChanges then removes the marked rows.
            If ChKStartBalance.Checked = True Then
                For i As Integer = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
                    If _
                        Val(Tb.Tables("ViewReivewBalance").Rows(i)("SDebit")) = 0 And _
                        Val(Tb.Tables("ViewReivewBalance").Rows(i)("SCredit")) = 0 And _
                        Val(Tb.Tables("ViewReivewBalance").Rows(i)("Debit")) = 0 And _
                        Val(Tb.Tables("ViewReivewBalance").Rows(i)("Credit")) = 0 And _
                        Val(Tb.Tables("ViewReivewBalance").Rows(i)("DebitCurr")) = 0 Then

                        Tb.Tables("ViewReivewBalance").Rows(i).BeginEdit()
                        Tb.Tables("ViewReivewBalance").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("ViewReivewBalance").AcceptChanges()

            End If

            ' Amounts are blanked before the totals are added. Sum in Compute skips nulls, so
            ' these accounts add nothing to the totals.
            For i As Integer = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1

                If Clsmain.GetBalanceAcc(Tb.Tables("ViewReivewBalance").Rows(i)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewReivewBalance").Rows(i)("SDebit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(i)("SCredit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(i)("Debit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(i)("Credit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(i)("DebitCurr") = DBNull.Value
                End If
            Next
            ' Binding the table raises RowsAdded for the bound rows.
            DGVINVOICE.DataSource = Tb
            DGVINVOICE.DataMember = "ViewReivewBalance"

            ' Numbers the rows while only account rows are present, before ADDTotal appends its
            ' two rows.
            SerialNo()

            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs whether or not the search failed, and the wait form closes after it.
        Clsmain.DBOperation()
        Frm.Close()

    End Sub
    Private Sub MoveRow()
        Try
            ' Moves the current cell to the last row, which is the total row after ADDTotal.
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub SerialNo()
        For Each r As DataGridViewRow In Me.DGVINVOICE.Rows
            r.Cells("Sr").Value = r.Index + 1
        Next
    End Sub
    Function GetBalance(ByVal T As String)
        Dim Su As Object
        Dim WH As String = ""
        ' The cost-center filter applies only to the TrialBal subqueries, so opening balances
        ' always cover all cost centers.
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim str As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            WH = " And TrialBal.CostCenterID  in (" & str & ") "
        End If
        If T = "SDB" Then
            Su = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "SCB" Then
            Su = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "DB" Then
            Su = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr Between @DateFrom and @DateTo  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & WH & "),0)"
        ElseIf T = "CB" Then
            Su = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr Between @DateFrom and @DateTo   and TrialBal.BranchID in (" & CmbBranch.Text & ") " & WH & "),0)"
        ElseIf T = "DPB" Then
            Su = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr < @DateFrom  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & WH & "),0)"
        ElseIf T = "CPB" Then
            Su = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr < @DateFrom  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & WH & "),0)"
        End If
        Return Su
    End Function
    ''' <summary>
    ''' Sums column T over one subset of rows and rounds to 2 places. Report type 2 uses MainOrSub =
    ''' 1 rows. Otherwise it uses level-1 rows, or only the chosen account's row when an account is
    ''' selected. For example, level-1 Debit values of 1200.456 and 300 give 1500.46. Any error
    ''' returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                Return Math.Round(Val(Tb.Tables("ViewReivewBalance").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            Else
                If Me.CmbAccountName.SelectedValue = "0" Then
                    Return Math.Round(Val(Tb.Tables("ViewReivewBalance").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
                Else
                    Return Math.Round(Val(Tb.Tables("ViewReivewBalance").Compute("Sum(" & T & ")", "AccID='" & CStr(Me.CmbAccountName.SelectedValue) & "'").ToString), 2)
                End If
            End If

        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim Rowi As DataRow
            ' The separator's AccID is the marker at which the RowsAdded numbering stops.
            ' LevelAccount 0 and null amounts keep it out of both the colouring and the sums.
            Rowi = Tb.Tables("ViewReivewBalance").NewRow()
            Rowi("AccName") = "==============="
            Rowi("AccID") = "=========="
            Rowi("LevelAccount") = 0
            Rowi("SDebit") = DBNull.Value
            Rowi("SCredit") = DBNull.Value
            Rowi("Debit") = DBNull.Value
            Rowi("Credit") = DBNull.Value
            Rowi("DebitCurr") = DBNull.Value
            Tb.Tables("ViewReivewBalance").Rows.Add(Rowi)

            ' Totals are computed after the separator is added, which has no effect because the
            ' separator matches none of the SumTotal filters.
            Rowi = Tb.Tables("ViewReivewBalance").NewRow()
            Rowi("AccName") = (Clsmain.GetMsg("TotalN"))
            Rowi("AccID") = ""
            Rowi("SDebit") = SumTotal("SDebit")
            Rowi("SCredit") = SumTotal("SCredit")
            Rowi("Debit") = SumTotal("Debit")
            Rowi("Credit") = SumTotal("Credit")
            Rowi("DebitCurr") = SumTotal("DebitCurr")
            Tb.Tables("ViewReivewBalance").Rows.Add(Rowi)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' F7 searches when Show is enabled, F4 prints when Print is enabled, and Escape closes the
        ' form.
        If keyData = (Keys.F7) Then
            If Me.BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = (Keys.F4) Then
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
    ''' With a handler attached, the grid does not show its default dialog for data errors.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the report file and title by language. The report receives all of Tb, including the
    ''' separator and total rows.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim ReportName As String = ""
            Dim SubReportTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath() & "\ReivewBalance.rpt"
                SubReportTitle = "تقرير ميزان المراجعه بالحركة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath() & "\ReivewBalanceEng.rpt"
                SubReportTitle = "Report Of Trial Balance By Movement From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ObjReport As New Reports.ClsReport()
            ObjReport.SetvaluesForReport("", Tb, ReportName, "ViewReivewBalance")
            Dim ObjfrmRpt As New Reports.FrmMainReport()
            ObjfrmRpt.GetValue(2, SubReportTitle, "", "", "")
            ObjfrmRpt.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmReviewsBalanceAccount_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Both permission strings are read for this user and branch before the permission check
        ' and the first search, which use them through SetThisFormPermissions and GetBalanceAcc.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()

    End Sub

    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Pressing Control opens the search dialog. A returned NOR of "0" means nothing was
        ' picked, and any error is ignored.
        On Error Resume Next
        Select Case e.KeyCode

            Case System.Windows.Forms.Keys.ControlKey

                Dim FrmSr As New BasicData.FrmSearchData
                FrmSr.Frm = "3"
                FrmSr.ShowDialog()
                If FrmSr.NOR <> "0" Then
                    CmbAccountName.SelectedValue = FrmSr.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Works like the account search, but returns focus to the cost-center box afterwards.
        On Error Resume Next
        Select Case e.KeyCode

            Case System.Windows.Forms.Keys.ControlKey

                Dim FrmSr As New BasicData.FrmSearchData
                FrmSr.Frm = "1"
                FrmSr.ShowDialog()
                If FrmSr.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSr.NOR
                End If
                CmbCostCenter.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Both lists and every GetBalance subquery read CmbBranch.Text, so the lists are rebuilt
    ''' whenever the branch box loses focus.
    ''' </summary>
    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub
End Class
