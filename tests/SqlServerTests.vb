' Creates a uniquely named database through a connection with no catalog, using the port, login
' and password read from a settings file, and loads a table, a procedure and a view into it as
' setup batches. Each test then sends statements either through Run, which returns the affected
' row count, or through Table, which returns a filled DataTable. Both take parameters as
' alternating name and value arguments and open their own connection on the test database. All
' tests share the UsersData table, and teardown drops the whole database.
Imports System.Data.SqlClient
Imports System.IO
Imports NUnit.Framework

''' <summary>
''' The program's statements, sent through Mono's SqlClient to the SQL Server stand-in
''' (stubs/SqlServer, started by test.sh) as the program sends them: the login screen's new
''' database and database list, tables and procedures of the setup script, parameters, bit
''' columns, transactions, and the backup and restore screens.
''' </summary>
<TestFixture>
Public Class SqlServerTests
    Private Server As String
    Private Login As String
    Private Password As String
    Private Db As String

    <OneTimeSetUp>
    Public Sub StartDatabase()
        Dim settings = Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "sqlserver", "SqlServer.settings")
        Dim v As New Dictionary(Of String, String)
        For Each line In File.ReadAllLines(settings)
            ' A line counts only if it holds "=" and does not start with "#". The key is the text
            ' before the first "=" and the value is everything after it, so "Password=a=b" gives
            ' Password → "a=b". A repeated key keeps its last value.
            If line.Contains("=") AndAlso Not line.StartsWith("#") Then v(line.Split("="c)(0)) = line.Substring(line.IndexOf("="c) + 1)
        Next
        ' SqlClient reads "host,port" as a TCP port on that host.
        Server = "127.0.0.1," & v("Port")
        Login = v("Login")
        Password = v("Password")
        ' The eight hex characters from a new Guid give the catalog a fresh name on each run, and
        ' keep the name free of LIKE wildcards and characters that need brackets.
        Db = "SqlTest" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' FrmProgressBackup.CreateDatabase: no catalog, the SQL login of the settings (AppTyp 1).
        Using con As New SqlConnection("Data Source=" & Server & ";User ID=" & Login & ";Password=" & Password & ";connect Timeout=2000;")
            ' The name is a parameter in the EXISTS check but is spliced into DROP and CREATE,
            ' because T-SQL identifiers cannot be parameters.
            Dim cmd As New SqlCommand("IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = @Name)" & vbNewLine & "DROP DATABASE [" & Db & "]" & vbNewLine & "CREATE DATABASE [" & Db & "]", con)
            cmd.Parameters.AddWithValue("@Name", Db)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' Batches of the setup script, as Execute_SqlScript sends them.
        Run("CREATE TABLE [dbo].[UsersData](" & vbNewLine &
            "	[ID] [int] IDENTITY(1,1) NOT NULL," & vbNewLine &
            "	[UserID] [int] NOT NULL," & vbNewLine &
            "	[UserName] [nvarchar](50) NULL," & vbNewLine &
            "	[NoActive] [bit] NULL CONSTRAINT [DF_UsersData_NoActive] DEFAULT ((0))," & vbNewLine &
            "	[Salary] [money] NULL," & vbNewLine &
            "	[DateGr] [datetime] NULL," & vbNewLine &
            " CONSTRAINT [PK_UsersData] PRIMARY KEY CLUSTERED ([ID] ASC) WITH (PAD_INDEX = OFF, IGNORE_DUP_KEY = OFF) ON [PRIMARY]" & vbNewLine &
            ") ON [PRIMARY]")
        ' Delete_User is used by StoredProcedureIsCalledByName. ViewUsers is used by the
        ' parameters test, which expects a label such as "Admin (7)".
        Run("CREATE PROCEDURE [dbo].[Delete_User] @UserID int AS" & vbNewLine & "BEGIN" & vbNewLine & "SET NOCOUNT ON;" & vbNewLine &
            "DELETE FROM UsersData WHERE UserID = @UserID" & vbNewLine & "END")
        Run("CREATE VIEW [dbo].[ViewUsers] AS SELECT ID, UserName + N' (' + CAST(UserID AS nvarchar) + N')' AS UserLabel, isnull(Salary, 0) AS Salary FROM dbo.UsersData")
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        ' This connection has no catalog, so it is not attached to the database it drops.
        Using con As New SqlConnection("Data Source=" & Server & ";User ID=" & Login & ";Password=" & Password & ";")
            con.Open()
            Call New SqlCommand("DROP DATABASE [" & Db & "]", con).ExecuteNonQuery()
        End Using
    End Sub

    Private ReadOnly Property ConString As String
        Get
            Return "Data Source=" & Server & ";Initial Catalog=" & Db & ";User ID=" & Login & ";Password=" & Password & ";connect Timeout=2000;"
        End Get
    End Property

    ''' <summary>
    ''' Args must come in pairs; an odd count makes args(i + 1) run past the end of the array.
    ''' </summary>
    Private Function Run(sql As String, ParamArray args As Object()) As Integer
        Using con As New SqlConnection(ConString)
            con.Open()
            Dim cmd As New SqlCommand(sql, con)
            For i = 0 To args.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(args(i)), args(i + 1))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Table(sql As String, ParamArray args As Object()) As DataTable
        ' SqlDataAdapter.Fill opens and closes the connection itself, so Table needs no Using
        ' block.
        Dim adp As New SqlDataAdapter(sql, ConString)
        For i = 0 To args.Length - 1 Step 2
            adp.SelectCommand.Parameters.AddWithValue(CStr(args(i)), args(i + 1))
        Next
        Dim ds As New DataSet
        adp.Fill(ds, "T")
        Return ds.Tables("T")
    End Function

    <Test>
    Public Sub LoginScreenListsTheNewDatabase()
        ' FrmLogin.BindDatabaseNames and GETATTACHDATABASENAME.
        Dim names = Table("SELECT name FROM sys.databases d WHERE d.database_id > 4 And HAS_DBACCESS(name) = 1 order by name")
        Assert.That(names.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name"))), Has.Member(Db))
        ' The name is upper-cased, so finding exactly one row shows the server compares names
        ' without regard to case.
        Dim found = Table("Select DISTINCT name from master.dbo.sysdatabases where name Like @Name and has_dbaccess(Name) = 1 ", "@Name", Db.ToUpperInvariant())
        Assert.AreEqual(1, found.Rows.Count, "names compare without case")
    End Sub

    <Test>
    Public Sub ParametersBitColumnsAndFunctionsReadBackAsSqlServerGivesThem()
        Run("Delete from UsersData")
        ' UserID is sent as the string "7" and the server converts it to int, so it reads back as
        ' 7.
        Run("insert into UsersData (UserID, UserName, NoActive, Salary, DateGr) values (@UserID, @UserName, @NoActive, @Salary, @DateGr)",
            "@UserID", "7", "@UserName", "Admin", "@NoActive", False, "@Salary", 1500.5D, "@DateGr", New DateTime(2026, 1, 31))
        Run("insert into UsersData (UserID, UserName, NoActive) values (8, N'Old', 1)")
        ' The bit column is compared with the string 'False', and "ADMIN" matches "Admin" without
        ' regard to case. Row 8 has NoActive = 1 and is left out.
        Dim t = Table("SELECT TOP 1 UserName,UserID,NoActive,Salary,DateGr from  UsersData where NoActive='False' and UserName = @Name", "@Name", "ADMIN")
        Assert.AreEqual(1, t.Rows.Count)
        Assert.AreEqual("Admin", t.Rows(0)("UserName"))
        Assert.AreEqual(7, t.Rows(0)("UserID"))
        Assert.AreEqual(False, t.Rows(0)("NoActive"))
        Assert.AreEqual(1500.5D, t.Rows(0)("Salary"))
        ' Only row 8 has NoActive = 1, and its Salary is NULL. sum gives NULL, isnull turns it
        ' into 0, and count(*) still gives 1.
        Dim f = Table("select isnull(sum(Salary),0) as Total, count(*) as N from UsersData where NoActive = 1")
        Assert.AreEqual(0D, f.Rows(0)("Total"))
        Assert.AreEqual(1, CInt(f.Rows(0)("N")))
        Assert.AreEqual(1, Run("Update UsersData set Salary=@Salary, NoActive='True' where UserID=@UserID", "@Salary", 99.25D, "@UserID", 8))
        Assert.AreEqual(99.25D, Table("select Salary from UsersData where NoActive = 1").Rows(0)("Salary"))

        ' Adding one month to 31 Jan 2026 gives 28 Feb, since the result is clamped to the end of
        ' the month. From 31 Jan to 2 Feb is 2 days. Style 103 formats the date as dd/mm/yyyy.
        Dim d = Table("select dateadd(month, 1, DateGr) as NextMonth, datediff(day, DateGr, '2026-02-02') as Days, convert(nvarchar, DateGr, 103) as Shown, month(DateGr) as M from UsersData where UserID = @ID", "@ID", 7)
        Assert.AreEqual(New DateTime(2026, 2, 28), d.Rows(0)("NextMonth"))
        Assert.AreEqual(2, d.Rows(0)("Days"))
        Assert.AreEqual("31/01/2026", d.Rows(0)("Shown"))
        Assert.AreEqual(1, d.Rows(0)("M"))
        ' The view is named with three parts, database.schema.view.
        Dim v = Table("select UserLabel, Salary from [" & Db & "].dbo.ViewUsers where ID = (select TOP 1 ID from UsersData where UserID = 7)")
        Assert.AreEqual("Admin (7)", v.Rows(0)("UserLabel"))
    End Sub

    <Test>
    Public Sub TransactionRollsBackAndCommits()
        Using con As New SqlConnection(ConString)
            con.Open()
            ' After Rollback, the same command runs again, so cmd.Transaction must be set to the
            ' new transaction first. The count commands carry no transaction because none is open
            ' when they run.
            Dim tr = con.BeginTransaction()
            Dim cmd As New SqlCommand("insert into UsersData (UserID, UserName) values (@UserID, N'Tx')", con, tr)
            cmd.Parameters.AddWithValue("@UserID", 20)
            cmd.ExecuteNonQuery()
            tr.Rollback()
            Assert.AreEqual(0, CInt(New SqlCommand("select count(*) from UsersData where UserID = 20", con).ExecuteScalar()))
            tr = con.BeginTransaction()
            cmd.Transaction = tr
            cmd.ExecuteNonQuery()
            tr.Commit()
            Assert.AreEqual(1, CInt(New SqlCommand("select count(*) from UsersData where UserID = 20", con).ExecuteScalar()))
        End Using
    End Sub

    <Test>
    Public Sub StoredProcedureIsCalledByName()
        Run("insert into UsersData (UserID, UserName) values (30, N'Gone')")
        Using con As New SqlConnection(ConString)
            con.Open()
            ' With CommandType.StoredProcedure, the command text is only the procedure name, and
            ' @UserID is bound as a typed int.
            Dim cmd As New SqlCommand("Delete_User", con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = 30
            cmd.ExecuteNonQuery()
            Assert.AreEqual(0, CInt(New SqlCommand("select count(*) from UsersData where UserID = 30", con).ExecuteScalar()))
        End Using
    End Sub

    <Test>
    Public Sub ErrorsReachTheProgramAsSqlException()
        Dim ex = Assert.Throws(Of SqlException)(Sub() Run("select NoSuchColumn from UsersData"))
        StringAssert.Contains("nosuchcolumn", ex.Message.ToLowerInvariant())
    End Sub

    <Test>
    Public Sub BackupAndRestoreGiveBackTheData()
        Run("insert into UsersData (UserID, UserName) values (40, N'Kept')")
        Dim file = Path.Combine(Path.GetTempPath(), Db & ".bak")
        ' FrmProgressBackup.BtnCeateBackup, then FrmBackupRestor's restore batch.
        Run("BACKUP DATABASE @DbName TO  DISK = @Disk WITH NOFORMAT, NOINIT,  NAME = @SetName, SKIP, NOREWIND, NOUNLOAD,  STATS = 10",
            "@DbName", Db, "@Disk", file, "@SetName", Db & "-Full Database Backup")
        Assert.IsTrue(IO.File.Exists(file))
        Run("delete from UsersData where UserID = 40")
        ' One batch takes the database offline, restores it from the file and brings it back
        ' online. Row 40 was deleted after the backup, so finding it again shows the restore took
        ' effect.
        Run("ALTER DATABASE" & " " & Db & " " & "SET OFFLINE WITH ROLLBACK IMMEDIATE RESTORE DATABASE" & " " & Db & " " & "FROM  DISK = @RestorePath WITH  FILE = 1,  NOUNLOAD,  STATS = 10" & " ALTER DATABASE" & " " & Db & " " & "SET ONLINE ",
            "@RestorePath", file)
        Assert.AreEqual(1, Table("select UserName from UsersData where UserID = 40").Rows.Count)
        IO.File.Delete(file)
    End Sub
End Class
