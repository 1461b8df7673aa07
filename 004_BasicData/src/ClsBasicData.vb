''' <summary>
''' Setvalues copies the caller's connection string, user, branch, year, language, financial,
''' warehouse and demo values into variables declared outside this class, with the warehouse value
''' stored as WarehousePosID.
''' </summary>
Public Class ClsBasicData
    Public Sub Setvalues(ConStringR As String, UserIDR As String, BranchIDR As String, FYearR As String, currentLanguageR As String, FinancialIDR As String, WarehouseIDR As String, DemoR As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FYear = FYearR
        currentLanguage = currentLanguageR
        FinancialID = FinancialIDR
        WarehousePosID = WarehouseIDR
        Demo = DemoR
    End Sub
End Class
