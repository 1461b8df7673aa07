' These methods keep journal-entry headers and balance tables in SQL Server in step, and load
' account mappings, for the current BranchID and FinancialID. Each method opens its own connection
' from SqlConstring, runs parameterized commands, then disposes the command and closes the
' connection. GetAllSetting and GetAllSettingHR fill the objSettAcc, objSettAccSer, objSettAccEx
' and objSettAccHR lookups keyed by AccountValue. UpdateTrail posts an amount to an account and
' then repeats the posting for each parent account found through Clsmain.GetMainNo. Most methods
' catch exceptions and discard them, so callers get no failure signal.
Imports System.Data.SqlClient

Partial Public Class ClsPostingAcc
    ''' <summary>
    ''' Recomputes the DebitGaid and CreditGaid totals on a MoveGaid header row from its
    ''' MoveGaidDetails lines. An empty GID returns before any connection is made.
    ''' </summary>
    Public Sub UPDATERECORDGAIDDEBITORCREDIT(ByVal GID As String)

        If GID = "" Then Exit Sub
        Dim Sqlconlocal As New SqlClient.SqlConnection
        Sqlconlocal.ConnectionString = SqlConstring

        If Sqlconlocal.State = ConnectionState.Closed Then
            Sqlconlocal.Open()
        End If
        Dim SqlcommlocalUP As New SqlClient.SqlCommand
        SqlcommlocalUP.Connection = Sqlconlocal

        SqlcommlocalUP.CommandType = CommandType.Text
        Try
            ' The correlated subqueries sum the detail lines whose MovementID equals the header's
            ' MoveID. For example, lines with DebitLocal 100 and 50 give DebitGaid 150. When a
            ' header has no detail lines, SUM returns NULL and both totals become NULL.
            SqlcommlocalUP.CommandText = "Update MoveGaid set  DebitGaid=(SELECT SUM(DebitLocal) FROM MoveGaidDetails WHERE MoveGaidDetails.MovementID=MoveGaid.MoveID),CreditGaid=(SELECT SUM(CreditLocal) FROM MoveGaidDetails WHERE MoveGaidDetails.MovementID=MoveGaid.MoveID) where MoveID=@GID and BranchID=@BranchID"
            SqlcommlocalUP.Parameters.AddWithValue("@GID", GID)
            SqlcommlocalUP.Parameters.AddWithValue("@BranchID", BranchID)

            Dim rowaffect6 As Integer = SqlcommlocalUP.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        ' Open is called before the Try, so a connection failure there reaches the caller, while
        ' errors from the update itself are discarded.
        SqlcommlocalUP.Dispose()
        Sqlconlocal.Close()
    End Sub
    ''' <summary>
    ''' Loads the company's default account for each AccountValue into three lookups: the main
    ''' account, the Ser variant and the Ext variant.
    ''' </summary>
    Public Sub GetAllSetting()
        Try
            Dim Sqlconno As New SqlClient.SqlConnection
            Sqlconno.ConnectionString = SqlConstring

            Dim sqlcomNO As New SqlClient.SqlCommand
            sqlcomNO.Connection = Sqlconno

            If Sqlconno.State = ConnectionState.Closed Then
                Sqlconno.Open()
            End If

            ' When AccounSerID or AccounExtID holds the string '0', the CASE falls back to
            ' AccountID. For example, a row with AccountID 1201 and AccounSerID '0' stores 1201 in
            ' objSettAccSer.
            sqlcomNO.CommandText = "SELECT AccountValue,AccountID,Case When AccounSerID='0' then AccountID else AccounSerID end as AccounSerID,Case When AccounExtID='0' then AccountID else AccounExtID end as AccounExtID  FROM MainAccCompany"
            Dim drserial As SqlClient.SqlDataReader = sqlcomNO.ExecuteReader()

            While drserial.Read()
                If drserial("AccountID").ToString Is Nothing Then
                    objSettAcc(drserial("AccountValue")) = 0
                Else
                    objSettAcc(drserial("AccountValue")) = drserial("AccountID").ToString
                End If

                If drserial("AccounSerID").ToString Is Nothing Then

                    objSettAccSer(drserial("AccountValue")) = 0
                Else
                    objSettAccSer(drserial("AccountValue")) = drserial("AccounSerID").ToString

                End If


                If drserial("AccounExtID").ToString Is Nothing Then

                    objSettAccEx(drserial("AccountValue")) = 0
                Else
                    objSettAccEx(drserial("AccountValue")) = drserial("AccounExtID").ToString

                End If

            End While

            sqlcomNO.Dispose()

            drserial.Close()

            Sqlconno.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Marks one journal entry as posted by setting Done to 'True'. The row must match the current
    ''' branch, financial year and MoveID; if none matches, nothing changes.
    ''' </summary>
    Public Sub UpdateGaidPosting(ByVal MoveID As String)
        Try
            Dim Sqlconlocal As New SqlClient.SqlConnection

            Sqlconlocal.ConnectionString = SqlConstring
            Dim SqlcommlocalUP As New SqlClient.SqlCommand
            SqlcommlocalUP.Connection = Sqlconlocal
            Sqlconlocal.Open()
            SqlcommlocalUP.CommandText = "Update MoveGaid set  Done='True'  where BranchID=@BranchID and FinancialID=@FinancialID and MoveID=@MoveID"
            SqlcommlocalUP.Parameters.AddWithValue("@BranchID", BranchID)
            SqlcommlocalUP.Parameters.AddWithValue("@FinancialID", FinancialID)
            SqlcommlocalUP.Parameters.AddWithValue("@MoveID", MoveID)

            SqlcommlocalUP.ExecuteNonQuery()

            SqlcommlocalUP.Dispose()
            Sqlconlocal.Close()
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Adds Debit and Credit to the account's TrialBal row for the given date and cost center and
    ''' to its AccountBalance row. It then moves to the parent account and repeats, so the amounts
    ''' roll up the account tree. No return value is assigned.
    ''' </summary>
    Public Function UpdateTrail(ByVal AccID As String, ByVal DateTrans As String, ByVal Debit As String, ByVal Credit As String, ByVal CostCenterIDR As String)

        Dim MainID As String = 0
        Dim AccI As String = AccID
        Dim Exist As Integer = 0
        Dim insert As Integer = 0
        ' Each pass of the loop posts to one account level, and setting Exist to 1 ends the loop
        ' after the current pass.
        While Exist = 0

            Dim Sqlconlocal As New SqlClient.SqlConnection
            Sqlconlocal.ConnectionString = SqlConstring
            If Sqlconlocal.State = ConnectionState.Closed Then Sqlconlocal.Open()

            Dim SqlcommlocalUP As New SqlClient.SqlCommand
            SqlcommlocalUP.Connection = Sqlconlocal
            SqlcommlocalUP.CommandType = CommandType.Text

            Try


                ' An empty account shows a message, but the rest of this pass still runs before
                ' the loop stops.
                If AccI = "" Then
                    MessageBox.Show(Clsmain.GetMsg("NotAccountsEmpty") & DateTrans, Clsmain.GetMsg("HeaderRepN"))
                    Exist = 1
                End If
                SqlcommlocalUP.Parameters.Clear()
                ' Uses an update-then-insert pattern: the existing row for the account, date and
                ' cost center is incremented, and a new row is inserted only when the update
                ' matched nothing.
                SqlcommlocalUP.CommandText = "Update  [dbo].[TrialBal] Set [Debit]=Debit+@Debit ,[Credit]=Credit+@Credit where  AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID and DateGr=@DateGr and CostCenterID=@CostCenterID"
                SqlcommlocalUP.Parameters.AddWithValue("@Debit", Debit)
                SqlcommlocalUP.Parameters.AddWithValue("@Credit", Credit)
                SqlcommlocalUP.Parameters.AddWithValue("@AccID", AccI)
                SqlcommlocalUP.Parameters.AddWithValue("@BranchID", BranchID)
                SqlcommlocalUP.Parameters.AddWithValue("@FinancialID", FinancialID)
                SqlcommlocalUP.Parameters.AddWithValue("@DateGr", DateTrans)
                SqlcommlocalUP.Parameters.AddWithValue("@CostCenterID", CostCenterIDR)
                insert = SqlcommlocalUP.ExecuteNonQuery()
                If insert = 0 Then

                    SqlcommlocalUP.Parameters.Clear()
                    SqlcommlocalUP.CommandText = "Insert  [dbo].[TrialBal] ([BranchID],[FinancialID] ,[AccID] ,[DateGr]  ,[Debit] ,[Credit],[CostCenterID])" &
                        "values (@BranchID,@FinancialID,@AccID,@DateGr,@Debit,@Credit,@CostCenterID)"
                    SqlcommlocalUP.Parameters.AddWithValue("@BranchID", BranchID)
                    SqlcommlocalUP.Parameters.AddWithValue("@FinancialID", FinancialID)
                    SqlcommlocalUP.Parameters.AddWithValue("@AccID", AccI)
                    SqlcommlocalUP.Parameters.AddWithValue("@DateGr", DateTrans)
                    SqlcommlocalUP.Parameters.AddWithValue("@Debit", Debit)
                    SqlcommlocalUP.Parameters.AddWithValue("@Credit", Credit)
                    SqlcommlocalUP.Parameters.AddWithValue("@CostCenterID", CostCenterIDR)
                    insert = SqlcommlocalUP.ExecuteNonQuery()
                End If
                SqlcommlocalUP.Parameters.Clear()
                SqlcommlocalUP.CommandText = " Update  [dbo].[AccountBalance] Set [BalanceCredit]=BalanceCredit+@Credit ,[BalanceDebit]=BalanceDebit+@Debit  where AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID"
                ' Val converts the text amounts to numbers, for example "250.5" becomes 250.5 and
                ' "12abc" becomes 12. The TrialBal statements above pass the raw strings instead.
                SqlcommlocalUP.Parameters.AddWithValue("@Credit", Val(Credit))
                SqlcommlocalUP.Parameters.AddWithValue("@Debit", Val(Debit))
                SqlcommlocalUP.Parameters.AddWithValue("@AccID", AccI)
                SqlcommlocalUP.Parameters.AddWithValue("@BranchID", BranchID)
                SqlcommlocalUP.Parameters.AddWithValue("@FinancialID", FinancialID)
                insert = SqlcommlocalUP.ExecuteNonQuery()
                If insert = 0 Then
                    ' Parameters are not cleared here, so the insert reuses @AccID, @Debit,
                    ' @Credit, @BranchID and @FinancialID from the update and adds only
                    ' @MainAccountNo. Starting balances are set to zero.
                    SqlcommlocalUP.CommandText = "INSERT INTO [AccountBalance]([AccID],[FinancialID],[BranchID],[StartDebit],[StartCredit],[BalanceDebit],[BalanceCredit],[MainAccountNo]) " &
                         "VALUES(@AccID,@FinancialID,@BranchID,0,0,@Debit,@Credit,@MainAccountNo)"
                    SqlcommlocalUP.Parameters.AddWithValue("@MainAccountNo", Clsmain.GetMainNo(AccI))
                    insert = SqlcommlocalUP.ExecuteNonQuery()
                End If


                ' After a write succeeds, the parent account becomes the next target. For example,
                ' posting to 110101 whose parent is 1101, whose parent is 11, and whose parent is
                ' "0" takes three passes. An empty parent shows a message and is treated as "0".
                If insert > 0 Then
                    MainID = Clsmain.GetMainNo(AccI)

                    If MainID = "" Then
                        MessageBox.Show(Clsmain.GetMsg("NotMainAccounts") & " = " & AccID, Clsmain.GetMsg("HeaderRepN"))
                        MainID = 0
                    End If
                    AccI = MainID

                    If AccI = "0" Then
                        Exist = 1
                    Else
                        Exist = 0
                    End If

                End If
                ' Here insert holds the row count from the AccountBalance step only, so a zero
                ' count stops the climb.
                If insert = 0 Then
                    Exist = 1
                End If
            Catch ex As Exception
                ' An error shows its text and ends the loop. Levels already posted stay written,
                ' because the passes do not share a transaction.
                MessageBox.Show(ex.ToString, Clsmain.GetMsg("HeaderRepN"))
                Exist = 1
            End Try

            ' Every pass opens and closes its own connection.
            SqlcommlocalUP.Dispose()
            Sqlconlocal.Close()
        End While

    End Function
    ''' <summary>
    ''' Loads every MainAccCompanyHR row into objSettAccHR, mapping AccountValue to AccountID.
    ''' Unlike GetAllSetting, it has no Ser or Ext fallback columns.
    ''' </summary>
    Public Sub GetAllSettingHR()

        Try
            Dim Sqlconno As New SqlClient.SqlConnection
            Sqlconno.ConnectionString = SqlConstring

            Dim sqlcomNO As New SqlClient.SqlCommand
            sqlcomNO.Connection = Sqlconno

            If Sqlconno.State = ConnectionState.Closed Then
                Sqlconno.Open()
            End If

            sqlcomNO.CommandText = "SELECT * FROM MainAccCompanyHR"
            Dim drserial As SqlClient.SqlDataReader = sqlcomNO.ExecuteReader()

            While drserial.Read()
                If drserial("AccountID").ToString Is Nothing Then
                    objSettAccHR(drserial("AccountValue")) = 0
                Else
                    objSettAccHR(drserial("AccountValue")) = drserial("AccountID").ToString
                End If


            End While

            sqlcomNO.Dispose()

            drserial.Close()

            Sqlconno.Close()

        Catch ex As Exception

        End Try

    End Sub


End Class
