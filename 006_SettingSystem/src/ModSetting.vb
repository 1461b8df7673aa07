''' <summary>
''' Holds process-wide state such as the logged-in user, branch, connection string and language,
''' which is set elsewhere and read across the program. It also offers thin routines that forward to
''' one shared Classes.ClsClasses instance.
''' </summary>
Module ModSetting


    Public UserLoginID As String
    Public BranchID As String
    Public PermissionString As String = ""
    Public FYear As Boolean = False
    ''' <summary>
    ''' Connection string that FrmWhatsAppSetting uses for every query. It must be set before that
    ''' form loads.
    ''' </summary>
    Public SqlConstring As String
    Public CurrName As String = ""
    Public PartCurr As String = ""
    Public DBName As String = ""
    Public AccNoR As String
    Public DbPath As String = ""
    Public currentLanguage As String
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
    Public FinancialID As String
    Public AppTyp As String = ""

    ''' <summary>
    ''' Created once with the module and used by every forwarding routine below.
    ''' </summary>
    Private ReadOnly ClsModule As New Classes.ClsClasses

    Function GetMsg(ByVal Msg As String) As String
        Return ClsModule.GetMsg(Msg)
    End Function
    Function GetApplicationName() As String
        Return ClsModule.GetApplicationName()
    End Function
    Sub SetCommCurrentUserVar(ByVal RegKey As String, ByVal VarName As String, ByVal datapath As String)
        ClsModule.SetCommCurrentUserVar(RegKey, VarName, datapath)
    End Sub
    Function MaxAccount(ByVal Sql As String) As Object
        Return ClsModule.MaxAccount(Sql)
    End Function
    ''' <summary>The report period that the report screens open on (Classes' GetSetting("D")).</summary>
    Sub SaveSetting(ByVal No As String)
        ClsModule.SaveSetting(No)
    End Sub

End Module
