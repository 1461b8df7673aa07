Module ModFiles
    ''' <summary>
    ''' The session values that the program hands on through ClsFiles.Setvalues once the user logged
    ''' in (or before a new database is made from the login window).
    ''' </summary>
    Public SqlConstring As String = ""
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public FYear As Boolean = False
    Public currentLanguage As String
    Public DBName As String = ""
    Public DbPath As String = ""
    Public AppTyp As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
End Module
