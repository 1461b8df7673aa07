' Runs one database job on a background worker behind a progress bar, and closes the form once the
' worker stops. Before showing the form, the caller sets the public fields. TR picks the job: a
' backup to a .bak file, closing the financial year into a new database, an update script, or a
' new database built from a script. PathBackup gives the backup folder or the new database name,
' and the string flags decide which balances, quantities and open documents carry over. Load
' records the target and source database names, starts the polling timer and launches the worker.
' Closing a year creates the new database, copies accounting and HR tables into it with
' cross-database INSERT ... SELECT statements, posts branch profits, archives the old year, stores
' the new database name and restarts the application. Many steps catch their own exceptions and
' ignore them, log them through Clsmain.WriteDebug or show a message box, so later steps still run
' after an earlier one failed.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text
Imports Classes

''' <summary>
''' Every public field must be assigned before the form is shown. Load passes PathBackup on at once
''' and starts the worker, which then reads TR and the flags on a thread-pool thread while the form
''' stays open.
''' </summary>
Public Class FrmProgressBackup
    ''' <summary>
    ''' Helper instance that this form calls for debug logging, balance posting, setting lookups,
    ''' calendar conversion, the post-backup upload and storing the new database name.
    ''' </summary>
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' Unquoted name of the database that a year-close or script run writes into, copied from
    ''' PathBackup by GETDTBAS at load. SQL text uses QuoteName of it. The connection strings built
    ''' by ConstringN and Execute_SqlScript use it as is.
    ''' </summary>
    Private DBN As String = ""
    ''' <summary>
    ''' Name of the database being closed, taken from the global DBName when the form loads.
    ''' TransferData and TransferDataHR read every source table from it.
    ''' </summary>
    Private DBO As String = ""
    ''' <summary>
    ''' Reused by GetBranchNameProfit on every call, so it has to be cleared before each Fill.
    ''' </summary>
    Private Tb As New DataSet
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    ''' <summary>
    ''' Connection string for the new database (DBN), built only by ConstringN. Because its Initial
    ''' Catalog is DBN, table names without a database prefix in TransferData's SQL resolve to the
    ''' new database, not the old one.
    ''' </summary>
    Private constringNew As String = ""
    ''' <summary>
    ''' DoWork dispatches on this value and resets it to an empty string when the job returns.
    ''' TransferData also writes its current value as the new year's FinancialName.
    ''' </summary>
    Public TR As String = ""
    ''' <summary>
    ''' QS, BS, PO, VO, JO, SP and CO (in TransferData) and PR (in TransferProfit) are compared with
    ''' the exact string "True". Any other value, including an empty string, starts the new year
    ''' with zeros or leaves those documents and postings behind.
    ''' </summary>
    Public QS As String = ""
    Public BS As String = ""
    Public PR As String = ""
    Public PO As String = ""
    Public VO As String = ""
    Public JO As String = ""
    Public SP As String = ""
    Public CO As String = ""
    ''' <summary>
    ''' Has two roles. For a backup job ("_") it is the destination folder passed to BackupBath. For
    ''' the other jobs, Load still copies it into DBN, and CreateDatabase uses it as the name of the
    ''' database to drop and create.
    ''' </summary>
    Public PathBackup As String = ""
    ''' <summary>First and last day of the new financial year, which TransferData writes into its FinancialYear row.</summary>
    Public DFN As String = ""
    Public DTN As String = ""
    ''' <summary>
    ''' Order matters here: GETDTBAS must fix DBN and DBO before RunWorkerAsync, because the worker
    ''' can start reading them immediately. The timer then polls until the worker is no longer busy.
    ''' </summary>
    Private Sub FrmProgressBackup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GETDTBAS(PathBackup)
        ' Starting the timer before the worker means the close check is in place however quickly
        ' the job ends; a job that finishes first is simply seen on the next tick.
        Timer1.Start()
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Writes a full backup of the database named by the global DBName to the file path BaHO, over
    ''' a fresh connection built from SqlConstring. Errors at any step are caught and dropped, so
    ''' the method returns normally whether or not a backup was written. Unlike the two-argument
    ''' overload, it makes no upload call afterwards.
    ''' </summary>
    Public Sub BtnCeateBackup(ByVal BaHO As String)
        Try
            Dim BakConst As New SqlConnection
            BakConst.ConnectionString = SqlConstring
            BakConst.Open()
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = BakConst
            sqlcmd.CommandType = CommandType.Text
            Try
                sqlcmd.Parameters.Clear()
                Timer1.Enabled = True
                ' T-SQL BACKUP accepts variables for both the database name and the DISK target,
                ' so the name and path travel as parameters instead of being spliced into the
                ' command text.
                sqlcmd.Parameters.AddWithValue("@DbName", DBName)
                sqlcmd.Parameters.AddWithValue("@Disk", BaHO)
                sqlcmd.Parameters.AddWithValue("@SetName", DBName & "-Full Database Backup")
                ' NOINIT appends this backup set to an existing file at the same path instead of
                ' overwriting it. SKIP bypasses the expiration and name checks on sets already in
                ' that file. STATS = 10 makes the server report progress every 10 percent as
                ' informational messages, which nothing here reads.
                sqlcmd.CommandText = "BACKUP DATABASE @DbName TO  DISK = @Disk WITH NOFORMAT, NOINIT,  NAME = @SetName, SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
                Dim result1 As Integer = sqlcmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' Disposal and Close sit outside the inner Try, so they still run after a failed
            ' BACKUP. A failure in Open skips them through the outer Catch.
            sqlcmd.Dispose()
            BakConst.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds a time-stamped .bak file name inside the folder BaNa, runs the uploading backup
    ''' overload with that folder and file, and returns the normalised folder. DoWork calls it with
    ''' PathBackup when TR is "_".
    ''' </summary>
    Public Function BackupBath(ByVal BaNa As String)
        Dim LOG As String
        ' An empty folder gives a bare file name with no directory part, which is handed to the
        ' server as is.
        If BaNa = "" Then
            LOG = ""
        Else
            Dim r As String = BaNa
            ' Only the last character is inspected. "D:\Bak" becomes "D:\Bak\" while "D:\Bak\" is
            ' kept unchanged, so a separator is added only when it is missing.
            r = r.Substring(r.Length - 1)
            If r = "\" Then
                LOG = BaNa
            Else
                LOG = BaNa + "\"
            End If
        End If
        ' The file name is DBName, "#", the date as yyyy_MM_dd, "_" and the time as hh_mm_ss. "hh"
        ' is the 12-hour clock, so runs at 3:07:09 AM and 3:07:09 PM on the same day get the same
        ' name. With NOINIT, the second run then appends to the first file.
        BtnCeateBackup(LOG, LOG & "" & DBName & "#" & Format(Today, "yyyy_MM_dd") & "_" & Format(Now, "hh_mm_ss") & ".bak")
        ' Returns the folder, not the full file path. The function declares no return type, so the
        ' string comes back as Object.
        Return LOG
    End Function

    ''' <summary>
    ''' Runs on the UI thread. While the worker is busy it keeps the progress bar visible. On the
    ''' first tick after the worker finishes, it stops itself and closes the form, which is how the
    ''' form ends once its job returns.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If BackgroundWorker1.IsBusy Then
            ProgressBar1.Show()
        Else
            Timer1.[Stop]()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same full backup as the one-argument overload, followed by a call to
    ''' Clsmain.UploadGoogleDriveBackup with the database name, the folder (Bath) and the file path
    ''' (BaHO). If the BACKUP throws, the exception skips the rest of the inner Try and no upload
    ''' call is made.
    ''' </summary>
    Public Sub BtnCeateBackup(ByVal Bath As String, ByVal BaHO As String)
        Try
            Dim BakConst As New SqlConnection
            BakConst.ConnectionString = SqlConstring
            BakConst.Open()
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = BakConst
            sqlcmd.CommandType = CommandType.Text
            Try
                sqlcmd.Parameters.Clear()
                Dim outputFile As Integer = 0
                Timer1.Enabled = True
                sqlcmd.Parameters.AddWithValue("@DbName", DBName)
                sqlcmd.Parameters.AddWithValue("@Disk", BaHO)
                sqlcmd.Parameters.AddWithValue("@SetName", DBName & "-Full Database Backup")
                sqlcmd.CommandText = "BACKUP DATABASE @DbName TO  DISK = @Disk WITH NOFORMAT, NOINIT,  NAME = @SetName, SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
                outputFile = sqlcmd.ExecuteNonQuery()
                ' ExecuteNonQuery returns -1 for statements other than INSERT, UPDATE and DELETE.
                ' After a BACKUP that did not throw, the value is therefore non-zero and the
                ' upload call follows.
                If outputFile <> 0 Then
                    Clsmain.UploadGoogleDriveBackup(DBName, Bath, BaHO)
                End If
            Catch ex As Exception
            End Try
            sqlcmd.Dispose()
            BakConst.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread started by Load. "_" backs up to the folder in PathBackup, "C"
    ''' closes the year, and "M" runs the update script on the current database. Any other value,
    ''' including an empty string, builds a new database from the full script.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If TR = "_" Then
            BackupBath(PathBackup)
        ElseIf TR = "C" Then
            ' Relies on DFN, DTN, PathBackup and all the carry-over flags having been set before
            ' the form loaded; nothing here checks them.
            CloseYear()
        ElseIf TR = "M" Then
            UpdateDataBasice()
        Else
            Script()
        End If
        ' TR is cleared only after the job returns. TransferData reads TR while it runs, so
        ' clearing it earlier would change the FinancialName written into the new year.
        TR = ""
    End Sub
    ''' <summary>
    ''' Wraps a name in square brackets for use as an identifier in SQL text, doubling any closing
    ''' bracket so the name cannot end the identifier early: "Acc]2" becomes "[Acc]]2]". Appending
    ''' "" turns Nothing into an empty string, which gives "[]".
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        Return "[" & (name & "").Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Makes sure an empty database named after PathBackup exists. It connects to tempdb with
    ''' Windows authentication when AppTyp is 0, or with the remote login and no initial catalog
    ''' when AppTyp is 1. Either way the session is not using the database it is about to drop.
    ''' </summary>
    Private Sub CreateDatabase()
        Dim dbIdent As String = QuoteName(PathBackup.ToString)
        ' In T-SQL an IF governs only the next statement, so the existence check guards the DROP
        ' alone and CREATE DATABASE always runs. An existing database with this name is dropped
        ' with all its data and created again empty.
        Dim strr As String = "IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = @Name)" & vbNewLine & "DROP DATABASE " + dbIdent + vbNewLine + "CREATE DATABASE " + dbIdent + ""
        Try
            Dim con As New SqlConnection()
            If AppTyp = 0 Then
                con = New SqlConnection("Data Source=" + DbPath + ";Initial Catalog=tempdb;Integrated Security=SSPI;")
            ElseIf AppTyp = 1 Then
                con = New SqlConnection("Data Source=" + DbPath + ";User ID=" + UserIdRemote + ";Password=" + UserPasswordRemote + ";connect Timeout=2000;")
            End If
            Dim myCommand As New SqlCommand(strr, con)
            ' The existence test can take the name as a parameter. DROP and CREATE need the
            ' bracketed identifier from QuoteName, because identifiers cannot be passed as
            ' parameters.
            myCommand.Parameters.AddWithValue("@Name", PathBackup.ToString)
            con.Open()
            myCommand.ExecuteNonQuery()
            con.Close()
        Catch es As SqlException
            Me.Close()
            MsgBox(es.Message, , "SQL Exception Error")
        Catch ex As Exception
            MsgBox(ex.Message, , "Connection failed.")
        End Try
    End Sub
    ''' <summary>
    ''' Marks the financial year whose ID is in the global FinancialID as archived, over the
    ''' SqlConstring connection. A failure is written to the debug log and does not stop CloseYear.
    ''' </summary>
    Private Sub UPDATERECORDSt()
        Try
            Dim UpStats As Integer
            Dim NeConn As New SqlConnection
            NeConn.ConnectionString = SqlConstring
            NeConn.Open()
            Dim cmdARowP As New SqlCommand
            cmdARowP.Connection = NeConn
            cmdARowP.CommandType = CommandType.Text
            cmdARowP.Parameters.Clear()
            cmdARowP.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' 'True' is written as a string literal, the same form TransferData uses for Status
            ' and Archive when it inserts the new year's row.
            cmdARowP.CommandText = "Update FinancialYear set [Archive]='True' where FinancialID =@FinancialID"
            UpStats = cmdARowP.ExecuteNonQuery()
            cmdARowP.Dispose()
            NeConn.Close()
        Catch ex As Exception
            Clsmain.WriteDebug(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Full year-end run, in a fixed order: build the new database and its tables from the open
    ''' script, copy accounting data, copy HR data, post branch profits, archive the old year, store
    ''' the new database name, apply the open-update script to the new database, then restart. Every
    ''' copy needs the tables that ScriptOpen creates. When that script file is missing, no database
    ''' is created and each copy fails into the debug log.
    ''' </summary>
    Public Sub CloseYear()
        ScriptOpen()
        TransferData()
        TransferDataHR()
        TransferProfit()
        UPDATERECORDSt()
        SetDataBasNew()
        UpdateDataBasiceClose()
        ' Application.Restart closes the running instance and starts a new one, ending this form
        ' along with the rest of the application.
        Application.Restart()
    End Sub
    ''' <summary>
    ''' For each branch with BWCode other than 0 and BWType 0, in BwCodeID order, it sums credit
    ''' minus debit over that branch's AccountBalance rows. Opening and movement columns both count,
    ''' and only accounts at LevelAccount 1 with MainFinalAccount other than 2 are included. Each
    ''' result is posted to account AccNoR for that branch through Clsmain.UpdateBalance. An error
    ''' ends the loop and is logged.
    ''' </summary>
    Public Function GetBranchNameProfit(ByVal AccNoR As String)
        Try
            Ad = New SqlDataAdapter("Select BWCode,BWBrWaName,(Select Sum(isnull(StartCredit,0)-isnull(StartDebit,0)+isnull(BalanceCredit,0)-isnull(BalanceDebit,0)) as Bala FROM AccountBalance where BranchID=BranchsAndWarehouse.BWCode and AccID in (Select AccID from TreeAccount where MainFinalAccount<>2 and LevelAccount=1)) as Bala from BranchsAndWarehouse where BWCode <>0 and BWType=0  Order By BwCodeID", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends to an existing table, so clearing the whole DataSet first keeps
            ' branches from an earlier call from being posted again.
            Tb.Clear()
            Ad.Fill(Tb, "BranchsAndWarehouse")
            For r = 0 To Tb.Tables("BranchsAndWarehouse").Rows.Count - 1
                ' The sign picks the argument slot, and the amount always goes in positive. A Bala
                ' of 400 becomes UpdateBalance(0, 400, ...) and -250 becomes UpdateBalance(250, 0,
                ' ...). A Bala of exactly 0 takes this first branch.
                If Val(Tb.Tables("BranchsAndWarehouse").Rows(r)("Bala")) >= 0 Then
                    Clsmain.UpdateBalance(0, Val(Tb.Tables("BranchsAndWarehouse").Rows(r)("Bala")), AccNoR, Tb.Tables("BranchsAndWarehouse").Rows(r)("BWCode"))
                Else
                    Clsmain.UpdateBalance((-1) * Val(Tb.Tables("BranchsAndWarehouse").Rows(r)("Bala")), 0, AccNoR, Tb.Tables("BranchsAndWarehouse").Rows(r)("BWCode"))
                End If
            Next
        Catch ex As Exception
            Clsmain.WriteDebug(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Posts branch profits only when PR is "True". The receiving account comes from
    ''' Clsmain.GetEnter4, called with the MainAccCompany column names and the value 27.
    ''' </summary>
    Public Function TransferProfit()
        If PR = "True" Then
            Dim AccNoR As String = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 27)
            GetBranchNameProfit(AccNoR)
        End If
    End Function
    ''' <summary>
    ''' Records the target name passed in (PathBackup, from Load) as DBN and the current global
    ''' DBName as the source DBO. ConstringN, the script runners and the transfer methods all read
    ''' these two fields, so this must run first.
    ''' </summary>
    Public Function GETDTBAS(ByVal DBNR As String)
        Try
            DBN = DBNR
            DBO = DBName
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds constringNew for the new database: Windows authentication when AppTyp is 0, otherwise
    ''' the remote user and password with a 2000-second connect timeout.
    ''' </summary>
    Public Sub ConstringN()
        If AppTyp = 0 Then
            constringNew = "Data Source=" + DbPath + ";Initial Catalog=" + DBN + ";Integrated Security=True"
        Else
            Try
                constringNew = "Data Source=" & DbPath & ";Initial Catalog=" & DBN & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";connect Timeout=2000;"
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies the data a new financial year starts from out of DBO into DBN, one INSERT ... SELECT
    ''' per table over a single connection to DBN. Lookup, settings, customer, item and user tables
    ''' are copied whole. Balances, stock, loyalty points and open documents follow the BS, QS, PO,
    ''' VO, SP, JO and CO flags. Statements outside the small inner Try blocks share one Try, so the
    ''' first of them to fail stops every later copy, and only its message reaches the debug log.
    ''' </summary>
    Public Function TransferData()
        ' These local quoted copies shadow the fields for use in SQL text, so a database "Acc2"
        ' appears as [Acc2].dbo.Table. Me.DBN stays unquoted for ConstringN.
        Dim DBN As String = QuoteName(Me.DBN)
        Dim DBO As String = QuoteName(Me.DBO)
        Dim DF As String = ""
        Dim DT As String = ""
        Try
            Try
                ' The calendar setting picks the converter for the second date pair:
                ' ConvertDateCalendarH when TypeCalendarNo is 0, otherwise ConvertDateCalendarG.
                ' If the lookup or a conversion throws, DF and DT keep whatever was assigned
                ' before the error. They start out empty, and the FinancialYear insert still runs.
                If Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo") = 0 Then
                    DF = Clsmain.ConvertDateCalendarH(DFN)
                    DT = Clsmain.ConvertDateCalendarH(DTN)
                Else
                    DF = Clsmain.ConvertDateCalendarG(DFN)
                    DT = Clsmain.ConvertDateCalendarG(DTN)
                End If
            Catch ex As Exception
            End Try
            ' Must come before the connection is opened, because constringNew is rebuilt only here
            ' from the current DBN.
            ConstringN()

            Dim conn As New SqlConnection
            conn.ConnectionString = constringNew
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()
            ' TreeAccount is copied first because the balance reset further down selects accounts
            ' from the new database's TreeAccount, which needs these rows already present.
            cmd.CommandText = "insert into " & DBN & ".dbo.TreeAccount (AccID,AccName,MainFinalAccount,MaxBalance,MainAccountNo,AccPeriod,MainOrSub,LevelAccount,JoinCostCenter,AccNameEng,TaxNo,TypeCash) Select AccID,AccName,MainFinalAccount,MaxBalance,MainAccountNo,AccPeriod,MainOrSub,LevelAccount,JoinCostCenter,AccNameEng,TaxNo,TypeCash  from " & DBO & ".dbo.TreeAccount"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Country ([CountryID],[CConNameArb],[CConNameEng],[CKey]) SELECT [CountryID],[CConNameArb],[CConNameEng],[CKey]  FROM " & DBO & ".dbo.[Country]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Cities  ([CityID] ,[CountryID] ,[CityNameArb]  ,[CityNameEng] ,[CityKey] )SELECT  [CityID] ,[CountryID] ,[CityNameArb]  ,[CityNameEng] ,[CityKey] FROM " & DBO & ".dbo.[Cities]"
            cmd.ExecuteNonQuery()

            ' These parameters stay on cmd for every later statement in this method. Besides the
            ' FinancialYear insert, the EventsCalander copy reads @DF, so they must not be cleared
            ' after the next statement.
            cmd.Parameters.AddWithValue("@DFN", DFN & "")
            cmd.Parameters.AddWithValue("@DTN", DTN & "")
            cmd.Parameters.AddWithValue("@DF", DF & "")
            cmd.Parameters.AddWithValue("@DT", DT & "")
            cmd.Parameters.AddWithValue("@TR", TR.ToString & "")
            ' Writes one new-year row for each FinancialYear row in the source, keeping its
            ' FinancialID. The row gets the raw dates DFN and DTN, their converted forms DF and
            ' DT, the current TR (normally "C" on this path) as the name, Status 'True', Archive
            ' 'False', empty notes and today's date as text in CreateFile.
            cmd.CommandText = "insert into " & DBN & ".dbo.FinancialYear ([FinancialID],[BeginingFYGr],[EndingFYGr],[BeginingFYHi],[EndingFYHi] ,[FinancialName],[Status],[Archive],[Notes],[CreateFile],[DateEditSales],[ClearnanceZacat]) SELECT [FinancialID],@DFN,@DTN,@DF,@DT,@TR,'True','False','','" & Format(Now, "yyyy/MM/dd") & "',DateEditSales,ClearnanceZacat FROM " & DBO & ".dbo.FinancialYear"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Currency (CurrencyID,CurrencyName,CurrencyCode,CurrencyPart,TransferRateGeneral,LocalOrForiegn,CurrencyNameEng,CurrencyCodeEng,CurrencyPartEng) SELECT  CurrencyID,CurrencyName,CurrencyCode,CurrencyPart,TransferRateGeneral,LocalOrForiegn,CurrencyNameEng,CurrencyCodeEng,CurrencyPartEng FROM " & DBO & ".dbo.[Currency]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.BranchsAndWarehouse ([BWCode],[BwCodeID],[BWAccID],[BWBrWaName],[BWPerson],[BWPhone],[BWFax],[BWAddress] ,[BWType]  ,[BWMobile],[BWImage],[BWVatNo],[BWBrWaNameEng],[BWImageStamp],[BWIdnitityNo],[BWStatus],[BWAddressEng],[BWZip],[BWIDistrict],[BWBulidNo],[BWExtraNo],[CountryID],[CityID]) SELECT [BWCode],[BwCodeID],[BWAccID],[BWBrWaName],[BWPerson],[BWPhone],[BWFax],[BWAddress] ,[BWType]  ,[BWMobile],[BWImage],[BWVatNo],[BWBrWaNameEng],[BWImageStamp],[BWIdnitityNo],[BWStatus],[BWAddressEng],[BWZip],[BWIDistrict],[BWBulidNo],[BWExtraNo],[CountryID],[CityID] FROM " & DBO & ".dbo.BranchsAndWarehouse"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.MainAccCompany ([AccountID],[AccountValue],[NameValue] ,[NameValueEng],[AccounSerID],[AccounExtID]) Select  [AccountID],[AccountValue],[NameValue] ,[NameValueEng],[AccounSerID],[AccounExtID]  FROM " & DBO & ".dbo.MainAccCompany"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.UsersGroups ([GroupUserNo],[GroupUserName],[GroupUserNameEng] ,[PermssisonString],[PermssisonStringHr],[FrmValue]) Select [GroupUserNo],[GroupUserName],[GroupUserNameEng] ,[PermssisonString],[PermssisonStringHr],[FrmValue] FROM " & DBO & ".dbo.UsersGroups"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.UsersData ([UserID],[UserName],[UserPassword] ,[DiscountCash],[DiscountCredit],[NoActive],[Notes],[TypeUser],[MinuteWait],[UserDocPassword],[FingerPrint],[UserMobileNo]) Select  [UserID],[UserName],[UserPassword] ,[DiscountCash],[DiscountCredit],[NoActive],[Notes],[TypeUser],[MinuteWait],[UserDocPassword],[FingerPrint],[UserMobileNo]  FROM " & DBO & ".dbo.UsersData"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.UserDataPermission ([UserID],[BranchID],[PermssisonString],[SalesmanID],[PermssisonStringAcc],[CostCenterID],[WareHouseID],[CashierID],[BranchFromID],[WarehouseFromID],[UserGroupID]) Select  [UserID],[BranchID],[PermssisonString],[SalesmanID],[PermssisonStringAcc],[CostCenterID],[WareHouseID],[CashierID],[BranchFromID],[WarehouseFromID],[UserGroupID]  FROM " & DBO & ".dbo.UserDataPermission"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.MainDataDefault ([MDDCode],[MDDFrmValue],[MDDValueNo],[MDDName],[MDDNameEng],[PostAuto],[AddSMSAuto],[UpdateSMSAuto],[TypeSMSAuto],[AddEmailAuto],[UpdateEmailAuto])SELECT [MDDCode],[MDDFrmValue],[MDDValueNo],[MDDName],[MDDNameEng],[PostAuto],[AddSMSAuto],[UpdateSMSAuto],[TypeSMSAuto],[AddEmailAuto],[UpdateEmailAuto] FROM " & DBO & ".dbo.MainDataDefault"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.MainData ([MDCode] ,[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PrintName],[PerNo],[MNameEng],[PrintName1],[TimeSite],[LimitOrder],[Lox],[Loy],[BgColor],[OprType],[WeightAdd],[ChAddQty])SELECT [MDCode] ,[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PrintName],[PerNo],[MNameEng],[PrintName1],[TimeSite],[LimitOrder],[Lox],[Loy],[BgColor],[OprType],[WeightAdd],[ChAddQty] FROM " & DBO & ".dbo.MainData"
            cmd.ExecuteNonQuery()
            ' With BS = "True", balances carry forward: the new opening side is opening plus
            ' movement, and movement restarts at 0. StartDebit 100, BalanceDebit 400, StartCredit
            ' 50 and BalanceCredit 150 give 500 debit and 200 credit before netting. Otherwise
            ' every balance starts at zero.
            If BS = "True" Then
                cmd.CommandText = "insert into " & DBN & ".dbo.AccountBalance ([AccID],[FinancialID],[BranchID],[StartDebit],[StartCredit],[BalanceDebit],[BalanceCredit],[MainAccountNo],[VirualBalance],[NoteAccStat]) SELECT  [AccID],[FinancialID],[BranchID],[StartDebit]+[BalanceDebit],[StartCredit]+[BalanceCredit],0,0,[MainAccountNo],[VirualBalance],[NoteAccStat] FROM " & DBO & ".dbo.[AccountBalance]"
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "insert into " & DBN & ".dbo.AccountBalance ([AccID],[FinancialID],[BranchID],[StartDebit],[StartCredit],[BalanceDebit],[BalanceCredit],[MainAccountNo],[VirualBalance],[NoteAccStat]) SELECT  [AccID],[FinancialID],[BranchID],0,0,0,0,[MainAccountNo],[VirualBalance],[NoteAccStat] FROM " & DBO & ".dbo.[AccountBalance]"
                cmd.ExecuteNonQuery()
            End If

            ' These three updates have no database prefix, so they run on DBN through the
            ' connection's initial catalog. They net each row to one side: 500 debit and 200
            ' credit become 300 debit and 0 credit. The second update then skips that row because
            ' 0 is not above 300. The third clears rows with equal sides, such as 150 and 150. A
            ' row with NULL on either side matches none of them.
            cmd.CommandText = "UPDATE AccountBalance SET StartDebit=StartDebit-StartCredit,StartCredit=0 WHERE StartDebit>StartCredit"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE AccountBalance SET StartCredit=StartCredit-StartDebit,StartDebit=0 WHERE StartCredit>StartDebit"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE AccountBalance SET StartCredit=0,StartDebit=0 WHERE StartCredit=StartDebit"
            cmd.ExecuteNonQuery()

            ' Only accounts whose MainFinalAccount is 2 keep an opening balance; all others are
            ' reset to zero in the new database. The unprefixed TreeAccount in the subquery
            ' resolves to DBN, which was filled at the start of this method.
            cmd.CommandText = "Update  " & DBN & ".dbo.AccountBalance set StartDebit=0,StartCredit=0,BalanceDebit=0,BalanceCredit=0 where AccID in (Select AccID from TreeAccount where MainFinalAccount<>2)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "insert into " & DBN & ".dbo.CompanyInformation ([CompanyCode],[CINameArb] ,[CountryID] ,[CityID]  ,[CIAddressArb]   ,[Phone]  ,[Fax],[Emails] ,[PBox]  ,[CIImage]  ,[CINameEng] ,[CIAddressEng],[CIVATNo],[CIBulidNo],[TypeDefiID],[TypeDefiNo],[CIExtraNo],[CIGroupVATNo],[CIDistrict]) SELECT [CompanyCode],[CINameArb] ,[CountryID] ,[CityID]  ,[CIAddressArb]   ,[Phone]  ,[Fax],[Emails] ,[PBox]  ,[CIImage]  ,[CINameEng] ,[CIAddressEng],[CIVATNo],[CIBulidNo],[TypeDefiID],[TypeDefiNo],[CIExtraNo],[CIGroupVATNo],[CIDistrict]  FROM " & DBO & ".dbo.[CompanyInformation]"
            cmd.ExecuteNonQuery()

            ' Both column lists are spelled out. A column added to SettingSystem, or to any table
            ' copied here, must appear in both halves of its statement, or the new database gets
            ' that column's default.
            cmd.CommandText = "insert into " & DBN & ".dbo.SettingSystem ([PrintNameC],[WarningDue],[InvoiceReturn] ,[WarningDays],[afterDays],[CeateBackupExitP],[CreateBackupFDay],[BackupPath] ,[TypeCalendarNo],[TybeLangeugeNo],[CurrencyName],[CurrencyPart],[CurrencyCode],[NamePrintInvoice],[NamePrintVouchars],[ChSelectPrint],[BarcodeInvoice],[ShowIcons] ,[PostType],[ShowSetup],[SerialInvoiceNo],[ExpressInvoicePrint],[ShowFormSalesman],[TypeCardNo],[StatsCardNo],[DisPercent],[MinAmount],[DisPoint],[InvoiceReturnCh],[WarningDaysCh],[CashierUnder],[SalesmanPrice],[ItemSerail],[ItemSerialGroup],[AddWarehouseAuto],[SendSMSCusto],[GaidOnly],[RepDescGaid],[LetterPoint],[TypeIn],[UpdatePirce],[TableInvoice],[PrintOptionDoc],[PriceTransferQty],[ShowPaymentPos],[SelectDepPos],[BookingDay],[TimeOrder],[ExpireDate],[QtyDeci],[PriceDeci],[PathArchiveDoc],[PerSalesTax],[ChRoundSales],[ChCostCenter],[ChTaxBounsSales],[ChTaxBounsPurch],[ChPriceTaxAdd],[ChShowDetailsItem],[ChShowSalesman],[DayNoEditInvoice],[GaidNoSerial],[ShowDetailsForm],[DayNoInstallement],[TypePayPoint],[PassWordUser],[ChRequsetQty],[ActiveExpired],[ActiveBatchNo],[SerialBatchNo],[UpdateWarehouseAuto],[PrintSalesInvoice],[BarcodeStock],[AddItemWare],[GaidCostTransfer],[ChangeUserDoc],[MobieCustCahsier],[RerturnInvoiceMobile],[ShowNameBatch],[CustomerMobileCards],[ShowBalanceCustomer],[ShowDeleiveryPrice],[EnterIndentifyCustomer],[PrintHeaderBranch],[PostVouchersSummary],[TypeInvoiceTax],[TypeInvoicePayCash],[ZacatApproved],[ZacatTypeApproved],[DisPercentCashBack]) Select [PrintNameC],[WarningDue],[InvoiceReturn] ,[WarningDays],[afterDays],[CeateBackupExitP],[CreateBackupFDay],[BackupPath] ,[TypeCalendarNo],[TybeLangeugeNo],[CurrencyName],[CurrencyPart],[CurrencyCode],[NamePrintInvoice],[NamePrintVouchars],[ChSelectPrint],[BarcodeInvoice],[ShowIcons] ,[PostType],[ShowSetup],[SerialInvoiceNo],[ExpressInvoicePrint],[ShowFormSalesman],[TypeCardNo],[StatsCardNo],[DisPercent],[MinAmount],[DisPoint],[InvoiceReturnCh],[WarningDaysCh],[CashierUnder],[SalesmanPrice],[ItemSerail],[ItemSerialGroup],[AddWarehouseAuto],[SendSMSCusto],[GaidOnly],[RepDescGaid],[LetterPoint],[TypeIn],[UpdatePirce],[TableInvoice],[PrintOptionDoc],[PriceTransferQty],[ShowPaymentPos],[SelectDepPos],[BookingDay],[TimeOrder],[ExpireDate],[QtyDeci],[PriceDeci],[PathArchiveDoc],[PerSalesTax],[ChRoundSales],[ChCostCenter],[ChTaxBounsSales],[ChTaxBounsPurch],[ChPriceTaxAdd],[ChShowDetailsItem],[ChShowSalesman],[DayNoEditInvoice],[GaidNoSerial],[ShowDetailsForm],[DayNoInstallement],[TypePayPoint],[PassWordUser],[ChRequsetQty],[ActiveExpired],[ActiveBatchNo],[SerialBatchNo],[UpdateWarehouseAuto],[PrintSalesInvoice],[BarcodeStock],[AddItemWare],[GaidCostTransfer],[ChangeUserDoc],[MobieCustCahsier],[RerturnInvoiceMobile],[ShowNameBatch],[CustomerMobileCards],[ShowBalanceCustomer],[ShowDeleiveryPrice],[EnterIndentifyCustomer],[PrintHeaderBranch],[PostVouchersSummary],[TypeInvoiceTax],[TypeInvoicePayCash],[ZacatApproved],[ZacatTypeApproved],[DisPercentCashBack]  FROM " & DBO & ".dbo.[SettingSystem]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.SalesManInfo ([SalesManCode],[BranchID],[SalName],[Phone],[Note],[Fax],[AccID],[TargetIncomeRequired],[TargetSalesMonthly],[CommissionType],[CommissionValue],[CommissionOthers],[CommissionOthersValue],[HisWarhouse],[Mobile],[SalNameEng],[SalType]) SELECT [SalesManCode],[BranchID],[SalName],[Phone],[Note],[Fax],[AccID],[TargetIncomeRequired],[TargetSalesMonthly],[CommissionType],[CommissionValue],[CommissionOthers],[CommissionOthersValue],[HisWarhouse],[Mobile],[SalNameEng],[SalType] FROM " & DBO & ".dbo.[SalesManInfo]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ProviderCustomers ([ProviderCustomerID],[ProviderCustomerCode],[BranchID],[PCName] ,[PCPerson] ,[Phone] ,[Fax] ,[Mobile],[PCAddress] ,[CityID] ,[PBox],[Zip] ,[EMail] ,[AccID] ,[DiscountPriceType],[DiscountPriceValue],[FrmValueCust],[CountryID] ,[SalemanID],[GroupNo],[Notes1],[Notes2],[BarcodeNo],[TaxNo],[PCType],[Taxable],[PCNameEng],[IdnitityNo],[TypeIdnitityNo],[PcStatus],[PeriodID],[PCBulidNo],[PCExtraNo],[PCGroupVATNo],[PCIDistrict],[SpecialOffersID]) SELECT [ProviderCustomerID],[ProviderCustomerCode],[BranchID],[PCName] ,[PCPerson] ,[Phone] ,[Fax] ,[Mobile],[PCAddress] ,[CityID] ,[PBox],[Zip] ,[EMail] ,[AccID] ,[DiscountPriceType],[DiscountPriceValue],[FrmValueCust],[CountryID] ,[SalemanID],[GroupNo],[Notes1],[Notes2],[BarcodeNo],[TaxNo],[PCType],[Taxable],[PCNameEng],[IdnitityNo],[TypeIdnitityNo],[PcStatus],[PeriodID],[PCBulidNo],[PCExtraNo],[PCGroupVATNo],[PCIDistrict],[SpecialOffersID] FROM " & DBO & ".dbo.[ProviderCustomers]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.SMSSettings ([SenderName],[UserName],[Password],[TypeID]) SELECT [SenderName],[UserName],[Password],[TypeID] FROM " & DBO & ".dbo.[SMSSettings]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmailSettings  ([SenderName],[UserName],[Password],[ClientId],[ClientSecret],[ClientCredentials],[TypeSender]) SELECT  [SenderName],[UserName],[Password],[ClientId],[ClientSecret],[ClientCredentials],[TypeSender] FROM " & DBO & ".dbo.EmailSettings"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.BaracnhAndWarehouseReleted ([BranchID],[WarehouseID]) SELECT [BranchID],[WarehouseID] FROM " & DBO & ".dbo.[BaracnhAndWarehouseReleted]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Items ([ItemID],[MDCodeGroup],[MDCodeUnit],[ItemName],[FactoryNo],[OtherData],[Barcode],[Images],[BarcodeValue],[Location],[RequestQuantity],[RequestPoint],[ProfitSales],[ShowItemNoBar],[ShowItemNameBar],[MDCodeGroup1],[MDCodeGroup2],[MDCodeGroup3],[MDCodeGroup4],[TypeItems],[StatsItems],[AmountVan],[StatsTax],[ItemNameEng],[MDCodeGroup5],[IteWeight],[ProviderID],[StatusSerialNo],[FavoritesItems],[TaxCode],[ReasonCode]) SELECT [ItemID],[MDCodeGroup],[MDCodeUnit],[ItemName],[FactoryNo],[OtherData],[Barcode],[Images],[BarcodeValue],[Location],[RequestQuantity],[RequestPoint],[ProfitSales],[ShowItemNoBar],[ShowItemNameBar],[MDCodeGroup1],[MDCodeGroup2],[MDCodeGroup3],[MDCodeGroup4],[TypeItems],[StatsItems],[AmountVan],[StatsTax],[ItemNameEng],[MDCodeGroup5],[IteWeight],[ProviderID],[StatusSerialNo],[FavoritesItems],[TaxCode],[ReasonCode] FROM " & DBO & ".dbo.[Items]"
            cmd.ExecuteNonQuery()

            ' Unit prices and barcodes are copied unchanged; only the stock levels in Quantity
            ' below depend on QS.
            cmd.CommandText = "insert into " & DBN & ".dbo.UnitsItems ([ItemID],[UnitID],[BranchID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[UnitPriceMarket],[UnitPriceSalesman],[UnitDefaut]) SELECT [ItemID],[UnitID],[BranchID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[UnitPriceMarket],[UnitPriceSalesman],[UnitDefaut] FROM " & DBO & ".dbo.[UnitsItems]"
            cmd.ExecuteNonQuery()
            ' With QS = "True", stock carries forward: the available quantity goes into both
            ' QuantityAv and QuantityIn, so 12 on hand starts the year as 12 available and 12 in.
            ' Otherwise both start at 0, but each row keeps its batch, expiry and reorder data.
            If QS = "True" Then
                cmd.CommandText = "insert into " & DBN & ".dbo.Quantity ([WareHouseID] ,[ItemID],[BranchID] ,[QuantityAv] ,[QuantityIn] ,[Note],[ExpireDate],[ExpireDayNo],[RequestQuantity],[RequestPoint],[BatchNo],[ColorID],[SizeID],[StatusItem]) SELECT [WareHouseID] ,[ItemID],[BranchID] ,[QuantityAv] ,[QuantityAv] ,[Note],[ExpireDate],[ExpireDayNo],[RequestQuantity],[RequestPoint],[BatchNo],[ColorID],[SizeID],[StatusItem]  FROM " & DBO & ".dbo.[Quantity]"
                cmd.ExecuteNonQuery()
            Else
                cmd.CommandText = "insert into " & DBN & ".dbo.Quantity ([WareHouseID] ,[ItemID],[BranchID] ,[QuantityAv] ,[QuantityIn] ,[Note],[ExpireDate],[ExpireDayNo],[RequestQuantity],[RequestPoint],[BatchNo],[ColorID],[SizeID],[StatusItem]) SELECT [WareHouseID] ,[ItemID],[BranchID] ,0,0 ,[Note],[ExpireDate],[ExpireDayNo],[RequestQuantity],[RequestPoint],[BatchNo],[ColorID],[SizeID],[StatusItem]  FROM " & DBO & ".dbo.[Quantity]"
                cmd.ExecuteNonQuery()
            End If
            ' This update has no prefix, so it runs on DBN. Negative carried stock, such as -3, is
            ' reset to 0 in both columns. After the zero branch above it changes nothing.
            cmd.CommandText = "UPDATE Quantity SET QuantityAv=0,QuantityIn=0 WHERE QuantityAv<0"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ItemsJoin (ItemID,UnitID,Quantity,Price,Notes,JoinItem,HidePriceJoin,HidePriceMain,BatchNo,JoinUnitID,QtyFixed) SELECT  ItemID,UnitID,Quantity,Price,Notes,JoinItem,HidePriceJoin,HidePriceMain,BatchNo,JoinUnitID,QtyFixed FROM " & DBO & ".dbo.[ItemsJoin]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ItemsAlternative (ItemID,AlterNotes,AlterItem) SELECT  ItemID,AlterNotes,AlterItem FROM " & DBO & ".dbo.[ItemsAlternative]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ItemsProduction (ItemID,UnitID,Quantity,Price,Notes,ProductItem,BatchNo) SELECT  ItemID,UnitID,Quantity,Price,Notes,ProductItem,BatchNo FROM " & DBO & ".dbo.[ItemsProduction]"
            cmd.ExecuteNonQuery()

            ' Salesman stock rows carry over, but their quantity always restarts at 0.
            cmd.CommandText = "insert into " & DBN & ".dbo.SalesmanQuantity ([BranchID],[SalesmanID],[ItemID],[Quantity]) SELECT [BranchID],[SalesmanID],[ItemID],0 FROM " & DBO & ".dbo.[SalesmanQuantity]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.SalesmanCommItems ([BranchID],[SalesmanID],[ItemID],[Amount],[TypeCom]) SELECT  BranchID,SalesmanID,ItemID,Amount,TypeCom FROM " & DBO & ".dbo.[SalesmanCommItems]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.CustomersBranch ([CustomerID],[BranchID],[PCName],[PCPerson],[Phone] ,[Fax],[Mobile],[PCAddress],[CityID] ,[PBox] ,[Zip],[EMail],[AccID],[CountryID],[SalemanID],[TaxNo]) SELECT [CustomerID],[BranchID],[PCName],[PCPerson],[Phone] ,[Fax],[Mobile],[PCAddress],[CityID] ,[PBox] ,[Zip],[EMail],[AccID],[CountryID],[SalemanID],[TaxNo] FROM " & DBO & ".dbo.[CustomersBranch]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.OthersForms  ([ID],[Address] ,[Notes] ,[DateIn] ,[UserID] ,[PathFile],[BranchID]) SELECT  [ID],[Address] ,[Notes] ,[DateIn] ,[UserID] ,[PathFile],[BranchID] FROM " & DBO & ".dbo.OthersForms"
            cmd.ExecuteNonQuery()

            ' This Try and those around the next few tables let a failure on that one table pass
            ' without logging and continue with the next copy.
            Try
                cmd.CommandText = "insert into " & DBN & ".dbo.MainAccPurExp (AccPurchasesID) SELECT  AccPurchasesID FROM " & DBO & ".dbo.[MainAccPurExp]"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                cmd.CommandText = "insert into " & DBN & ".dbo.ComissionBank (Comiss,ToAmount,AccID,BranchID,FundID,TypeCash,PerTax) SELECT  Comiss,ToAmount,AccID,BranchID,FundID,TypeCash,PerTax FROM " & DBO & ".dbo.[ComissionBank]"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' Only assets with AssetStats 0 move to the new year. The details copy selects by
                ' the same AssetStats test on DBO's asset table, so the two filters must be kept
                ' in step.
                cmd.CommandText = "insert into " & DBN & ".dbo.FxiedAssets (AssetID,AssetCode,BranchID,ProviderName,AssetNo,PurchasePrice,PurchaseDate,DatestrartDep,Notes,Location,PerDep,DepType,GroupNo,AccID,AccExID,AccDeID,UserID ,Done,CostCenterID,AccCashID,AccProfitID,AmountRemove,DateRemove ,AssetStats,NotesRemove,DatestrartDepHi,DateRemoveHi,DepTypeGaid,PrintCopyNo) SELECT AssetID,AssetCode,BranchID,ProviderName,AssetNo,PurchasePrice,PurchaseDate,DatestrartDep,Notes,Location,PerDep,DepType,GroupNo,AccID,AccExID,AccDeID,UserID ,Done,CostCenterID,AccCashID,AccProfitID,AmountRemove,DateRemove ,AssetStats,NotesRemove,DatestrartDepHi,DateRemoveHi,DepTypeGaid,PrintCopyNo FROM " & DBO & ".dbo.[FxiedAssets] where AssetStats=0"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' This insert has its own Try, so it still runs when the asset insert above
                ' failed. The matching details are then copied without their asset rows.
                cmd.CommandText = "insert into " & DBN & ".dbo.FxiedAssetsDetails (AssetID,FromDate,ToDate,RateM,AccAmount,PerAmount,NewAmount,BookAmount,AddAmount,SubAmount,Done,FexidAmount,FinancialID,AssetNo,SubAmountValue,BranchID,FromDateHi,ToDateHi) SELECT  AssetID,FromDate,ToDate,RateM,AccAmount,PerAmount,NewAmount,BookAmount,AddAmount,SubAmount,Done,FexidAmount,FinancialID,AssetNo,SubAmountValue,BranchID,FromDateHi,ToDateHi FROM " & DBO & ".dbo.[FxiedAssetsDetails] where AssetID in (select AssetID from " & DBO & ".dbo.[FxiedAssets] where AssetStats=0)"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                ' Asset additions are copied for every asset, including those left behind by the
                ' AssetStats filter above.
                cmd.CommandText = "insert into " & DBN & ".dbo.FxiedAssetsAdded (AssetID,BranchID,PriceAdded,DateAddGr,DateAddHr,Notes) SELECT  AssetID,BranchID,PriceAdded,DateAddGr,DateAddHr,Notes FROM " & DBO & ".dbo.[FxiedAssetsAdded]"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            Try
                If PO = "True" Then
                    ' With PO = "True", movement folds into the opening balance: an opening of 100
                    ' with 40 moved starts at 140, while movement, current balance and current
                    ' points start at 0. Otherwise all four start at 0.
                    cmd.CommandText = "insert into " & DBN & ".dbo.CustomersPoints (PoCustomerNo,PoCustomerName,PoCustomerAddress,PoCustomerEmail,PoCustomerType,PoCustomerCardNo,PoCustomerMobile,PoCustomerNotes,PoDateCreate,PoBranchNo,PoOpenBalance,PoMoveBalance,PoCurrentBalance,CurrentPoint,TaxNo,FingerPrint,NationalIDNo,PoDateBirth,PoRateCash,PoRateCashBack,GroupNo) SELECT  PoCustomerNo,PoCustomerName,PoCustomerAddress,PoCustomerEmail,PoCustomerType,PoCustomerCardNo,PoCustomerMobile,PoCustomerNotes,PoDateCreate,PoBranchNo,PoOpenBalance+PoMoveBalance,0,0,0,TaxNo,FingerPrint,NationalIDNo,PoDateBirth,PoRateCash,PoRateCashBack,GroupNo FROM " & DBO & ".dbo.[CustomersPoints]"
                    cmd.ExecuteNonQuery()
                Else
                    cmd.CommandText = "insert into " & DBN & ".dbo.CustomersPoints (PoCustomerNo,PoCustomerName,PoCustomerAddress,PoCustomerEmail,PoCustomerType,PoCustomerCardNo,PoCustomerMobile,PoCustomerNotes,PoDateCreate,PoBranchNo,PoOpenBalance,PoMoveBalance,PoCurrentBalance,CurrentPoint,TaxNo,FingerPrint,NationalIDNo,PoDateBirth,PoRateCash,PoRateCashBack,GroupNo) SELECT  PoCustomerNo,PoCustomerName,PoCustomerAddress,PoCustomerEmail,PoCustomerType,PoCustomerCardNo,PoCustomerMobile,PoCustomerNotes,PoDateCreate,PoBranchNo,0,0,0,0,TaxNo,FingerPrint,NationalIDNo,PoDateBirth,PoRateCash,PoRateCashBack,GroupNo FROM " & DBO & ".dbo.[CustomersPoints]"
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception

            End Try
            Try
                cmd.CommandText = "insert into " & DBN & ".dbo.CostProduction (CostNo,CostName,CostStats,CostPercent,AccID,CostValue,CostType,CostNameEng) SELECT  CostNo,CostName,CostStats,CostPercent,AccID,CostValue,CostType,CostNameEng FROM " & DBO & ".dbo.[CostProduction]"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            Try
                cmd.CommandText = "insert into " & DBN & ".dbo.GroupOrder (BranchID,MDCodeGroup,GroupIndex,Active) SELECT  BranchID,MDCodeGroup,GroupIndex,Active FROM " & DBO & ".dbo.[GroupOrder]"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            ' From SettingColor to Regions no statement has its own Try, so a failure in any of
            ' them stops the rest of TransferData.
            cmd.CommandText = "insert into " & DBN & ".dbo.SettingColor (ID,NameValue,NameValueEng,NameColor) SELECT  ID,NameValue,NameValueEng,NameColor FROM " & DBO & ".dbo.[SettingColor]"
            cmd.ExecuteNonQuery()

            ' Only archived documents with FrmValue 10 are carried over.
            cmd.CommandText = "insert into " & DBN & ".dbo.DocumentArchive (BranchID,FinancialID,UserID,FrmValue,DocNo,PathDoc,ImageDoc,Notes,TitelDoc,DateInsert,TimeInsert,BankID,SizeH,SizeW) SELECT  BranchID,FinancialID,UserID,FrmValue,DocNo,PathDoc,ImageDoc,Notes,TitelDoc,DateInsert,TimeInsert,BankID,SizeH,SizeW FROM " & DBO & ".dbo.[DocumentArchive] where FrmValue=10"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.SettingBarcode (RotItems,Alignment,LabLocation,ShowItemsNo,ShowItemName,ShowText,ShowPrice,SizeH,SizeW,HPosX,HPosY,FPosX,FPosY,PricePosX,PricePosY,ItemIDPosX,ItemIDPosY,BarPosX,BarPosY,SizeH1,SizeW1,WeiPosX,WeiPosY,ExpirPosX,ExpirPosY,OtherPosX,OtherPosY,ShowOtherData,ShowExpireDate,ShowWeight,ShowCurrency,OtherData) Select RotItems,Alignment,LabLocation,ShowItemsNo,ShowItemName,ShowText,ShowPrice,SizeH,SizeW,HPosX,HPosY,FPosX,FPosY,PricePosX,PricePosY,ItemIDPosX,ItemIDPosY,BarPosX,BarPosY,SizeH1,SizeW1,WeiPosX,WeiPosY,ExpirPosX,ExpirPosY,OtherPosX,OtherPosY,ShowOtherData,ShowExpireDate,ShowWeight,ShowCurrency,OtherData FROM " & DBO & ".dbo.[SettingBarcode]"
            cmd.ExecuteNonQuery()

            ' Only events with EventType 0 or 2, dated on or after @DF, are copied. @DF holds the
            ' converted start date DF, not the raw DFN. It is an empty string when the conversion
            ' above failed.
            cmd.CommandText = "insert into " & DBN & ".dbo.EventsCalander (ID,EventTitel,EventDate,EventTime,EventNotes,EventType,EmployeeCode,CostCenterID,BranchID,ProviderCustomerID,ProviderCustomerBranchID) SELECT  ID,EventTitel,EventDate,EventTime,EventNotes,EventType,EmployeeCode,CostCenterID,BranchID,ProviderCustomerID,ProviderCustomerBranchID FROM " & DBO & ".dbo.[EventsCalander] where EventType in(0,2) and EventDate>=@DF"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.CarrierGood ([CaNo],[CaNameArb],[CaNameEng],[CaPerson],[CaPhone],[CaFax],[CaAddress],[CaMobile],[CaFrmValue]) SELECT CaNo,CaNameArb,CaNameEng,CaPerson,CaPhone,CaFax,CaAddress,CaMobile,CaFrmValue FROM " & DBO & ".dbo.[CarrierGood]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.InvoiceCreditDue ([PeriodID],[PeriodNameArb],[PeriodNameEng],[DayNo]) SELECT PeriodID,PeriodNameArb,PeriodNameEng,DayNo FROM " & DBO & ".dbo.[InvoiceCreditDue]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ContractDetails  ([ConName],[TypeID]) SELECT ConName,TypeID FROM " & DBO & ".dbo.[ContractDetails]"
            cmd.ExecuteNonQuery()


            cmd.CommandText = "insert into " & DBN & ".dbo.Regions  ([RegionsID],[CountryID],[RegionsNameArb],[RegionsNameEng],[RegionsKey]) SELECT  RegionsID,CountryID,RegionsNameArb,RegionsNameEng,RegionsKey FROM " & DBO & ".dbo.[Regions]"
            cmd.ExecuteNonQuery()

            Try
                ' This insert has its own Try, so an error here is ignored and the payment policy
                ' copies still run.
                cmd.CommandText = "insert into " & DBN & ".dbo.WhatsAppBusiness  ([ID],[WhatsBusinessTemplateName],[WhatsBusinessAccessToken],[WhatsAppBusinessId],[WhatsAppBusinessAccountID],[WhatsAppBusinessPhoneNumberId],[WhatsAppBusinessRecipientPhoneNumber],[TemplatesType],[CompanyType]) SELECT ID,WhatsBusinessTemplateName,WhatsBusinessAccessToken,WhatsAppBusinessId,WhatsAppBusinessAccountID,WhatsAppBusinessPhoneNumberId,WhatsAppBusinessRecipientPhoneNumber,TemplatesType,CompanyType FROM " & DBO & ".dbo.[WhatsAppBusiness]"
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try


            cmd.CommandText = "insert into " & DBN & ".dbo.PaymentPolicy ([PolicyNo],[PolicyNameArb],[PolicyNameEng],[PolicyType],[PolicyPayCountNo],[PolicyFrmValue]) SELECT PolicyNo,PolicyNameArb,PolicyNameEng,PolicyType,PolicyPayCountNo,PolicyFrmValue FROM " & DBO & ".dbo.[PaymentPolicy]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PaymentPolicyDetails  ([PolicyNo],[PaymentNo],[DetailsPayment],[PerOrDay]) SELECT  PolicyNo,PaymentNo,DetailsPayment,PerOrDay FROM " & DBO & ".dbo.[PaymentPolicyDetails]"
            cmd.ExecuteNonQuery()

            If VO = "True" Then
                ' With VO = "True", vouchers with FrmValueVoucher 3 that have at least one detail
                ' row with PromissoryStats 'False' are copied. The detail copy then takes every
                ' detail of those vouchers, whatever its PromissoryStats. It reads the voucher
                ' list from DBN, so it must follow this insert.
                cmd.CommandText = "insert into " & DBN & ".dbo.AllVouchers (VoucherID,VoucherCode,BranchID,UserID,FrmValueVoucher,DateGr,DateHi,DateVoucher,FromAccID,VoucherDetails,Done,VoucherTotal,RefDocNo,RefDocDate,FinancialID,SalesManCode,PrintCopyNo) SELECT  VoucherID,VoucherCode,BranchID,UserID,FrmValueVoucher,DateGr,DateHi,DateVoucher,FromAccID,VoucherDetails,Done,VoucherTotal,RefDocNo,RefDocDate,FinancialID,SalesManCode,PrintCopyNo FROM " & DBO & ".dbo.[AllVouchers] where FrmValueVoucher=3 and VoucherID in (Select VoucherID from " & DBO & ".dbo.AllVouchersDetails where PromissoryStats='False')"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "insert into " & DBN & ".dbo.AllVouchersDetails (VoucherID,ToAccID,VoucherDescriptions,VoucherAmount,TypeDoc,InvoiceNo,CostCenterID,BankID,CheckNo,CheckDate,PerTaxExp,TaxAmountExp,TaxNo,PromissoryID,DocPromissoryID,PromissoryStats,BankCardTypeID,ComissCard,StatsPay,ComissPerTax,ComissTax) SELECT  VoucherID,ToAccID,VoucherDescriptions,VoucherAmount,TypeDoc,InvoiceNo,CostCenterID,BankID,CheckNo,CheckDate,PerTaxExp,TaxAmountExp,TaxNo,PromissoryID,DocPromissoryID,PromissoryStats,BankCardTypeID,ComissCard,StatsPay,ComissPerTax,ComissTax FROM " & DBO & ".dbo.[AllVouchersDetails] where VoucherID in (Select VoucherID from " & DBN & ".dbo.AllVouchers where FrmValueVoucher=3)"
                cmd.ExecuteNonQuery()
            End If


            If SP = "True" Then
                ' With SP = "True", invoices with FrmValue 21 are copied when their DateGr to
                ' DateEnd range contains today's date, written into the SQL as a yyyy/MM/dd
                ' literal.
                cmd.CommandText = "INSERT INTO " & DBN & ".dbo.[AllInvoices] ([InvoiceCode],[InvoiceID],[CashierID],[BranchID],[PrCuID],[UserID],[FinancialID],[DueDate],[ProvInvNo],[ProvInvDate],[DateGr],[DateHi],[TotalInv] ,[DiscountInv],[NetInv],[Note],[Done],[UpdatePrice],[PayType],[OrderPurchase],[FrmValue],[CustomerName],[PriceID],[QutationID],[ReturnInvoiceID],[DateEnd],[SalesManCode],[BookMark],[PofitInvoice],[BonusPercent],[CopyNo],[TimeIN],[CostCenterID],[AccID],[CarID],[EmployeeID],[PostionID],[DeliveryID],[PointActive],[OrderPosNo],[TablePosNo],[TypeOrderPos],[TypeReturn],[DateDelivery],[TimeDelivery],[BookingID],[TaxAmount],[PerTaxAmount],[PCTaxNo],[CustPoint],[PreparationID],[WaybillNo],[QrCode],[SupplyInDate],[CheckNo],[CheckDate],[CurrencyID],[Transfer],[CustomerBranchID],[MobileCustomer],[AddressCustomer],[IdentNoCustomer],[CardNoCustomer],[EmailCustomer],[CouponNo],[CarrierGoodID],[TaxExempReasonID],[ApprovalsID],[ApprovalsNotes],[ReferenceNo],[ContractNo],[ContractDetails],[InvoiceTypeTax],[PaymentPolicyID],[TaxBounsQty],[InvoiceOptionReturnID],[CategoryVatID],[PaidTaxProvider],[UUID],[InvCountType],[InvHashXml],[Invoicexml],[InvQrCode],[UploadGAZT],[NotesGAZT],[ClearanceStatus]) Select [InvoiceCode],[InvoiceID],[CashierID],[BranchID],[PrCuID],[UserID],[FinancialID],[DueDate],[ProvInvNo],[ProvInvDate],[DateGr],[DateHi],[TotalInv] ,[DiscountInv],[NetInv],[Note],[Done],[UpdatePrice],[PayType],[OrderPurchase],[FrmValue],[CustomerName],[PriceID],[QutationID],[ReturnInvoiceID],[DateEnd],[SalesManCode],[BookMark],[PofitInvoice],[BonusPercent],[CopyNo],[TimeIN],[CostCenterID],[AccID],[CarID],[EmployeeID],[PostionID],[DeliveryID],[PointActive],[OrderPosNo],[TablePosNo],[TypeOrderPos],[TypeReturn],[DateDelivery],[TimeDelivery],[BookingID],[TaxAmount],[PerTaxAmount],[PCTaxNo],[CustPoint],[PreparationID],[WaybillNo],[QrCode],[SupplyInDate],[CheckNo],[CheckDate],[CurrencyID],[Transfer],[CustomerBranchID],[MobileCustomer],[AddressCustomer],[IdentNoCustomer],[CardNoCustomer],[EmailCustomer],[CouponNo],[CarrierGoodID],[TaxExempReasonID],[ApprovalsID],[ApprovalsNotes],[ReferenceNo],[ContractNo],[ContractDetails],[InvoiceTypeTax],[PaymentPolicyID],[TaxBounsQty],[InvoiceOptionReturnID],[CategoryVatID],[PaidTaxProvider],[UUID],[InvCountType],[InvHashXml],[Invoicexml],[InvQrCode],[UploadGAZT],[NotesGAZT],[ClearanceStatus] from " & DBO & ".dbo.AllInvoices  Where FrmValue=21 and '" & Format(Now, "yyyy/MM/dd") & "' Between DateGr and DateEnd"
                cmd.ExecuteNonQuery()

                ' Lines are chosen by the invoice codes now in DBN with FrmValue 21, so this must
                ' run after the header insert above.
                cmd.CommandText = "INSERT INTO " & DBN & ".dbo.[AllInvoicesDetails] ([InvoiceCode],[ItemID],[UnitID],[WarehouseID],[Quantity],[QuantityBouns],[QuantityFull],[Price],[TotalDetails],[DiscountDetails],[NetDetails],[CostPrice],[OtherPrice],[OfferItem],[SerialNo],[NotesItem],[ProductItem],[TaxDetails],[TaxPerItem],[ItemSpID],[UnitSpID],[QuantitySpFull],[EmployeeID],[ComisEmp],[BatchNo],[SpecialNo],[SpeciaQty],[SpeciaPrice],[SpeciaState],[GroupVatID],[ItemReInvoiceID],[BranchReInvoiceID],[TaxCode],[SupplyItemDate],[InvoiceItemID]) Select [InvoiceCode],[ItemID],[UnitID],[WarehouseID],[Quantity],[QuantityBouns],[QuantityFull],[Price],[TotalDetails],[DiscountDetails],[NetDetails],[CostPrice],[OtherPrice],[OfferItem],[SerialNo],[NotesItem],[ProductItem],[TaxDetails],[TaxPerItem],[ItemSpID],[UnitSpID],[QuantitySpFull],[EmployeeID],[ComisEmp],[BatchNo],[SpecialNo],[SpeciaQty],[SpeciaPrice],[SpeciaState],[GroupVatID],[ItemReInvoiceID],[BranchReInvoiceID],[TaxCode],[SupplyItemDate],[InvoiceItemID] from " & DBO & ".[dbo].[AllInvoicesDetails] Where  InvoiceCode in (Select InvoiceCode from " & DBN & ".dbo.AllInvoices Where FrmValue=21)"
                cmd.ExecuteNonQuery()
            End If
            If JO = "True" Then
                ' With JO = "True", invoices with FrmValue 30 are copied, except those whose
                ' InvoiceID appears in the same branch as the ReturnInvoiceID of a FrmValue 31
                ' invoice or as the BookingID of a FrmValue 9 invoice.
                cmd.CommandText = "INSERT INTO " & DBN & ".dbo.[AllInvoices] ([InvoiceCode],[InvoiceID],[CashierID],[BranchID],[PrCuID],[UserID],[FinancialID],[DueDate],[ProvInvNo],[ProvInvDate],[DateGr],[DateHi],[TotalInv] ,[DiscountInv],[NetInv],[Note],[Done],[UpdatePrice],[PayType],[OrderPurchase],[FrmValue],[CustomerName],[PriceID],[QutationID],[ReturnInvoiceID],[DateEnd],[SalesManCode],[BookMark],[PofitInvoice],[BonusPercent],[CopyNo],[TimeIN],[CostCenterID],[AccID],[CarID],[EmployeeID],[PostionID],[DeliveryID],[PointActive],[OrderPosNo],[TablePosNo],[TypeOrderPos],[TypeReturn],[DateDelivery],[TimeDelivery],[BookingID],[TaxAmount],[PerTaxAmount],[PCTaxNo],[CustPoint],[PreparationID],[WaybillNo],[QrCode],[SupplyInDate],[CheckNo],[CheckDate],[CurrencyID],[Transfer],[CustomerBranchID],[MobileCustomer],[AddressCustomer],[IdentNoCustomer],[CardNoCustomer],[EmailCustomer],[CouponNo],[CarrierGoodID],[TaxExempReasonID],[ApprovalsID],[ApprovalsNotes],[ReferenceNo],[ContractNo],[ContractDetails],[InvoiceTypeTax],[PaymentPolicyID],[TaxBounsQty],[InvoiceOptionReturnID],[CategoryVatID],[PaidTaxProvider],[UUID],[InvCountType],[InvHashXml],[Invoicexml],[InvQrCode],[UploadGAZT],[NotesGAZT],[ClearanceStatus]) Select [InvoiceCode],[InvoiceID],[CashierID],[BranchID],[PrCuID],[UserID],[FinancialID],[DueDate],[ProvInvNo],[ProvInvDate],[DateGr],[DateHi],[TotalInv] ,[DiscountInv],[NetInv],[Note],[Done],[UpdatePrice],[PayType],[OrderPurchase],[FrmValue],[CustomerName],[PriceID],[QutationID],[ReturnInvoiceID],[DateEnd],[SalesManCode],[BookMark],[PofitInvoice],[BonusPercent],[CopyNo],[TimeIN],[CostCenterID],[AccID],[CarID],[EmployeeID],[PostionID],[DeliveryID],[PointActive],[OrderPosNo],[TablePosNo],[TypeOrderPos],[TypeReturn],[DateDelivery],[TimeDelivery],[BookingID],[TaxAmount],[PerTaxAmount],[PCTaxNo],[CustPoint],[PreparationID],[WaybillNo],[QrCode],[SupplyInDate],[CheckNo],[CheckDate],[CurrencyID],[Transfer],[CustomerBranchID],[MobileCustomer],[AddressCustomer],[IdentNoCustomer],[CardNoCustomer],[EmailCustomer],[CouponNo],[CarrierGoodID],[TaxExempReasonID],[ApprovalsID],[ApprovalsNotes],[ReferenceNo],[ContractNo],[ContractDetails],[InvoiceTypeTax],[PaymentPolicyID],[TaxBounsQty],[InvoiceOptionReturnID],[CategoryVatID],[PaidTaxProvider],[UUID],[InvCountType],[InvHashXml],[Invoicexml],[InvQrCode],[UploadGAZT],[NotesGAZT],[ClearanceStatus] from " & DBO & ".dbo.AllInvoices  Where FrmValue=30 and InvoiceID Not In (Select ReturnInvoiceID from " & DBO & ".dbo.AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=31 and AllInvoices1.BranchID=AllInvoices.BranchID) and InvoiceID Not In (Select BookingID from " & DBO & ".dbo.AllInvoices as AllInvoices1 where AllInvoices1.FrmValue=9 and AllInvoices1.BranchID=AllInvoices.BranchID)"
                cmd.ExecuteNonQuery()

                ' Filtering DBN's invoices by FrmValue 30 keeps the lines of the FrmValue 21
                ' invoices, already copied in the SP block, from being inserted a second time.
                cmd.CommandText = "INSERT INTO " & DBN & ".dbo.[AllInvoicesDetails] ([InvoiceCode],[ItemID],[UnitID],[WarehouseID],[Quantity],[QuantityBouns],[QuantityFull],[Price],[TotalDetails],[DiscountDetails],[NetDetails],[CostPrice],[OtherPrice],[OfferItem],[SerialNo],[NotesItem],[ProductItem],[TaxDetails],[TaxPerItem],[ItemSpID],[UnitSpID],[QuantitySpFull],[EmployeeID],[ComisEmp],[BatchNo],[SpecialNo],[SpeciaQty],[SpeciaPrice],[SpeciaState],[GroupVatID],[ItemReInvoiceID],[BranchReInvoiceID],[TaxCode],[SupplyItemDate],[InvoiceItemID]) Select [InvoiceCode],[ItemID],[UnitID],[WarehouseID],[Quantity],[QuantityBouns],[QuantityFull],[Price],[TotalDetails],[DiscountDetails],[NetDetails],[CostPrice],[OtherPrice],[OfferItem],[SerialNo],[NotesItem],[ProductItem],[TaxDetails],[TaxPerItem],[ItemSpID],[UnitSpID],[QuantitySpFull],[EmployeeID],[ComisEmp],[BatchNo],[SpecialNo],[SpeciaQty],[SpeciaPrice],[SpeciaState],[GroupVatID],[ItemReInvoiceID],[BranchReInvoiceID],[TaxCode],[SupplyItemDate],[InvoiceItemID] from " & DBO & ".[dbo].[AllInvoicesDetails] Where  InvoiceCode in (Select InvoiceCode from " & DBN & ".dbo.AllInvoices Where  FrmValue=30)"
                cmd.ExecuteNonQuery()

                ' Payments are copied for every invoice code now in DBN. When SP is also "True",
                ' the payment rows of the FrmValue 21 invoices come across here as well.
                cmd.CommandText = "INSERT INTO " & DBN & ".dbo.[AllInvoicesDetailsPayment] ([BranchID],[FinancialID],[InvoiceCode],[InvoiceID],[FrmValue],[AccCashID],[AccCheckID],[AccChangeID],[AmountCash],[AmountVBank],[ChangeAmount],[PointAmount],[BookingAmount],[PaymentAmount],[RoundAmount],[RemainAmount],[PaymentInv],[RemainInv],[AmountCashNote],[AmountVBankNote],[ChangeAmountNote],[AmountPointNote],[RetunChangeID],[BankCardTypeID],[ComissCard],[CurrencyID],[Transfer],[NetInvFc],[NameSales],[MobileSales],[MobileCustomer],[CheckNo],[CheckDate],[AddressSales],[AddressCustomer],[CardNoCustomer],[BookNoID],[ComissPerTax],[ComissTax]) Select [BranchID],[FinancialID],[InvoiceCode],[InvoiceID],[FrmValue],[AccCashID],[AccCheckID],[AccChangeID],[AmountCash],[AmountVBank],[ChangeAmount],[PointAmount],[BookingAmount],[PaymentAmount],[RoundAmount],[RemainAmount],[PaymentInv],[RemainInv],[AmountCashNote],[AmountVBankNote],[ChangeAmountNote],[AmountPointNote],[RetunChangeID],[BankCardTypeID],[ComissCard],[CurrencyID],[Transfer],[NetInvFc],[NameSales],[MobileSales],[MobileCustomer],[CheckNo],[CheckDate],[AddressSales],[AddressCustomer],[CardNoCustomer],[BookNoID],[ComissPerTax],[ComissTax] from " & DBO & ".[dbo].[AllInvoicesDetailsPayment] Where  InvoiceCode in (Select InvoiceCode from " & DBN & ".dbo.AllInvoices)"
                cmd.ExecuteNonQuery()
            End If
            If CO = "True" Then
                ' With CO = "True", coupons are copied when their DateFromGr to DateToGr range
                ' contains today's date. The detail copy then takes the rows of exactly those
                ' coupons, matched by InvoiceID in DBN.
                cmd.CommandText = "insert into " & DBN & ".dbo.CustomerCoupon ([InvoiceID],[CouponCode],[DateFromGr],[DateToGr],[CouponCountNo],[UserID],[Note],[Done],[TypeCoupon],[CouponQR],[FromTime],[ToTime],[BranchID]) SELECT [InvoiceID],[CouponCode],[DateFromGr],[DateToGr],[CouponCountNo],[UserID],[Note],[Done],[TypeCoupon],[CouponQR],[FromTime],[ToTime],[BranchID] FROM " & DBO & ".dbo.[CustomerCoupon] Where '" & Format(Now, "yyyy/MM/dd") & "' Between DateFromGr and DateToGr"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "insert into " & DBN & ".dbo.CustomerCouponDetails  ([InvoiceID],[InvoiceAmount],[CouponAmount],[CouponUser],[CouponNotes]) SELECT [InvoiceID],[InvoiceAmount],[CouponAmount],[CouponUser],[CouponNotes] FROM " & DBO & ".dbo.[CustomerCouponDetails] Where InvoiceID in (Select InvoiceID from " & DBN & ".dbo.CustomerCoupon)"
                cmd.ExecuteNonQuery()
            End If

            cmd.CommandText = "insert into " & DBN & ".dbo.SettingEmailInvoice (ID,BGImage,DetailArb,DetailEng) SELECT ID,BGImage,DetailArb,DetailEng FROM " & DBO & ".dbo.[SettingEmailInvoice]"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.IPAddressDevice  ([NameDeveic],[IPAddress],[TerminalNo],[Status],[UserNo],[PassNo]) SELECT NameDeveic,IPAddress,TerminalNo,Status,UserNo,PassNo FROM " & DBO & ".dbo.[IPAddressDevice]"
            cmd.ExecuteNonQuery()

            ' Copied whole like the other settings tables, with no filter on branch or certificate
            ' dates.
            cmd.CommandText = "insert into " & DBN & ".dbo.SettingZacat  ([BranchID],[DeviceSerailNo],[CsrCertificate],[ComplianceToken],[ComplianceSecret],[ProdOnboardToken],[ProdOnboardSecret],[PrivateKey],[CertificateStartedDate],[CertificateExpiredDate],[ZacatType],[DeviceName]) SELECT BranchID,DeviceSerailNo,CsrCertificate,ComplianceToken,ComplianceSecret,ProdOnboardToken,ProdOnboardSecret,PrivateKey,CertificateStartedDate,CertificateExpiredDate,ZacatType,DeviceName FROM " & DBO & ".dbo.[SettingZacat]"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Any failure outside the inner Try blocks lands here. Only the message is logged, and
            ' CloseYear goes on to TransferDataHR with whatever was copied up to that point.
            Clsmain.WriteDebug(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Copies the HR tables from DBO to DBN, table by table, over its own connection to the new
    ''' database. Unlike TransferData there are no flags or filters: every row of each table is
    ''' taken as is, including payroll, loan and leave history. All statements share one Try, so the
    ''' first failure ends the rest and is written to the debug log.
    ''' </summary>
    Public Function TransferDataHR()
        Dim DBN As String = QuoteName(Me.DBN)
        Dim DBO As String = QuoteName(Me.DBO)
        Try
            ' Rebuilt here too, so this method opens the right database even when TransferData
            ' failed before reaching its own call.
            ConstringN()
            Dim conn As New SqlConnection
            conn.ConnectionString = constringNew
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()

            cmd.CommandText = "insert into " & DBN & ".dbo.BonusTypes  ([BonusTypeID] ,[BonusTypeNameA] ,[BonusTypeNameE]) SELECT  [BonusTypeID] ,[BonusTypeNameA] ,[BonusTypeNameE] FROM " & DBO & ".dbo.BonusTypes"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ContractType  ([ContractTypeID] ,[ContractTypeNameA],[ContractTypeNameE]) SELECT   [ContractTypeID] ,[ContractTypeNameA],[ContractTypeNameE] FROM " & DBO & ".dbo.ContractType"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.DeductionType  ([DeductionTypeID],[DeductionTypeNameA],[DeductionTypeNameE]) SELECT  [DeductionTypeID],[DeductionTypeNameA],[DeductionTypeNameE] FROM " & DBO & ".dbo.DeductionType"
            cmd.ExecuteNonQuery()


            cmd.CommandText = "insert into " & DBN & ".dbo.Departments  ([DepartmentID],[DepartmentNameA],[DepartmentNameE],[ManagerCode]) SELECT [DepartmentID],[DepartmentNameA],[DepartmentNameE],[ManagerCode]  FROM " & DBO & ".dbo.Departments"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmployeeCategory  ([CategoryID] ,[CategoryNameA],[CategoryNameE],[Description]) SELECT [CategoryID] ,[CategoryNameA],[CategoryNameE],[Description]  FROM " & DBO & ".dbo.EmployeeCategory"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmpStatus  ([StTypeID],[StTypeNameA],[StTypeNameE],[Active]) SELECT  [StTypeID],[StTypeNameA],[StTypeNameE],[Active] FROM " & DBO & ".dbo.EmpStatus"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Evaluation  ([EvaluationID],[EvNameArb] ,[EvNameEng],[EvDegree]) SELECT [EvaluationID],[EvNameArb] ,[EvNameEng],[EvDegree]  FROM " & DBO & ".dbo.Evaluation"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.LeaveDays  ([DayID],[NameDayArb],[NameDayEng],[Status],[DayValue]) SELECT  [DayID],[NameDayArb],[NameDayEng],[Status],[DayValue] FROM " & DBO & ".dbo.LeaveDays"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Holidays  ([StartDate],[EndDate] ,[NoOfDays],[LeName],[LeNotes]) SELECT  [StartDate],[EndDate] ,[NoOfDays],[LeName],[LeNotes] FROM " & DBO & ".dbo.Holidays"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Job  ([JobID],[JobNameA],[JobNameE],[JobDescription]) SELECT  [JobID],[JobNameA],[JobNameE],[JobDescription] FROM " & DBO & ".dbo.Job"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.LogoHR  ([ComID],[ImageHo]) SELECT [ComID],[ImageHo]  FROM " & DBO & ".dbo.LogoHR"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.LeaveType  ([LeaveTypeID],[LeaveTypeNameAr],[LeaveTypeNameEn],[ChLeaveYear] ,[ChLeavePayroall]) SELECT  [LeaveTypeID],[LeaveTypeNameAr],[LeaveTypeNameEn],[ChLeaveYear] ,[ChLeavePayroall] FROM " & DBO & ".dbo.LeaveType"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.MainAccCompanyHR  ([AccountID],[AccountValue] ,[NameValue],[NameValueEng] ,[TypeIn]) SELECT [AccountID],[AccountValue] ,[NameValue],[NameValueEng] ,[TypeIn]  FROM " & DBO & ".dbo.MainAccCompanyHR"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Professions  ([IDProfessions],[NameProfessionsA],[NameProfessionsE]) SELECT  [IDProfessions],[NameProfessionsA],[NameProfessionsE] FROM " & DBO & ".dbo.Professions"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PrintContract  ([ContrectText],[Type]) SELECT [ContrectText],[Type]  FROM " & DBO & ".dbo.PrintContract"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Qualifications  ([QualificationID],[QualificationNameA],[QualificationNameE]) SELECT  [QualificationID],[QualificationNameA],[QualificationNameE] FROM " & DBO & ".dbo.Qualifications"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.RecordsCompany  ([RecordNo],[TypeRecord],[PlaceRecord],[Notes],[StratNewDate],[EndNewDate],[StratNewDateG] ,[EndNewDateG]) SELECT [RecordNo],[TypeRecord],[PlaceRecord],[Notes],[StratNewDate],[EndNewDate],[StratNewDateG] ,[EndNewDateG]  FROM " & DBO & ".dbo.RecordsCompany"
            cmd.ExecuteNonQuery()

            ' The HR settings row is copied whole; no date or period in it is adjusted for the new
            ' year.
            cmd.CommandText = "insert into " & DBN & ".dbo.SettingSystemHR  ([CeateBackupExitP],[CreateBackupFDay],[BackupPath],[TypeCalendarNo],[TybeLangeugeNo],[CurrencyName] ,[CurrencyPart],[CurrencyCode],[ShowIcons],[AramConCh] ,[AramConDay],[BranchID]  ,[AramLeaveCh] ,[AramLeaveDay] ,[AramPossPortCh]  ,[AramPossPortDay] ,[AramDocumentCh]  ,[AramDocumentDay],[LeaveYears],[LeaveDays]  ,[BounsYears] ,[BounsDays],[ChkBouns]   ,[ShowSetup]  ,[AramDocumentOhda]    ,[AramOhdCh]   ,[BackupPathDoc],[ChOverTime] ,[ChAbsent] ,[LeaveFiveYear],[BounsFiveYear] ,[PerCom1]  ,[PerEmp1] ,[PerCom2],[PerEmp2],[PrintNameC] ,[OpenPeriodOne]  ,[ClosePeriodOne]  ,[OpenPeriodTwo]   ,[ClosePeriodTwo]    ,[ChTypeAtt]  ,[StatTime]   ,[EndTime]   ,[Att1]    ,[Att2]   ,[Exit1] ,[Exit2],[DayMoType]) SELECT  [CeateBackupExitP],[CreateBackupFDay],[BackupPath],[TypeCalendarNo],[TybeLangeugeNo],[CurrencyName] ,[CurrencyPart],[CurrencyCode],[ShowIcons],[AramConCh] ,[AramConDay],[BranchID]  ,[AramLeaveCh] ,[AramLeaveDay] ,[AramPossPortCh]  ,[AramPossPortDay] ,[AramDocumentCh]  ,[AramDocumentDay],[LeaveYears],[LeaveDays]  ,[BounsYears] ,[BounsDays],[ChkBouns]   ,[ShowSetup]  ,[AramDocumentOhda]    ,[AramOhdCh]   ,[BackupPathDoc],[ChOverTime] ,[ChAbsent] ,[LeaveFiveYear],[BounsFiveYear] ,[PerCom1]  ,[PerEmp1] ,[PerCom2],[PerEmp2],[PrintNameC] ,[OpenPeriodOne]  ,[ClosePeriodOne]  ,[OpenPeriodTwo]   ,[ClosePeriodTwo]    ,[ChTypeAtt]  ,[StatTime]   ,[EndTime]   ,[Att1]    ,[Att2]   ,[Exit1] ,[Exit2],[DayMoType] FROM " & DBO & ".dbo.SettingSystemHR"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Sponsors  ([SNo],[SName],[SPhone],[SFax],[SAddress] ,[SType] ,[RNo],[RNo1]  ,[IussR] ,[IussR1] ,[DateIuss]  ,[DateIuss1] ,[DateExpired] ,[DateExpired1] ,[Notes]) SELECT  [SNo],[SName],[SPhone],[SFax],[SAddress] ,[SType] ,[RNo],[RNo1]  ,[IussR] ,[IussR1] ,[DateIuss]  ,[DateIuss1] ,[DateExpired] ,[DateExpired1] ,[Notes] FROM " & DBO & ".dbo.Sponsors"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.UserDataPermissionHR  ([UserID],[BranchID],[PermssisonString]) SELECT [UserID],[BranchID],[PermssisonString]  FROM " & DBO & ".dbo.UserDataPermissionHR"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.TypeOhda  ([OhdaTypeID],[OhdaTypeNameA],[OhdaTypeNameE]) SELECT [OhdaTypeID],[OhdaTypeNameA],[OhdaTypeNameE]  FROM " & DBO & ".dbo.TypeOhda"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmployeesDetails  ([EmployeeCode],[EmployeeNameA],[EmployeeNameE],[Passwords],[GenderID],[DOBHI],[DOBGR] ,[ReligionID],[BloodType],[Qualification],[Major],[Nationality],[MaritalStatus],[Dependents],[PassportNo],[PassportExpires],[NationalNo],[NationalExpires],[ResidenceNo],[ResidenceExpires],[DrivingLicNo],[DrivingLicExpires],[MedicalInsurance],[MedicalInsExpires],[SocialInsurance],[BankName],[BankAccountNo],[AddressA],[AddressE],[Phone],[Mobile],[Email] ,[SponsorName],[SponsorPhone],[SponsorAddress] ,[BranchID]  ,[DepartmentID] ,[ProfessionsID]  ,[Manager]  ,[HireDate] ,[CategoryID] ,[JobID] ,[PermissionString] ,[Status]  ,[AccID]  ,[EmpImage] ,[AccIDDe] ,[AccIDE],[AccIDO],[ChType],[AccIDL],[TypeEm],[CostCenterID]) SELECT  [EmployeeCode],[EmployeeNameA],[EmployeeNameE],[Passwords],[GenderID],[DOBHI],[DOBGR] ,[ReligionID],[BloodType],[Qualification],[Major],[Nationality],[MaritalStatus],[Dependents],[PassportNo],[PassportExpires],[NationalNo],[NationalExpires],[ResidenceNo],[ResidenceExpires],[DrivingLicNo],[DrivingLicExpires],[MedicalInsurance],[MedicalInsExpires],[SocialInsurance],[BankName],[BankAccountNo],[AddressA],[AddressE],[Phone],[Mobile],[Email] ,[SponsorName],[SponsorPhone],[SponsorAddress] ,[BranchID]  ,[DepartmentID] ,[ProfessionsID]  ,[Manager]  ,[HireDate] ,[CategoryID] ,[JobID] ,[PermissionString] ,[Status]  ,[AccID]  ,[EmpImage] ,[AccIDDe] ,[AccIDE],[AccIDO],[ChType],[AccIDL],[TypeEm],[CostCenterID] FROM " & DBO & ".dbo.EmployeesDetails"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Documents  ([EmployeeCode],[DocumentPath],[DocumentName],[Remarks],[DocumentDate],[DocumentImages],[DocumenLoaction]) SELECT  [EmployeeCode],[DocumentPath],[DocumentName],[Remarks],[DocumentDate],[DocumentImages],[DocumenLoaction] FROM " & DBO & ".dbo.Documents"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.ContractStatus  ([ContractStatusID] ,[ContractStatusNameA]  ,[ContractStatusNameE]) SELECT  [ContractStatusID] ,[ContractStatusNameA]  ,[ContractStatusNameE] FROM " & DBO & ".dbo.ContractStatus"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmployeeCosting  ([ContractID],[EmployeeCode],[TypeDocument],[DateType],[AmountMonth],[AmountMonthDay],[DateYear]) SELECT  [ContractID],[EmployeeCode],[TypeDocument],[DateType],[AmountMonth],[AmountMonthDay],[DateYear]  FROM " & DBO & ".dbo.EmployeeCosting"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmpLang  ([EmployeeCode],[LanguageID],[LangSkillLevelID],[LangYearsOfExperience],[LangLastUsed]) SELECT [EmployeeCode],[LanguageID],[LangSkillLevelID],[LangYearsOfExperience],[LangLastUsed]  FROM " & DBO & ".dbo.EmpLang"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.AttendanceEmployessPeriod ([FromTime],[ToTime],[Hourse],[EmployeeCode],[PeriodNo],[DepartmentID],[Notes],[DateInsert],[TimeInsert],[TypePeriod],[TypeAtten],[AveLeat],[MuLeat]) SELECT [FromTime],[ToTime],[Hourse],[EmployeeCode],[PeriodNo],[DepartmentID],[Notes],[DateInsert],[TimeInsert],[TypePeriod],[TypeAtten],[AveLeat],[MuLeat] FROM " & DBO & ".dbo.AttendanceEmployessPeriod"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.AbsenceOrder ([EmployeeCode],[AbsenceOrderStartDate],[AbsenceAmount],[Note],[ReDate],[AbsenceOrderEndDate],[CountAbsentNo],[TypeID]) Select [EmployeeCode],[AbsenceOrderStartDate],[AbsenceAmount],[Note],[ReDate],[AbsenceOrderEndDate],[CountAbsentNo],[TypeID] FROM " & DBO & ".dbo.AbsenceOrder"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.AdministrativeDecisions ([EmployeeCode] ,[DecisionsIss] ,[DecisionsAll],[DecisionsDate]) Select [EmployeeCode] ,[DecisionsIss] ,[DecisionsAll],[DecisionsDate]  from " & DBO & ".dbo.AdministrativeDecisions"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.BonusOrder  ([BonusOrderNo],[EmployeeCode],[BonusOrderDate],[BonusType],[BonusAmount],[Note],[AddBounsDate],[AccFundID],[ChekAdd],[Done]) SELECT [BonusOrderNo],[EmployeeCode],[BonusOrderDate],[BonusType],[BonusAmount],[Note],[AddBounsDate],[AccFundID],[ChekAdd],[Done]  FROM " & DBO & ".dbo.BonusOrder"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Contracts  ([ContractID],[EmployeeCode],[ContractType],[ContractStatusID],[ContractStart],[ContractEnd],[WorkingDays],[WorkingHours],[NoOfVacationDay],[NoOfTicket],[PayType],[BasicSalary] ,[HousingAllow],[TransAllow] ,[HealthInsurance] ,[OtherAllow] ,[TicketAmount] ,[Net] ,[SocialnsuranceAmount]) SELECT  [ContractID],[EmployeeCode],[ContractType],[ContractStatusID],[ContractStart],[ContractEnd],[WorkingDays],[WorkingHours],[NoOfVacationDay],[NoOfTicket],[PayType],[BasicSalary] ,[HousingAllow],[TransAllow] ,[HealthInsurance] ,[OtherAllow] ,[TicketAmount] ,[Net] ,[SocialnsuranceAmount]  FROM " & DBO & ".dbo.Contracts"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Deduction  ([DisOrderNo] ,[EmployeeCode],[DisOrderDate],[FromMonth],[InstallmentAmount] ,[Note],[InstallmentIn] ,[ChPaymentSalar] ,[Done]   ,[DeductionType]) SELECT [DisOrderNo] ,[EmployeeCode],[DisOrderDate],[FromMonth],[InstallmentAmount] ,[Note],[InstallmentIn] ,[ChPaymentSalar] ,[Done]   ,[DeductionType]  FROM " & DBO & ".dbo.Deduction"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.DeductionDetails  ([EmployeeCode],[FromMonth],[InstallmentAmount],[PaymentAm],[RemainAm],[IDDis]) SELECT [EmployeeCode],[FromMonth],[InstallmentAmount],[PaymentAm],[RemainAm],[IDDis]  FROM " & DBO & ".dbo.DeductionDetails"
            cmd.ExecuteNonQuery()


            cmd.CommandText = "insert into " & DBN & ".dbo.DeductionOrder  ([DeductionOrderNo] ,[EmployeeCode]  ,[DeductionOrderDate] ,[DeductionType]  ,[DeductionAmount]  ,[Note]  ,[DeductionForDate]) SELECT [DeductionOrderNo] ,[EmployeeCode]  ,[DeductionOrderDate] ,[DeductionType]  ,[DeductionAmount]  ,[Note]  ,[DeductionForDate]  FROM " & DBO & ".dbo.DeductionOrder"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmployeesDetailsFamily  ([EmployeeCode],[EmployeeNameA],[EmployeeNameE] ,[Passwords] ,[GenderID],[DOBHI] ,[DOBGR] ,[ReligionID] ,[BloodType] ,[Qualification] ,[FamilyEmp] ,[Nationality] ,[MaritalStatus]   ,[Dependents] ,[PassportNo],[PassportExpires] ,[PassportStart] ,[PassportPlace] ,[IdntityNo] ,[IdntityExpires] ,[IdntityStart] ,[IdntityPlace]  ,[Mobile] ,[Email],[BranchID]  ,[Status]) SELECT [EmployeeCode],[EmployeeNameA],[EmployeeNameE] ,[Passwords] ,[GenderID],[DOBHI] ,[DOBGR] ,[ReligionID] ,[BloodType] ,[Qualification] ,[FamilyEmp] ,[Nationality] ,[MaritalStatus]   ,[Dependents] ,[PassportNo],[PassportExpires] ,[PassportStart] ,[PassportPlace] ,[IdntityNo] ,[IdntityExpires] ,[IdntityStart] ,[IdntityPlace]  ,[Mobile] ,[Email],[BranchID]  ,[Status]  FROM " & DBO & ".dbo.EmployeesDetailsFamily"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EmployessPeriod  ([PeriodID],[FromTime],[ToTime] ,[Hourse] ,[EmployeeCode] ,[PeriodNo]  ,[HourseAll]  ,[AveBouns]  ,[AveAbsen]  ,[AveLeat] ,[MuLeat] ,[FromTime24] ,[ToTime24] ,[minutes] ,[DayID]) SELECT [PeriodID],[FromTime],[ToTime] ,[Hourse] ,[EmployeeCode] ,[PeriodNo]  ,[HourseAll]  ,[AveBouns]  ,[AveAbsen]  ,[AveLeat] ,[MuLeat] ,[FromTime24] ,[ToTime24] ,[minutes] ,[DayID]  FROM " & DBO & ".dbo.EmployessPeriod"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.EvaluationEmployees  ([PerID],[EvaluationID],[EmpDegree],[PerDate],[EmployeeCode],[ManagerCode],[InstallType] ,[NotesDep],[NotesManager]) SELECT  [PerID],[EvaluationID],[EmpDegree],[PerDate],[EmployeeCode],[ManagerCode],[InstallType] ,[NotesDep],[NotesManager] FROM " & DBO & ".dbo.EvaluationEmployees"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Experience  ([EmployeeCode],[StartDate] ,[EndDate],[WorkInCompany],[CompanyName],[ExitCompany],[BasicSalary],[JobDiscription] ,[CityID] ,[CountryID] ,[DepartmentID]) SELECT [EmployeeCode],[StartDate] ,[EndDate],[WorkInCompany],[CompanyName],[ExitCompany],[BasicSalary],[JobDiscription] ,[CityID] ,[CountryID] ,[DepartmentID]  FROM " & DBO & ".dbo.Experience"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.InstallmentMonthly  ([MonthDate],[EmployeeCode] ,[Posted],[PaymentAmount],[RemainPa] ,[InstallAmount] ,[OrderID]) SELECT  [MonthDate],[EmployeeCode] ,[Posted],[PaymentAmount],[RemainPa] ,[InstallAmount] ,[OrderID] FROM " & DBO & ".dbo.InstallmentMonthly"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.LeaveOrder  ([LeaveOrderNo],[EmployeeCode],[LeaveOrderDate],[TypeLeaveID],[LeaveStart],[LeaveEnd],[LAddress],[Mobile],[Note],[LeaveDone],[CountDayLeave],[RetLeaveDone],[ReDate],[ChPayment],[TypePaymentID],[Amount],[DateAddPayment],[CountDayLeaveWork]) SELECT  [LeaveOrderNo],[EmployeeCode],[LeaveOrderDate],[TypeLeaveID],[LeaveStart],[LeaveEnd],[LAddress],[Mobile],[Note],[LeaveDone],[CountDayLeave],[RetLeaveDone],[ReDate],[ChPayment],[TypePaymentID],[Amount],[DateAddPayment],[CountDayLeaveWork] FROM " & DBO & ".dbo.LeaveOrder"
            cmd.ExecuteNonQuery()


            cmd.CommandText = "insert into " & DBN & ".dbo.Loans  ([LoanOrderNo] ,[EmployeeCode],[LoanOrderDate],[FromMonth],[InstallmentAmount] ,[Note],[InstallmentIn],[ChPaymentSalar],[Done],[AccFundID],[LoansDone]) SELECT  [LoanOrderNo] ,[EmployeeCode],[LoanOrderDate],[FromMonth],[InstallmentAmount] ,[Note],[InstallmentIn],[ChPaymentSalar],[Done],[AccFundID],[LoansDone] FROM " & DBO & ".dbo.Loans"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.LoansDetails  ([EmployeeCode] ,[FromMonth] ,[InstallmentAmount] ,[PaymentAm]  ,[RemainAm] ,[IDLoan]) SELECT  [EmployeeCode] ,[FromMonth] ,[InstallmentAmount] ,[PaymentAm]  ,[RemainAm] ,[IDLoan] FROM " & DBO & ".dbo.LoansDetails"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.LoansForms  ([LoanOrderNo],[EmployeeCode] ,[LoanOrderDate] ,[FromMonth] ,[InstallmentAmount]   ,[Note] ,[InstallmentIn]  ,[Done]) SELECT [LoanOrderNo],[EmployeeCode] ,[LoanOrderDate] ,[FromMonth] ,[InstallmentAmount]   ,[Note] ,[InstallmentIn]  ,[Done]  FROM " & DBO & ".dbo.LoansForms"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.OhdaOrder  ([OhdaOrderNo],[EmployeeCode],[OhdaOrderDate],[TypeOhdaID],[OhdaNo],[OhdaAmount],[Notes] ,[RetOhdaDone],[ReDate] ,[Done],[AccFundID]) SELECT [OhdaOrderNo],[EmployeeCode],[OhdaOrderDate],[TypeOhdaID],[OhdaNo],[OhdaAmount],[Notes] ,[RetOhdaDone],[ReDate] ,[Done],[AccFundID]  FROM " & DBO & ".dbo.OhdaOrder"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.OpenBalanceLeave  ([EmployeeCode],[OpenLeave],[Notes]) SELECT  [EmployeeCode],[OpenLeave],[Notes] FROM " & DBO & ".dbo.OpenBalanceLeave"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.OverTimeOrder  ([OverTimeOrderNo],[EmployeeCode],[OverTimeOrderDate],[TotalOverHourse],[OverTimeAmount],[Note],[AddOverDate] ,[ChekAdd]  ,[Done] ,[AccFundID]) SELECT  [OverTimeOrderNo],[EmployeeCode],[OverTimeOrderDate],[TotalOverHourse],[OverTimeAmount],[Note],[AddOverDate] ,[ChekAdd]  ,[Done] ,[AccFundID] FROM " & DBO & ".dbo.OverTimeOrder"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PassportData  ([PassportNo],[EmployeeCode],[IssuPassportDate],[IssuCountry],[Notes],[TypeID],[StratNewDate] ,[EndNewDate] ,[Period] ,[StratNewDateG]  ,[EndNewDateG]  ,[AmountVist] ,[AmountRenwal]) SELECT  [PassportNo],[EmployeeCode],[IssuPassportDate],[IssuCountry],[Notes],[TypeID],[StratNewDate] ,[EndNewDate] ,[Period] ,[StratNewDateG]  ,[EndNewDateG]  ,[AmountVist] ,[AmountRenwal] FROM " & DBO & ".dbo.PassportData"
            cmd.ExecuteNonQuery()

            ' Payroll history is copied in full, not only the rows of the year being closed.
            cmd.CommandText = "insert into " & DBN & ".dbo.PayRoll  ([EmployeeCode],[PayRollDate],[BasicSalary],[HousingAllow] ,[TransAllow] ,[BonusAmount] ,[TotalOverTime] ,[TotalDeduction]   ,[Loan]    ,[TotalPay]  ,[TotalOverTimeHours]   ,[TotalDeductionDay]    ,[PaymentType] ,[CheckNo] ,[CheckDate]  ,[BankID] ,[Notes]  ,[OtherAllow]      ,[HealthInsurance]  ,[AbesnAmount] ,[Done] ,[PaySales],[OpenBalance]   ,[Socialinsurance],[AllowanceLeave],[AllowanceLeaveNo],[WorkDayNo]) SELECT [EmployeeCode],[PayRollDate],[BasicSalary],[HousingAllow] ,[TransAllow] ,[BonusAmount] ,[TotalOverTime] ,[TotalDeduction]   ,[Loan]    ,[TotalPay]  ,[TotalOverTimeHours]   ,[TotalDeductionDay]    ,[PaymentType] ,[CheckNo] ,[CheckDate]  ,[BankID] ,[Notes]  ,[OtherAllow]      ,[HealthInsurance]  ,[AbesnAmount] ,[Done] ,[PaySales],[OpenBalance]   ,[Socialinsurance],[AllowanceLeave],[AllowanceLeaveNo],[WorkDayNo]  FROM " & DBO & ".dbo.PayRoll"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PeriodsAttan  ([FromTime],[ToTime] ,[Hourse],[ChPeriod],[AveLeat]   ,[MuLeat] ,[minutes]) SELECT  [FromTime],[ToTime] ,[Hourse],[ChPeriod],[AveLeat]   ,[MuLeat] ,[minutes] FROM " & DBO & ".dbo.PeriodsAttan"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PermissionExit  ([PermissionOrderNo],[EmployeeCode],[PermissionOrderDate],[FromTime] ,[ToTime]  ,[Note]  ,[PermissionType] ,[NoMinutes]   ,[PermissionDone]) SELECT  [PermissionOrderNo],[EmployeeCode],[PermissionOrderDate],[FromTime] ,[ToTime]  ,[Note]  ,[PermissionType] ,[NoMinutes]   ,[PermissionDone] FROM " & DBO & ".dbo.PermissionExit"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PromotionJob  ([OrderNo] ,[EmployeeCode] ,[OrderDate]  ,[DepartmentID]   ,[Manager]  ,[CategoryID]    ,[JobID]  ,[IDJobOld]) SELECT  [OrderNo] ,[EmployeeCode] ,[OrderDate]  ,[DepartmentID]   ,[Manager]  ,[CategoryID]    ,[JobID]  ,[IDJobOld] FROM " & DBO & ".dbo.PromotionJob"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.PromotionSalary  ([EmployeeCode],[OrderNo],[OrderDate] ,[WorkingDays] ,[WorkingHours]  ,[NoOfVacationDay]   ,[NoOfTicket] ,[PayType] ,[BasicSalary] ,[HousingAllow]  ,[TransAllow] ,[HealthInsurance] ,[OtherAllow]  ,[TicketAmount] ,[Net]  ,[ContractNo]  ,[SocialnsuranceAmount]) SELECT [EmployeeCode],[OrderNo],[OrderDate] ,[WorkingDays] ,[WorkingHours]  ,[NoOfVacationDay]   ,[NoOfTicket] ,[PayType] ,[BasicSalary] ,[HousingAllow]  ,[TransAllow] ,[HealthInsurance] ,[OtherAllow]  ,[TicketAmount] ,[Net]  ,[ContractNo]  ,[SocialnsuranceAmount]  FROM " & DBO & ".dbo.PromotionSalary"
            cmd.ExecuteNonQuery()


            cmd.CommandText = "insert into " & DBN & ".dbo.SettlementEmp  ([EmployeeCode] ,[SettDate],[BasicSalary],[HousingAllow],[TransAllow],[BonusAmount],[TotalOverTime],[TotalDeduction],[Loan],[TotalPay],[TotalOverTimeHours],[TotalDeductionDay],[PaymentType],[CheckNo],[CheckDate],[BankID],[Notes] ,[OtherAllow],[HealthInsurance] ,[AbesnAmount] ,[Done] ,[OpenBalance],[SetAmount] ,[SetLeveAmount] ,[TickAmount]  ,[HospAmount]  ,[DayNoLe] ,[DayNoRemain] ,[DayS] ,[TypeSett] ,[SettNo] ,[DateStartLeave] ,[DaysLeave] ,[DateStartSett],[DaysSett],[PeriodNote],[AmountOther],[Socialinsurance]) SELECT  [EmployeeCode] ,[SettDate],[BasicSalary],[HousingAllow],[TransAllow],[BonusAmount],[TotalOverTime],[TotalDeduction],[Loan],[TotalPay],[TotalOverTimeHours],[TotalDeductionDay],[PaymentType],[CheckNo],[CheckDate],[BankID],[Notes] ,[OtherAllow],[HealthInsurance] ,[AbesnAmount] ,[Done] ,[OpenBalance],[SetAmount] ,[SetLeveAmount] ,[TickAmount]  ,[HospAmount]  ,[DayNoLe] ,[DayNoRemain] ,[DayS] ,[TypeSett] ,[SettNo] ,[DateStartLeave] ,[DaysLeave] ,[DateStartSett],[DaysSett],[PeriodNote],[AmountOther],[Socialinsurance] FROM " & DBO & ".dbo.SettlementEmp"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Skills  ([EmployeeCode],[Skill] ,[SkillLevelID],[YearsOfExperience] ,[LastUsed]) SELECT  [EmployeeCode],[Skill] ,[SkillLevelID],[YearsOfExperience] ,[LastUsed] FROM " & DBO & ".dbo.Skills"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.SocialnsuranceAmount  ([ID],[EmployeeCode],[ContractType],[ContractStatusID],[ContractStart],[ContractEnd],[WorkingDays],[WorkingHours],[NoOfVacationDay] ,[NoOfTicket] ,[PayType] ,[BasicSalary],[HousingAllow],[TransAllow] ,[HealthInsurance] ,[OtherAllow]  ,[TicketAmount],[Net] ,[SocialnsuranceAmount]) SELECT  [ID],[EmployeeCode],[ContractType],[ContractStatusID],[ContractStart],[ContractEnd],[WorkingDays],[WorkingHours],[NoOfVacationDay] ,[NoOfTicket] ,[PayType] ,[BasicSalary],[HousingAllow],[TransAllow] ,[HealthInsurance] ,[OtherAllow]  ,[TicketAmount],[Net] ,[SocialnsuranceAmount] FROM " & DBO & ".dbo.SocialnsuranceAmount"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Tickets  ([TicOrderNo],[EmployeeCode] ,[TicOrderDate] ,[LAddress]  ,[TicNo]   ,[Note]   ,[TicAmount],[Done]) SELECT  [TicOrderNo],[EmployeeCode] ,[TicOrderDate] ,[LAddress]  ,[TicNo]   ,[Note]   ,[TicAmount],[Done] FROM " & DBO & ".dbo.Tickets"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.Training  ([EmployeeCode],[StartDate],[EndDate],[WorkInCompany],[TrainName],[TrainDiscription] ,[CityID] ,[CountryID]) SELECT  [EmployeeCode],[StartDate],[EndDate],[WorkInCompany],[TrainName],[TrainDiscription] ,[CityID] ,[CountryID] FROM " & DBO & ".dbo.Training"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "insert into " & DBN & ".dbo.CarsData  (NoID,EmployeeCode,LicenseDate,PlantNo,SturchNo,TypeCar,ColorCar,ModelCar,Owner,StratFDate,EndFDate,StratFDateG,EndFDateG,InsAmount,InsCompany,StratIDate,EndIDate,StratIDateG,EndIDateG) SELECT  NoID,EmployeeCode,LicenseDate,PlantNo,SturchNo,TypeCar,ColorCar,ModelCar,Owner,StratFDate,EndFDate,StratFDateG,EndFDateG,InsAmount,InsCompany,StratIDate,EndIDate,StratIDateG,EndIDateG FROM " & DBO & ".dbo.CarsData"
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' As in TransferData, only the message is logged, and CloseYear continues with
            ' TransferProfit.
            Clsmain.WriteDebug(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Passes the application name, the key "NameDB" and the unquoted DBN to
    ''' Clsmain.SetCommCurrentUserVar. CloseYear calls it only after all copies and the archive
    ''' step.
    ''' </summary>
    Public Sub SetDataBasNew()
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "NameDB", DBN)
    End Sub
    ''' <summary>
    ''' Builds a fresh database named after PathBackup and runs the full schema script from the
    ''' startup folder against it, batch by batch. When the script file is missing nothing happens,
    ''' not even the database creation.
    ''' </summary>
    Public Sub Script()
        If System.IO.File.Exists(Application.StartupPath & "\ScriptBraterixAccounting.sql") Then
            CreateDatabase()
            Dim Script2 As String = Application.StartupPath & "\ScriptBraterixAccounting.sql"
            ' Runs against DBN, which GETDTBAS set from the same PathBackup that CreateDatabase
            ' used, so both steps refer to one database.
            Execute_SqlScript(Script2, DBN)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Same as Script but with the open-year script file. CloseYear relies on it to create the new
    ''' database and its tables before any copying.
    ''' </summary>
    Public Sub ScriptOpen()
        If System.IO.File.Exists(Application.StartupPath & "\ScriptBraterixAccountingOpen.sql") Then
            CreateDatabase()
            Dim Script2 As String = Application.StartupPath & "\ScriptBraterixAccountingOpen.sql"
            Execute_SqlScript(Script2, DBN)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Runs the update script against the current database, DBName, without creating anything. This
    ''' is the "M" job.
    ''' </summary>
    Public Sub UpdateDataBasice()
        If System.IO.File.Exists(Application.StartupPath & "\ScriptBraterixAccountingUpdate.sql") Then
            Dim Script2 As String = Application.StartupPath & "\ScriptBraterixAccountingUpdate.sql"
            Execute_SqlScript(Script2, DBName)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Runs the open-update script against the new database, DBN, as the last step before CloseYear
    ''' restarts the application.
    ''' </summary>
    Public Sub UpdateDataBasiceClose()
        If System.IO.File.Exists(Application.StartupPath & "\ScriptBraterixAccountingUpdateOpen.sql") Then
            Dim Script2 As String = Application.StartupPath & "\ScriptBraterixAccountingUpdateOpen.sql"
            Execute_SqlScript(Script2, DBN)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Runs a script file against the named database. It splits the file on lines consisting
    ''' exactly of GO and executes each batch as its own command on one connection. The connection
    ''' uses Windows authentication when AppTyp is 0 and the remote login when it is 1. It is opened
    ''' before the Try, so an open failure propagates to the caller.
    ''' </summary>
    Private Sub Execute_SqlScript(fileName As String, database As String)
        Dim reader As System.IO.StreamReader = Nothing
        Dim strSQL As System.Text.StringBuilder = Nothing
        Dim line As String = ""
        Dim conString As String = ""
        Dim conn As New SqlConnection
        If AppTyp = 0 Then
            conString = "Data Source=" + DbPath + ";Initial Catalog=" + database + ";Integrated Security=SSPI;"
        ElseIf AppTyp = 1 Then
            conString = "Data Source=" + DbPath + ";Initial Catalog=" + database + ";User ID=" + UserIdRemote + ";Password=" + UserPasswordRemote + ";connect Timeout=2000;"
        End If
        conn = New SqlConnection(conString)

        conn.Open()

        Try
            reader = New System.IO.StreamReader(fileName)
            Do
                strSQL = New System.Text.StringBuilder
                Do
                    line = reader.ReadLine
                    ' A line counts as a separator only when it equals "GO" exactly, so "go" or
                    ' "GO " with a trailing space is sent to the server inside the batch. Each
                    ' line is prefixed with a newline, which keeps statements on separate lines.
                    If line = "GO" Or line Is Nothing Then Exit Do
                    strSQL.Append(vbNewLine & line)
                Loop

                ' Reaching the end of the file leaves the loop before executing, so only batches
                ' followed by a GO line run. A script file must therefore end its last batch with
                ' GO.
                If line Is Nothing Then Exit Do

                Dim myCommand As New SqlCommand(strSQL.ToString, conn)
                Try
                    ' A failing batch is skipped without notice and the next batch still runs, so
                    ' a script can be partly applied.
                    myCommand.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Loop While line IsNot Nothing
            If Not reader Is Nothing Then reader.Close()
            ' FileSystem.Reset closes any files opened through the Visual Basic FileOpen
            ' functions. The StreamReader has already been closed on the line above.
            FileSystem.Reset()
        Catch ex As Exception
            ' Errors while reading the file are shown with their full exception text, and the
            ' method then returns normally.
            MsgBox(ex.ToString, , "SQL Exception Error")
        End Try
    End Sub

End Class
