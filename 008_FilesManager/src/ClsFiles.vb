Public Class ClsFiles
    ''' <summary>
    ''' Each call overwrites all the session values, so pass every one again even to change one.
    ''' </summary>
    Public Sub Setvalues(ConStringR As String, UserIDR As String, BranchIDR As String, FinancialIDR As String, FYearR As Boolean, currentLanguageR As String, DBNameR As String, DbPathR As String, AppTypR As String, UserIdRemoteR As String, UserPasswordRemoteR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        DBName = DBNameR
        DbPath = DbPathR
        AppTyp = AppTypR
        UserIdRemote = UserIdRemoteR
        UserPasswordRemote = UserPasswordRemoteR
    End Sub
End Class
