' Posts or unposts one journal entry (GaidNo) on a background worker. FillGridSearch reads the
' entry's movement lines, summed per account, date and cost center, into Tb. InsertTrans passes
' each summed row to UpdateTrail, which adds the amounts (Done = "True") or subtracts them (Done =
' "False") in TrialBal and AccountBalance, for the account and then for each number GetMainNo
' returns. UpdateGaidPosting then stamps MoveGaid.Done. The caller must set GaidNo and Done before
' the form loads, because Load reads Done and starts the worker at once, and Timer1 closes the
' form once the worker stops.
Imports Classes.ClsClasses
Public Class FrmPostingGaid
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared between FillGridSearch, which fills table "M", and InsertTrans, which reads it; both
    ''' run in sequence on the worker thread.
    ''' </summary>
    Dim Tb As New DataSet()
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' MoveID of the entry, used both to select its movement lines and to update its MoveGaid row.
    ''' </summary>
    Public GaidNo As String
    'True Or False
    Public Done As String

    Private Sub FillGridSearch()
        Try

            ' Posting selects only lines still marked Done='False', so already posted lines are
            ' not added twice; unposting selects only lines marked Done='True' so they can be
            ' reversed.
            If Done = "True" Then
                Ad = New SqlClient.SqlDataAdapter("Select AccID,DateGrD as DateGr,Sum(DebitLocal) as Debit,Sum(CreditLocal) as Credit,CostCenterID from dbo.ViewMovementsEntry where  FinancialID= @FinancialID And BranchID  =@BranchID and MoveId=@MoveId and Done='False' Group By AccID,DateGrD,CostCenterID,BranchID", SqlConstring)
            ElseIf Done = "False" Then
                Ad = New SqlClient.SqlDataAdapter("Select AccID,DateGrD as DateGr,Sum(DebitLocal) as Debit,Sum(CreditLocal) as Credit,CostCenterID from dbo.ViewMovementsEntry where  FinancialID= @FinancialID And BranchID  =@BranchID and MoveId=@MoveId and Done='True'  Group By AccID,DateGrD,CostCenterID,BranchID", SqlConstring)
            End If
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Removes rows from any earlier fill so the same movements are not summed and posted
            ' again.
            Tb.Clear()
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@MoveId", GaidNo)
            ' Any error here is swallowed, so a failed query shows no message.
            Ad.Fill(Tb, "M")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The order matters: InsertTrans reads the Tb rows that FillGridSearch has just loaded.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        FillGridSearch()
        InsertTrans()

    End Sub

    ''' <summary>
    ''' Polls the worker instead of using a completion event, and closes the form only after the
    ''' worker is no longer busy.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If BackgroundWorker1.IsBusy Then
            Exit Sub
        Else

            Timer1.Stop()
            Me.Close()
        End If
    End Sub

    Public Sub InsertTrans()

        Dim X As Integer
        For X = 0 To Tb.Tables("M").Rows.Count - 1
            ' Rows with no date are skipped, so their amounts never reach TrialBal or
            ' AccountBalance.
            If IsDBNull(Tb.Tables("M").Rows(X).Item("DateGr")) = True Then
                Continue For
            End If
            UpdateTrail(Tb.Tables("M").Rows(X).Item("AccID").ToString, Tb.Tables("M").Rows(X).Item("DateGr").ToString, Val(Tb.Tables("M").Rows(X).Item("Debit").ToString), Val(Tb.Tables("M").Rows(X).Item("Credit").ToString), Tb.Tables("M").Rows(X).Item("CostCenterID").ToString)
        Next
        ' MoveGaid is stamped after the loop, even if individual UpdateTrail calls failed, because
        ' UpdateTrail catches its own errors.
        UpdateGaidPosting()

    End Sub

    Private Sub SetTrailParameters(ByVal cmd As SqlClient.SqlCommand, ByVal AccID As String, ByVal DateTrans As String, ByVal Debit As Double, ByVal Credit As Double, ByVal CostCenterIDR As String)
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@AccID", AccID)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)
        cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
        cmd.Parameters.AddWithValue("@DateGr", DateTrans)
        cmd.Parameters.AddWithValue("@Debit", Debit)
        cmd.Parameters.AddWithValue("@Credit", Credit)
        cmd.Parameters.AddWithValue("@CostCenterID", CostCenterIDR)
    End Sub

    ''' <summary>
    ''' Applies one summed amount to an account and then climbs its chain. For example, a row with
    ''' Debit 500 adds 500 to the account, then to GetMainNo of that account, and so on until
    ''' GetMainNo returns "0". Nothing is returned.
    ''' </summary>
    Public Function UpdateTrail(ByVal AccID As String, ByVal DateTrans As String, ByVal Debit As String, ByVal Credit As String, ByVal CostCenterIDR As String)
        Dim NewAcc As String
        Dim IntResult As Integer
        Dim x As Integer
        NewAcc = AccID
        x = 0
        While x = 0
            ' Each pass opens its own connection and closes it at the end of the loop body.
            Dim cn As New SqlClient.SqlConnection()
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim cmd As New SqlClient.SqlCommand()
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Try


                If Me.Done = "True" Then

                    cmd.Parameters.Clear()
                    cmd.CommandText = "Update  [dbo].[TrialBal] Set [Debit]=Debit+@Debit" _
                    + " ,[Credit]=Credit+@Credit where  AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID and DateGr=@DateGr and CostCenterID=@CostCenterID"
                    SetTrailParameters(cmd, NewAcc, DateTrans, Val(Debit), Val(Credit), CostCenterIDR)

                    IntResult = cmd.ExecuteNonQuery()
                    ' No TrialBal row exists yet for this account, date and cost center, so one is
                    ' inserted with the amounts as they stand.
                    If IntResult = 0 Then

                        cmd.Parameters.Clear()
                        cmd.CommandText = "Insert  [dbo].[TrialBal] ([BranchID],[FinancialID] ,[AccID] ,[DateGr]  ,[Debit] ,[Credit],[CostCenterID])" _
                        + "values (@BranchID,@FinancialID,@AccID,@DateGr,@Debit,@Credit,@CostCenterID)"
                        SetTrailParameters(cmd, NewAcc, DateTrans, Val(Debit), Val(Credit), CostCenterIDR)

                        IntResult = cmd.ExecuteNonQuery()

                    End If

                    ' AccountBalance is keyed only by account, branch and financial year, so every
                    ' date and cost center adds to the same running balance.
                    cmd.Parameters.Clear()
                    cmd.CommandText = " Update  [dbo].[AccountBalance] Set [BalanceCredit]=BalanceCredit+@Credit ,[BalanceDebit]=BalanceDebit+@Debit  where AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID"
                    SetTrailParameters(cmd, NewAcc, DateTrans, Val(Debit), Val(Credit), CostCenterIDR)
                    IntResult = cmd.ExecuteNonQuery()
                    If IntResult = 0 Then


                        ' SetTrailParameters clears the parameters before @MainAccountNo is added,
                        ' so the extra parameter is not duplicated.
                        cmd.CommandText = "INSERT INTO [AccountBalance]([AccID],[FinancialID],[BranchID],[StartDebit],[StartCredit],[BalanceDebit],[BalanceCredit],[MainAccountNo]) VALUES(" + "@AccID," _
                              + "@FinancialID,@BranchID,0,0,@Debit,@Credit,@MainAccountNo)"
                        SetTrailParameters(cmd, NewAcc, DateTrans, Val(Debit), Val(Credit), CostCenterIDR)
                        ' MainAccountNo on a new balance row is the value GetMainNo returns for
                        ' this account.
                        cmd.Parameters.AddWithValue("@MainAccountNo", Clsmain.GetMainNo(NewAcc))
                        IntResult = cmd.ExecuteNonQuery()
                    End If
                ElseIf Me.Done = "False" Then

                    cmd.Parameters.Clear()
                    ' Unposting subtracts the same sums that posting added, turning the earlier
                    ' change back.
                    cmd.CommandText = "Update  [dbo].[TrialBal] Set [Debit]=Debit-@Debit" _
                     + " ,[Credit]=Credit-@Credit where  AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID and DateGr=@DateGr and CostCenterID=@CostCenterID"
                    SetTrailParameters(cmd, NewAcc, DateTrans, Val(Debit), Val(Credit), CostCenterIDR)

                    IntResult = cmd.ExecuteNonQuery()
                    If IntResult = 0 Then

                        cmd.Parameters.Clear()
                        cmd.CommandText = "Insert  [dbo].[TrialBal] ([BranchID],[FinancialID] ,[AccID] ,[DateGr]  ,[Debit] ,[Credit],[CostCenterID])" _
                        + "values (@BranchID,@FinancialID,@AccID,@DateGr,@Debit,@Credit,@CostCenterID)"
                        ' A missing TrialBal row is created with negated amounts, so unposting 500
                        ' stores -500.
                        SetTrailParameters(cmd, NewAcc, DateTrans, (-1 * Debit), (-1 * Credit), CostCenterIDR)

                        IntResult = cmd.ExecuteNonQuery()

                    End If

                    cmd.Parameters.Clear()
                    cmd.CommandText = " Update  [dbo].[AccountBalance] Set [BalanceCredit]=BalanceCredit-@Credit ,[BalanceDebit]=BalanceDebit-@Debit  where AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID"
                    SetTrailParameters(cmd, NewAcc, DateTrans, Val(Debit), Val(Credit), CostCenterIDR)
                    IntResult = cmd.ExecuteNonQuery()
                    If IntResult = 0 Then

                        cmd.CommandText = "INSERT INTO [AccountBalance]([AccID],[FinancialID],[BranchID],[StartDebit],[StartCredit],[BalanceDebit],[BalanceCredit],[MainAccountNo]) VALUES(" + "@AccID," _
                              + "@FinancialID,@BranchID,0,0,@Debit,@Credit,@MainAccountNo)"
                        ' A new balance row during unposting likewise starts at -Debit and
                        ' -Credit.
                        SetTrailParameters(cmd, NewAcc, DateTrans, (-1 * Val(Debit)), (-1 * Val(Credit)), CostCenterIDR)
                        cmd.Parameters.AddWithValue("@MainAccountNo", Clsmain.GetMainNo(NewAcc))
                        IntResult = cmd.ExecuteNonQuery()
                    End If
                End If


                ' IntResult here comes from the last AccountBalance statement. When it changed a
                ' row, the loop moves up to the number GetMainNo returns, and "0" ends the loop.
                If IntResult > 0 Then

                    NewAcc = Clsmain.GetMainNo(NewAcc)
                    If NewAcc = "0" Then
                        x = 1
                    Else
                        x = 0
                    End If
                End If

                ' When no AccountBalance row was changed, the climb stops.
                If IntResult = 0 Then
                    x = 1
                End If

            Catch ex As Exception
                ex.ToString()
            End Try

            cmd.Dispose()
            cn.Close()
        End While

    End Function
    ''' <summary>
    ''' Sets MoveGaid.Done for the entry to match the direction just applied, so the next
    ''' FillGridSearch picks the opposite set of lines.
    ''' </summary>
    Public Sub UpdateGaidPosting()
        Try
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd1 As New SqlClient.SqlCommand
            cmd1.Connection = cn
            cn.Open()

            If Me.Done = "True" Then
                cmd1.CommandText = "Update MoveGaid set  Done='True'  where BranchID=@BranchID and FinancialID=@FinancialID and MoveID=@MoveID"
            ElseIf Me.Done = "False" Then
                cmd1.CommandText = "Update MoveGaid set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and MoveID=@MoveID"
            End If
            cmd1.Parameters.AddWithValue("@BranchID", BranchID)
            cmd1.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd1.Parameters.AddWithValue("@MoveID", GaidNo)

            cmd1.ExecuteNonQuery()
            cmd1.Dispose()
            cn.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The caption depends on Done, and the worker starts right away, so GaidNo and Done have to be
    ''' set before Show.
    ''' </summary>
    Private Sub FrmPostingGaid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Done = "True" Then
            Me.Text = Clsmain.GetMsg("Posting")
        ElseIf Done = "False" Then
            Me.Text = Clsmain.GetMsg("NotPosting")
        End If
        Timer1.Start()
        BackgroundWorker1.RunWorkerAsync()
    End Sub
End Class
