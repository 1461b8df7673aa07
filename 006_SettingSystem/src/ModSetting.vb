Module ModSetting


    Public UserLoginID As String
    Public BranchID As String
    Public PermissionString As String = ""
    Public FYear As Boolean = False
    ''' <summary>
    ''' Connection string for every read, save and delete in FrmWhatsAppSetting; it must be set
    ''' before that form loads.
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


End Module
