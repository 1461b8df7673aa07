Public Class ClsSetting
    ''' <summary>
    ''' Each call overwrites all the session values, so pass every one again even to change one.
    ''' </summary>
    Public Sub Setvalues(ConStringR As String, UserIDR As String, BranchIDR As String, FYearR As Boolean, currentLanguageR As String, FinancialIDR As String, DBNameR As String, DbPathR As String, AppTypR As String, UserIdRemoteR As String, UserPasswordRemoteR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        FinancialID = FinancialIDR
        DBName = DBNameR
        DbPath = DbPathR
        AppTyp = AppTypR
        UserIdRemote = UserIdRemoteR
        UserPasswordRemote = UserPasswordRemoteR
    End Sub
End Class
