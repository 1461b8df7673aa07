' Builds an auxiliary ledger report: the user picks branch, date range, account level,
' final-account group, cost center, account and report type, and the form produces a grid of
' accounts with their balances. FillGridSearch puts account rows with computed balances into Tb,
' then copies each one into Tb1, and GetAllGids adds that account's posted movement lines right
' after it. SerialNo, ADDTotal and MoveRow then finish the grid, and BTNPRINTED sends the same Tb1
' to a report. Tb and Tb1 are shared by all of these methods. The Shown handler must load the
' permission strings before it sets permissions and runs the first search.
#Region "IMPORTS"
Imports BasicData
Imports Reports
Imports PointOfSales
Imports Classes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
#End Region

Public Class FrmAccountLedgerDetails
#Region "DEC"
    ''' <summary>
    ''' Shared helper object used to fill combo boxes, read settings and messages, build tree ID
    ''' lists and run lookups.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb holds one row per account with its computed balances. SumTotal reads its totals from this
    ''' table, not from the displayed one.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Tb1 is the table that the grid and the printout show. Its columns come from Ad1's query, and
    ''' it then receives the copied account rows, the movement rows and the two total rows.
    ''' </summary>
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
#End Region

#Region "Load"
    ''' <summary>
    ''' Fills the start date from the "D" setting and sets report type index 0, which adds no
    ''' MainOrSub filter. FillCostCenter reads CmbBranch.Text, so the branch combo must already hold
    ''' a comma-separated list of branch IDs.
    ''' </summary>
    Private Sub FrmAccountLedgerDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeRport.SelectedIndex = 0
        FillComboBoxes()
        FillCostCenter()
    End Sub
#End Region

#Region "Fill grid"
    ''' <summary>
    ''' Loads the level combo and the final-account combo that FillGridSearch uses as filters.
    ''' </summary>
    Sub FillComboBoxes()
        Dim St As String
        Dim Dtstr As New DataSet
        St = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Call Clsmain.filldataset(CmbLevel, Dtstr, St, "11")
        ' Index 1 picks the second level in the distinct list as the default level cap.
        CmbLevel.SelectedIndex = 1
        '*************************FINAL ACCOUNT
        Dim DtstrMF As New DataSet
        Dim St2 As String
        St2 = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Call Clsmain.filldataset(CmbFininName, DtstrMF, St2, "10")

        ' The value -1 tells FillGridSearch to apply no final-account filter.
        CmbFininName.SelectedValue = -1
    End Sub

    ''' <summary>
    ''' Both queries place CmbBranch.Text directly inside an IN list. This method runs again when
    ''' CmbBranch loses focus, so both combos follow the chosen branches.
    ''' </summary>
    Sub FillCostCenter()
        'CostCenter
        Dim Dtstr2 As New DataSet
        Dim St2 As String
        St2 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Call Clsmain.filldataset(CmbCostCenter, Dtstr2, St2, "1")
        CmbCostCenter.SelectedValue = 0
        ' A CostCenterPosID other than "0" locks the combo to that cost center, so every balance
        ' and movement query is limited to it.
        If CostCenterPosID = "0" Then
        Else
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        'AccountTree 
        St2 = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0' And AccID in (select AccID from AccountBalance  where BranchID in (" & CmbBranch.Text & "))"
        Call Clsmain.filldataset(CmbAccountName, Dtstr2, St2, "1")
        CmbAccountName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Reads PermissionString, so it must run after the Shown handler has loaded it.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim perm As New ClsPermissions

        CmbBranch.Enabled = perm.HasPermission(PermissionString, 375)
        BtnShow.Enabled = perm.HasPermission(PermissionString, 486)
        BtnPrint.Enabled = perm.HasPermission(PermissionString, 487)

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog. An NOR of "0" means nothing was chosen, and the
    ''' current selection is kept.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewFheck As New FrmSearchData
                NewFheck.Frm = "1"
                NewFheck.ShowDialog()
                If NewFheck.NOR <> "0" Then CmbCostCenter.SelectedValue = NewFheck.NOR
                CmbCostCenter.Focus()
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Adds one detail row to Tb1 for each posted movement of AccID within the date range, branches
    ''' and cost center. FillGridSearch calls it right after adding the account's row, so the
    ''' details appear under their account. Fin is copied into each row and Le is raised by one. The
    ''' function returns no value.
    ''' </summary>
    Public Function GetAllGids(ByVal AccID As String, ByVal Fin As Short, ByVal Le As Short)
        Try
            Dim sTmpExecuteSQL As String = ""
            Dim sTmpAccName As String = ""
            Dim sTmpTypeGaid As String = ""
            If currentLanguage = "ar-Sa" Then
                sTmpAccName = " AccName"
                sTmpTypeGaid = " TypeNameGaid"
            ElseIf currentLanguage = "en-Us" Then
                sTmpAccName = " AccNameEng"
                sTmpTypeGaid = " TypeNameGaidEng"
            End If
            ' A selected value of "0" means all cost centers. Otherwise the ID list from
            ' LoadTreeCostCenter limits the movements.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim TreeC As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                sTmpExecuteSQL = " And CostCenterID  in (" & TreeC & ") "
            End If
            ' The branch filter is always added, whatever the cost center choice.
            sTmpExecuteSQL &= " And BranchID in (" & CmbBranch.Text & ")"

            Dim cn As SqlConnection
            cn = New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            Dim rs As SqlClient.SqlDataReader
            cmd.Connection = cn
            cn.Open()
            ' The document number depends on the entry type: rows with GaneralType 16 show DocNo,
            ' all others show EntDocNo. Only rows with Done='True' inside the date range are read.
            cmd.CommandText = ("Select  AccID," & sTmpAccName & " as AccName,MoveCode,Details," & sTmpTypeGaid & " as TypeNameGaid,Case When GaneralType=16 then DocNo  else  EntDocNo End as DocNo,DateGrD,DebitLocal,CreditLocal,MoveCode,Details,BranchID,BranchCode,GaneralType from ViewMovementsEntry" & _
                               " where AccID= @AccID And FinancialID=" & FinancialID & " " & _
                       " and Done='True' and DateGrD Between @DateFrom and @DateTo " & sTmpExecuteSQL & "")
            ' If(x, "") turns a Nothing value into an empty string before it is sent as a
            ' parameter.
            cmd.Parameters.AddWithValue("@AccID", If(AccID, ""))
            cmd.Parameters.AddWithValue("@DateFrom", If(DTFrom.Text, ""))
            cmd.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))

            rs = cmd.ExecuteReader
            While rs.Read
                Dim DRINfOIce As DataRow = Tb1.Tables("ViewChartOfAccount").NewRow
                DRINfOIce("AccID") = "ــــــــــ"
                ' The account-name column carries the entry label, MoveCode-BranchCode and the
                ' details, so the movement reads as text under its account.
                DRINfOIce("AccName") = "رقم القيد : " & rs("MoveCode").ToString & "-" & rs("BranchCode").ToString & " <> " & rs("Details").ToString

                DRINfOIce("TypeNameGaid") = (rs("TypeNameGaid").ToString)
                DRINfOIce("DocNo") = (rs("DocNo").ToString)
                DRINfOIce("DateGrD") = (rs("DateGrD").ToString)
                DRINfOIce("MainFinalAccount") = Fin
                DRINfOIce("StartDebit") = 0
                DRINfOIce("BalanceDebit") = Val(rs("DebitLocal").ToString)
                DRINfOIce("BalanceCredit") = Val(rs("CreditLocal").ToString)
                ' Bal is debit minus credit, rounded to 2 places. Example: 150.256 − 50 = 100.256,
                ' which is stored as 100.26.
                DRINfOIce("Bal") = Math.Round(Val(rs("DebitLocal").ToString) - Val(rs("CreditLocal").ToString), 2)
                ' A movement under a level-3 account gets level 4. MainOrSub 2 makes
                ' CellFormatting turn its text dark green.
                DRINfOIce("LevelAccount") = Val(Le) + 1
                DRINfOIce("MainOrSub") = 2
                ' Stored as BranchCode-MoveCode. The double-click handler passes this value to
                ' GetInvoiceRef, while account rows carry "0" and are ignored.
                DRINfOIce("MoveCode") = rs("BranchCode").ToString & "-" & rs("MoveCode").ToString
                ' The double-click handler compares BraID with the current BranchID and opens only
                ' entries of that branch.
                DRINfOIce("BraID") = rs("BranchID").ToString
                DRINfOIce("GaneralType") = rs("GaneralType").ToString
                Tb1.Tables("ViewChartOfAccount").Rows.Add(DRINfOIce)
            End While

            rs.Close()
            cn.Close()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Runs the search and rebuilds Tb and Tb1. Any exception is caught, but DBOperation and
    ''' closing the wait form still run because they sit after the Try block.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim frm As New Classes.FrmPleaseWait
        frm.Show()
        ' DoEvents lets the wait form paint before the blocking queries start.
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim ST As String = ""
            Dim sTmpAccName As String = ""
            If currentLanguage = "ar-Sa" Then
                sTmpAccName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                sTmpAccName = " AccNameEng"
            End If
            ' When an account is chosen, LoadTreeDate builds the ID list of accounts to keep,
            ' using that account and the selected level.
            If CmbAccountName.SelectedValue <> "0" Then
                Dim TreeC As String = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, "")
                ST &= " And AccID  in (" & TreeC & ")"
            End If
            ' A level value of "0" means no cap. Otherwise accounts from level 0 up to the chosen
            ' level are included.
            If CmbLevel.SelectedValue = "0" Then
            Else
                ST &= "  And LevelAccount between  0 and " & CmbLevel.Text & ""
            End If
            ' Final-account filter: -1 means none, 3 means both 0 and 1, and any other value must
            ' match exactly.
            If CmbFininName.SelectedValue = -1 Then
            Else
                If CmbFininName.SelectedValue = 3 Then
                    ST &= "  And MainFinalAccount in (0,1)"
                Else
                    ST = ST & "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""
                End If
            End If

            ' Report type index 1 keeps rows with MainOrSub=0, index 2 keeps MainOrSub=1, and
            ' index 0 keeps all.
            If CmbTypeRport.SelectedIndex = 1 Then
                ST &= "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                ST &= "  And MainOrSub=1 "
            End If
            ' Each balance column is a correlated subquery that GetBalance builds from
            ' TreeAccount.AccID. Bal = opening + debit − credit. Example: S=100, DB=40, CB=25
            ' gives 115.
            Ad = New SqlDataAdapter("Select AccID," & sTmpAccName & " as AccName,N'ـــــ' as TypeNameGaid,'' as DocNo,'' as DateGrD,MainFinalAccount," & GetBalance("S") & " AS StartDebit," & GetBalance("DB") & " as BalanceDebit, " & GetBalance("CB") & " as BalanceCredit," & GetBalance("S") & "+" & GetBalance("DB") & "-" & GetBalance("CB") & " as Bal,LevelAccount,MainOrSub,'0' as MoveCode,0 as BraID,0 as GaneralType from dbo.TreeAccount where  AccID <>'0' " & ST & " Order By AccID", SqlConstring)
            ' This adapter gives Tb1 its column layout. Its amount columns start at 0.00.
            Ad1 = New SqlDataAdapter("Select AccID,AccName,N'ـــــ' as TypeNameGaid,'' as DocNo,'' as DateGrD,MainFinalAccount,0.00 as StartDebit,0.00 as BalanceDebit,0.00 as BalanceCredit,0.00 as Bal,LevelAccount,MainOrSub,'0' as MoveCode,0 as BraID,0 as GaneralType from dbo.ViewChartOfAccount where  BranchID=0", SqlConstring)

            cmd = New SqlCommandBuilder(Ad)
            cmd1 = New SqlCommandBuilder(Ad1)
            ' Both tables are cleared so that pressing Show or F7 again does not stack results.
            Tb.Clear()
            Tb1.Clear()

            Ad.Fill(Tb, "ViewChartOfAccount")
            Ad1.Fill(Tb1, "ViewChartOfAccount")

            ' When the box is checked, accounts whose four amounts are all zero are dropped. After
            ' Fill the rows are Unchanged, so Delete only marks them and the loop indexes stay
            ' valid. AcceptChanges then removes the marked rows.
            If ChKStartBalance.Checked Then
                For imr = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1
                    If Val(Tb.Tables("ViewChartOfAccount").Rows(imr)("StartDebit")) = 0 And Val(Tb.Tables("ViewChartOfAccount").Rows(imr)("BalanceDebit")) = 0 And Val(Tb.Tables("ViewChartOfAccount").Rows(imr)("BalanceCredit")) = 0 And Val(Tb.Tables("ViewChartOfAccount").Rows(imr)("Bal")) = 0 Then
                        Tb.Tables("ViewChartOfAccount").Rows(imr).BeginEdit()
                        Tb.Tables("ViewChartOfAccount").Rows(imr).Delete()
                    End If
                Next
                Tb.Tables("ViewChartOfAccount").AcceptChanges()
            End If
            ' For accounts where GetBalanceAcc returns True against PermissionStringAcc, the four
            ' amounts become DBNull. The grid shows them blank, and the Sum in SumTotal skips
            ' nulls.
            For imrr = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccount").Rows(imrr)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewChartOfAccount").Rows(imrr)("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(imrr)("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(imrr)("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(imrr)("Bal") = DBNull.Value
                End If
            Next
            ' Copies rows in AccID order. Each account row is followed right away by its movement
            ' rows when it qualifies.
            For i = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1


                Dim DR As DataRow = Tb1.Tables("ViewChartOfAccount").NewRow
                DR("AccID") = Tb.Tables("ViewChartOfAccount").Rows(i)("AccID")
                DR("AccName") = Tb.Tables("ViewChartOfAccount").Rows(i)("AccName")
                DR("TypeNameGaid") = Tb.Tables("ViewChartOfAccount").Rows(i)("TypeNameGaid")
                DR("DocNo") = Tb.Tables("ViewChartOfAccount").Rows(i)("DocNo")
                DR("DateGrD") = Tb.Tables("ViewChartOfAccount").Rows(i)("DateGrD")
                DR("MainFinalAccount") = Tb.Tables("ViewChartOfAccount").Rows(i)("MainFinalAccount")
                DR("StartDebit") = Tb.Tables("ViewChartOfAccount").Rows(i)("StartDebit")
                DR("BalanceDebit") = Tb.Tables("ViewChartOfAccount").Rows(i)("BalanceDebit")
                DR("BalanceCredit") = Tb.Tables("ViewChartOfAccount").Rows(i)("BalanceCredit")
                DR("Bal") = Tb.Tables("ViewChartOfAccount").Rows(i)("Bal")
                DR("LevelAccount") = Tb.Tables("ViewChartOfAccount").Rows(i)("LevelAccount")
                DR("MainOrSub") = Tb.Tables("ViewChartOfAccount").Rows(i)("MainOrSub")
                ' MoveCode and BraID of 0 mark account rows, so the double-click handler does not
                ' open them.
                DR("MoveCode") = 0
                DR("BraID") = 0
                Tb1.Tables("ViewChartOfAccount").Rows.Add(DR)


                ' Only accounts with MainOrSub=1 get movement lines.
                If Tb.Tables("ViewChartOfAccount").Rows(i)("MainOrSub") = 1 Then
                    GetAllGids(Tb.Tables("ViewChartOfAccount").Rows(i)("AccID"), Tb.Tables("ViewChartOfAccount").Rows(i)("MainFinalAccount"), Tb.Tables("ViewChartOfAccount").Rows(i)("LevelAccount"))
                End If
            Next

            ' The rows must be bound before SerialNo numbers them.
            DGVINVOICE.DataSource = Tb1.Tables("ViewChartOfAccount")

            SerialNo()
            ADDTotal()

            MoveRow()

        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        frm.Close()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the last row, which is the total row, so the grid scrolls to the
    ''' totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AccName", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Numbers every grid row in order, including movement, separator and total rows.
    ''' </summary>
    Sub SerialNo()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            dgvr.Cells("Sr").Value = dgvr.Index + 1
        Next
    End Sub

    ''' <summary>
    ''' Returns an SQL fragment, not a number. "S" gives the opening balance from AccountBalance
    ''' with no date or cost center filter. "DB" and "CB" sum TrialBal inside the date range and
    ''' cost center. Any other T returns Nothing.
    ''' </summary>
    Public Function GetBalance(ByVal T As String)

        Dim sTmpFilter As String = ""
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim TreeC As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            sTmpFilter = " And CostCenterID  in (" & TreeC & ") "
        End If

        If T = "S" Then
            GetBalance = "isnull((Select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and BranchID in (" & CmbBranch.Text & ") ),0)"
        ElseIf T = "DB" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0))  from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and BranchID in (" & CmbBranch.Text & ")   " & sTmpFilter & "),0)"
        ElseIf T = "CB" Then
            GetBalance = "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and BranchID in (" & CmbBranch.Text & ")   " & sTmpFilter & "),0)"
        End If


    End Function
    ''' <summary>
    ''' Totals come from Tb, so movement rows in Tb1 are never counted twice. Report type 2 sums the
    ''' MainOrSub=1 rows. With no account chosen it sums the level-1 rows, and otherwise the chosen
    ''' account's row. Any error gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                ' Rounded to 2 places. For example, summing 10.005 and 20 gives 30.005, which
                ' becomes 30.01 or 30 depending on the rounding mode that Math.Round uses by
                ' default.
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
                Exit Function
            End If

            If CmbAccountName.SelectedValue = "0" Then
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
            Else
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
            End If
        Catch ex As Exception
            SumTotal = 0
        End Try


    End Function

    ''' <summary>
    ''' Adds a separator row with zero amounts and level 0, then a total row whose label comes from
    ''' the "TotalN" message.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            '--add line
            Dim DR As DataRow = Tb1.Tables("ViewChartOfAccount").NewRow
            DR("AccID") = "====="
            DR("AccName") = "====="
            DR("LevelAccount") = 0
            DR("StartDebit") = 0
            DR("BalanceDebit") = 0
            DR("BalanceCredit") = 0
            DR("Bal") = 0
            Tb1.Tables("ViewChartOfAccount").Rows.Add(DR)
            '--add sum
            Dim DrSum As DataRow = Tb1.Tables("ViewChartOfAccount").NewRow
            DrSum("AccName") = Clsmain.GetMsg("TotalN")
            DrSum("StartDebit") = SumTotal("StartDebit")
            DrSum("BalanceDebit") = SumTotal("BalanceDebit")
            DrSum("BalanceCredit") = SumTotal("BalanceCredit")
            DrSum("Bal") = SumTotal("Bal")
            Tb1.Tables("ViewChartOfAccount").Rows.Add(DrSum)
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Button And Key"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter becomes Tab, F7 runs the search and F4 prints, each only while its button is enabled,
    ''' and Escape closes the form. No value is assigned, so the function returns False and the key
    ''' goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()

            Else
            End If

        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Opens the journal entry only for rows of the current branch whose MoveCode is not "0". These
    ''' are the movement rows that GetAllGids added.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString <> BranchID Then Exit Sub
            If DGVINVOICE.CurrentRow.Cells("MoveCode").Value <> "0" Then
                Dim NewGournal As New FrmMovementsEntry
                NewGournal.DocNoR = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString)
                NewGournal.MdiParent = Me.MdiParent
                NewGournal.Show()
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    ''' Picks the report file and title by language and passes Tb1, so the printout matches the
    ''' grid, totals included.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim ST As String = ""
            Dim STR As String = ""
            Dim StrT As String = ""
            If currentLanguage = "ar-Sa" Then
                STR = Application.StartupPath & "\CardAccountLedgerDetails.rpt"
                StrT = " تقرير الاستاذ المساعد" & " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                STR = Application.StartupPath & "\CardAccountLedgerDetailsEng.rpt"
                StrT = " Report Of Auxiliary Ledger" & " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim cls As New ClsReport
            cls.SetvaluesForReport("", Tb1, STR, "ViewChartOfAccount")
            Dim DOCView As New FrmMainReport
            DOCView.GetValue(2, StrT, "", "", "")
            DOCView.Show()
        Catch ex As Exception

        End Try
    End Function


#End Region

#Region "Grid"
    ''' <summary>
    ''' Sets row colors by account level, 1 to 5. Movement rows, where MainOrSub is 2, have their
    ''' text color overridden to dark green. The Sr column always gets fixed colors.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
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

            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("MainOrSub").Value) = 2 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.DarkGreen
            End If
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Loads both permission strings for the logged-in user and branch, applies them, and then runs
    ''' the first search. That search runs even when BtnShow is disabled.
    ''' </summary>
    Private Sub FrmAccountLedgerDetails_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Leaving the branch combo reloads the cost center and account lists for the new branch list.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "3" and applies the chosen account unless NOR
    ''' is "0".
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim NewFheck As New FrmSearchData
                NewFheck.Frm = "3"
                NewFheck.ShowDialog()
                If NewFheck.NOR <> "0" Then CmbAccountName.SelectedValue = NewFheck.NOR
                Exit Select
        End Select
    End Sub

End Class
