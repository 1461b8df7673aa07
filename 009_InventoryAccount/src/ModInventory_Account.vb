Imports System.Data.SqlClient
''' <summary>
''' The program's shared state: where the database is, who logged in and which branch, year and
''' points of sale they work with. FrmLogin fills it and hands it on to every part's Setvalues.
''' </summary>
Module ModInventory_Account
    Public SqlConstring As String = ""
    Public DbPath As String = ""
    Public DBName As String = ""
    Public AppTyp As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
    Public UserLoginID As String
    Public BranchID As String
    Public FinicailID As String
    Public FYear As Boolean = False
    Public BeginDateYearG As String
    Public EndDateYearG As String
    Public currentLanguage As String
    Public PermissionString As String = ""
    Public SalesmanPosID As String = "0"
    Public CostCenterPosID As String = "0"
    Public WarehousePosID As String = "0"
    Public CashierPosID As String = "0"
    Public BranchFromPosID As String = "0"
    Public WarehouseFromPosID As String = "0"
    Public Tdemo As Integer
    ''' <summary>"1" once the user chose to leave, so closing the main window ends the program.</summary>
    Public FClos As String = "0"
    Public TimerClosePro As Integer

    ''' <summary>Reads the server, login type and SQL login that the login window's settings stored.</summary>
    Public Sub SetDbPath()
        Dim Clsmain As New Classes.ClsClasses
        DbPath = CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "DataPath")) & ""
        AppTyp = Val(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "AppTyp")))
        UserIdRemote = CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "UserName")) & ""
        UserPasswordRemote = Classes.ClsEncr_Descr.Decrypt(CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "UserPassword")))
    End Sub

    ''' <summary>Builds the connection string of the chosen database from the stored settings.</summary>
    Public Sub SqlMainconstring()
        Dim Clsmain As New Classes.ClsClasses
        SetDbPath()
        DBName = CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "NameDB")) & ""
        Dim Builder As New SqlConnectionStringBuilder With {.DataSource = DbPath, .InitialCatalog = DBName}
        If AppTyp = "0" Then
            Builder.IntegratedSecurity = True
        Else
            Builder.UserID = UserIdRemote
            Builder.Password = UserPasswordRemote
        End If
        SqlConstring = Builder.ConnectionString
    End Sub

    Public Function WriteToRegistry(ByVal ParentKeyHive As Microsoft.Win32.RegistryHive, ByVal SubKeyName As String, ByVal ValueName As String, ByVal Value As Object) As Boolean
        Return New Classes.ClsClasses().WriteToRegistry(ParentKeyHive, SubKeyName, ValueName, Value)
    End Function
End Module
