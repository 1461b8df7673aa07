' Builds a month-by-month debit, credit and running-balance table for one account across the
' branches typed in the branch box, and shows it in a grid or sends it to a printed report.
' LoadDispaySearchAddItem drives each refresh: it lays out the period rows, fills each row's debit
' and credit through SumNet, accumulates the running balance, then appends a separator row and a
' totals row. Every step reads and writes the shared DataSet table "MovementBalance", so the steps
' must run in that order. Permission strings are loaded in Shown before the first refresh, because
' the account check and the control states depend on them.
Imports Classes
Imports Reports

Public Class FrmMovementsBalance
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by every step of a refresh and handed whole to the report in BTNPRINTED; its
    ''' "MovementBalance" table holds one row per period, then the separator and totals rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlClient.SqlDataAdapter
    Dim cmd1 As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Working state for InsertDate: D counts months from the From date, DL and DE hold the current
    ''' period's start and end as yyyy/MM/dd text, Add is the DateAdd interval and day is the step
    ''' size.
    ''' </summary>
    Dim D As String
    Dim DL As String
    Dim DE As String
    Dim Add As String
    Dim day As Integer


    ''' <summary>
    ''' The From date starts from a stored setting; data is not loaded here but in Shown, after the
    ''' permission strings exist.
    ''' </summary>
    Private Sub FrmMovementsBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtFrom.Text = Clsmain.GetSetting("D")
    End Sub
    ''' <summary>
    ''' Each control is enabled only when the current PermissionString grants its permission code,
    ''' so Show, Print and branch choice can be switched off independently.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsPermission As New ClsPermissions()
        CmbBranch.Enabled = clsPermission.HasPermission(PermissionString, 473)
        BtnShow.Enabled = clsPermission.HasPermission(PermissionString, 403)
        BtnPrint.Enabled = clsPermission.HasPermission(PermissionString, 404)

    End Sub
    ''' <summary>
    ''' F7 refreshes, F4 prints only when the Print button is enabled, and Esc closes. The function
    ''' returns False by default, so every key still gets normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then BTNPRINTED()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub LoadDispaySearchAddItem()
        Dim FrmWait As New Classes.FrmPleaseWait
        FrmWait.Show()
        Application.DoEvents()
        Try
            ' A True result from GetBalanceAcc for the chosen account and the user's account
            ' permissions aborts the refresh with a "not active" message.
            If Clsmain.GetBalanceAcc(CmbAccountName.Text, PermissionStringAcc) = True Then
                Clsmain.DBOperation()
                FrmWait.Close()
                MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim CoID As String = ""
            Dim BrID = ""
            ' The CASIN aliases only give the table its four numeric columns (debit, credit,
            ' movement, running total); InsertDate adds the rows actually used.
            Ad = New SqlClient.SqlDataAdapter("SELECT  FromDate,ToDate , CASIN as DeB, CASIN as CrB, CASIN As MoB, CASIN as ToB  FROM ViewMovementsItems where BranchID=0 ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated refresh from piling new periods onto the old ones.
            Tb.Clear()
            Ad.Fill(Tb, "MovementBalance")
            'Grid View loading data from table
            DGVINVOICE.DataSource = Tb.Tables("MovementBalance")
            ' Order matters: SumTN must run before ADDLine and ADDTotal, so the separator and
            ' totals rows stay out of the running balance. ADDTotal sums grid cells, so it needs
            ' the filled period rows already bound.
            InsertDate()
            ForEachItems()
            SumTN()
            ADDLine()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("FromDate", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Walks the rows in order, keeping a running sum of debit minus credit and writing it, rounded
    ''' to 2 places, into ToB. For example, debits 100 and 50 with credits 30 and 80 give ToB values
    ''' 70 then 40. The returned value is unrounded.
    ''' </summary>
    Public Function SumTN()
        Dim TN As Object = 0
        For i = 0 To Tb.Tables("MovementBalance").Rows.Count - 1
            TN = Val(Tb.Tables("MovementBalance").Rows(i).Item("Deb")) - Val(Tb.Tables("MovementBalance").Rows(i).Item("CrB")) + Val(TN)
            Tb.Tables("MovementBalance").Rows(i).Item("ToB") = Math.Round(Val(TN), 2)
        Next
        Return TN
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Rows without a serial number (the separator and totals rows) do not open the statement
        ' report.
        If Convert.ToString(DGVINVOICE.CurrentRow.Cells("Sr").Value) = "" Then Exit Sub
        Dim FrmReOfSta = New FrmReportOfStatmentAccount
        FrmReOfSta.AccNID = CmbAccountName.Text
        FrmReOfSta.BrID = BranchID
        FrmReOfSta.CoID = "0"
        FrmReOfSta.MdiParent = Me.MdiParent
        FrmReOfSta.Show()
    End Sub
    ''' <summary>
    ''' Numbers rows from 0 on every add, stopping at the separator row, so the opening-balance and
    ''' period rows get serials and the rows after the separator keep an empty Sr.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Sr As Integer = 0

            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If (Not r.IsNewRow) Then
                    If r.Cells("ToDate").Value.ToString() = "=========" Then
                        Exit Sub
                    Else
                        r.Cells("Sr").Value = Sr
                        Sr += 1
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Separator row between the period rows and the totals row; its zero amounts add nothing to
    ''' SUMTotal.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim NewRow As DataRow = Tb.Tables("MovementBalance").NewRow
            NewRow("FromDate") = "========="
            NewRow("ToDate") = "========="
            NewRow("DeB") = 0
            NewRow("CrB") = 0
            NewRow("MoB") = 0
            NewRow("ToB") = 0
            Tb.Tables("MovementBalance").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds up one column across all grid rows, skipping DBNull cells; Val turns anything
    ''' non-numeric into 0. TN is the starting value, and the result is rounded to 2 places.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal Filed As String)
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(r.Cells(Filed).Value) Then GoTo NextLine
            TN = Val(r.Cells(Filed).Value) + Val(TN)
NextLine:
        Next
        Return Math.Round(Val(TN), 2)
    End Function
    ''' <summary>
    ''' A positive running balance is shown pink and a negative one yellow; zero keeps the default
    ''' style. Errors, such as a header row index or a null value, are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("ToB").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("ToB").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("ToB").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("ToB").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow = Tb.Tables("MovementBalance").NewRow
            NewRow("ToDate") = Clsmain.GetMsg("TotalN")
            NewRow("DeB") = SUMTotal(0, "DeB")
            NewRow("CrB") = SUMTotal(0, "CrB")
            NewRow("MoB") = SUMTotal(0, "MoB")
            ' The total movement equals the sum of all debits minus all credits, so it is also the
            ' final running balance.
            NewRow("ToB") = NewRow("MoB")
            Tb.Tables("MovementBalance").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Creates one row per month, starting at the From date, plus an optional opening row. Dates
    ''' are compared as text, so the ordering depends on the To box text also being in yyyy/MM/dd
    ''' form.
    ''' </summary>
    Private Sub InsertDate()
        Try
            D = 0
            Add = "M"
            day = 1
            DL = Format(DateAdd(Add, Val(D), DtFrom.Text), "yyyy/MM/dd")
            DE = Format(DateAdd(Add, D + day, DtFrom.Text), "yyyy/MM/dd")
            Dim NewRow As DataRow
            ' With the start-balance box unchecked, a "-" row ending the day before the From date
            ' is added; SumNet treats "-" as "opening balance plus everything earlier".
            If ChKStartBalance.Checked = False Then
                NewRow = Tb.Tables("MovementBalance").NewRow
                NewRow("FromDate") = "-"
                NewRow("ToDate") = Format(DateAdd("D", -1, DtFrom.Text), "yyyy/MM/dd")
                NewRow("DeB") = 0
                NewRow("CrB") = 0
                NewRow("MoB") = 0
                NewRow("ToB") = 0
                Tb.Tables("MovementBalance").Rows.Add(NewRow)

            End If
            ' Example: From on the 1st of a month and To on the 10th of the next month. In the
            ' first pass DE is the 1st of the next month, To is later, so a row runs from the 1st
            ' to the month's last day and D becomes 1. In the next pass To is at or before DE, so
            ' a final row runs from the 1st of the next month to the 10th, and the loop exits.
            Do While Not DTTo.Text < DL
                If DTTo.Text > DE Then
                    DL = Format(DateAdd(Add, Val(D), DtFrom.Text), "yyyy/MM/dd")
                    DE = Format(DateAdd(Add, D + day, DtFrom.Text), "yyyy/MM/dd")
                    ' The end is the next period's start minus one day, so consecutive rows do not
                    ' overlap.
                    DE = Format(DateAdd("D", -1, DE), "yyyy/MM/dd")

                    NewRow = Tb.Tables("MovementBalance").NewRow
                    NewRow("FromDate") = DL
                    NewRow("ToDate") = DE
                    NewRow("DeB") = 0
                    NewRow("CrB") = 0
                    NewRow("MoB") = 0
                    NewRow("ToB") = 0
                    Tb.Tables("MovementBalance").Rows.Add(NewRow)
                    DL = Format(DateAdd(Add, D + day, DtFrom.Text), "yyyy/MM/dd")
                    D = D + day
                    DE = Format(DateAdd(Add, D + day, DtFrom.Text), "yyyy/MM/dd")
                Else
                    ' The last, possibly partial, period ends exactly at the To date.
                    If DTTo.Text <= DE Then
                        NewRow = Tb.Tables("MovementBalance").NewRow
                        NewRow("FromDate") = Format(DateAdd(Add, Val(D), DtFrom.Text), "yyyy/MM/dd")
                        NewRow("ToDate") = DTTo.Text
                        NewRow("DeB") = 0
                        NewRow("CrB") = 0
                        NewRow("MoB") = 0
                        NewRow("ToB") = 0
                        Tb.Tables("MovementBalance").Rows.Add(NewRow)
                        Exit Sub
                    End If
                End If
            Loop
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills debit (type 0) and credit (type 1) for every row, then sets the movement to debit
    ''' minus credit. This runs before the separator and totals rows exist.
    ''' </summary>
    Sub ForEachItems()
        For I = 0 To Tb.Tables("MovementBalance").Rows.Count - 1
            SumNet(I, "DeB", Tb.Tables("MovementBalance").Rows(I).Item("FromDate"), Tb.Tables("MovementBalance").Rows(I).Item("ToDate"), 0)
            SumNet(I, "CrB", Tb.Tables("MovementBalance").Rows(I).Item("FromDate"), Tb.Tables("MovementBalance").Rows(I).Item("ToDate"), 1)
            Tb.Tables("MovementBalance").Rows(I).Item("MoB") = Val(Tb.Tables("MovementBalance").Rows(I).Item("DeB")) - Val(Tb.Tables("MovementBalance").Rows(I).Item("CrB"))
        Next
    End Sub
    Private Function BranchParams(ByVal cmdS As SqlClient.SqlCommand) As String
        Dim Names As New List(Of String)
        Dim Parts = (CmbBranch.Text & "").Split(","c)
        For n = 0 To Parts.Length - 1
            Names.Add("@Br" & n)
            cmdS.Parameters.AddWithValue("@Br" & n, Parts(n).Trim())
        Next
        Return String.Join(",", Names)
    End Function
    Function SumNet(I As Integer, Net As String, FromDate As String, ToDate As String, Type As String)
        Try
            Dim QrySTR As String

            QrySTR = ""
            Dim ConS = New SqlClient.SqlConnection
            ConS.ConnectionString = SqlConstring
            Dim cmdS = New SqlClient.SqlCommand
            cmdS.Connection = ConS
            If ConS.State = ConnectionState.Closed Then
                ConS.Open()
            End If
            Dim BrList As String = BranchParams(cmdS)
            cmdS.Parameters.AddWithValue("@AccID", CmbAccountName.Text & "")
            cmdS.Parameters.AddWithValue("@FromDate", If(FromDate, ""))
            cmdS.Parameters.AddWithValue("@ToDate", If(ToDate, ""))
            If Type = "0" Then
                If FromDate = "-" Then
                    cmdS.CommandText = "Select (Select Sum(isnull(StartDebit,0)) from AccountBalance where AccID =TreeAccount.AccID and " &
              " BranchID in (" & BrList & "))" &
              " as NS,(Select Sum(isnull(Debit,0)) from TrialBal where AccID = TreeAccount.AccID and " &
              " BranchID in (" & BrList & ") and DateGr <@ToDate)" &
              " as NM from TreeAccount Where AccID=@AccID"
                Else
                    cmdS.CommandText = "Select Sum(isnull(Debit,0)) AS NS,0 as NM" &
                        " from TrialBal where AccID = @AccID and " &
                        " BranchID in (" & BrList & ") and DateGr >=@FromDate and DateGr <=@ToDate"
                End If
            ElseIf Type = "1" Then
                If FromDate = "-" Then
                    cmdS.CommandText = "Select (Select Sum(isnull(StartCredit,0)) from AccountBalance where AccID =TreeAccount.AccID and " &
              " BranchID in (" & BrList & "))" &
              " as NS,(Select Sum(isnull(Credit,0)) from TrialBal where AccID = TreeAccount.AccID and " &
              " BranchID in (" & BrList & ") and DateGr <@ToDate)" &
              " as NM from TreeAccount Where AccID=@AccID"
                Else
                    cmdS.CommandText = "Select Sum(isnull(Credit,0)) as NS,0 as NM" &
                     " from TrialBal where AccID = @AccID and " &
                     " BranchID in (" & BrList & ") and DateGr >=@FromDate and DateGr <=@ToDate"

                End If

            End If

            Dim dr = cmdS.ExecuteReader
            If dr.Read() Then
                ' A NULL sum turns into an empty string, which Val reads as 0.
                Tb.Tables("MovementBalance").Rows(I).Item(Net) = Val(dr("NS").ToString) + Val(dr("NM").ToString)
            End If
            dr.Close()
            ConS.Close()
        Catch ex As Exception
        End Try

    End Function
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the Arabic or English report file, header and account name by the current language;
    ''' any other language leaves the report path empty. One branch is printed by name, several as a
    ''' "multiple branches" label.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            Dim Header As String = ""
            Dim He As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\MovementBalance.rpt"
                Header = " تقرير أرصدةالحسابات الشهرية  من تاريخ : " & DtFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                He = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", CmbAccountName.Text)
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\MovementBalanceEng.rpt"
                Header = " Report Of Monthly Account Balance   From Date : " & DtFrom.Text & " To Date : " & DTTo.Text & ""
                He = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", CmbAccountName.Text)
            End If
            Dim CLSP As New ClsReport
            CLSP.SetvaluesForReport("", Tb, Rpath, "MovementBalance")
            Dim FrmRP As New FrmMainReport
            Dim BranchName As String = ""
            ' Split always returns at least one element, so an empty branch box still takes the
            ' single-branch lookup.
            Dim Brancha As Array = CmbBranch.Text.Split(",")
            If Brancha.Length = 1 Then
                If currentLanguage = "ar-Sa" Then
                    BranchName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", Brancha(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    BranchName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", Brancha(0), "BWType", "0")
                End If
            ElseIf Brancha.Length > 1 Then
                BranchName = Clsmain.GetMsg("MultiBranch")
            End If
            FrmRP.GetValue(9, Header, He, BranchName, "")
            FrmRP.Show()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The permission strings must be loaded before SetThisFormPermissions and the first refresh,
    ''' which both read them.
    ''' </summary>
    Private Sub FrmMovementsBalance_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub
End Class
