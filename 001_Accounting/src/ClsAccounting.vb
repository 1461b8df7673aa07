''' <summary>
''' Moves the values the program holds after login into ModAccounting's public fields, one parameter
''' to one field in signature order, so the accounting screens can read them without a reference to
''' this object. The class keeps no state of its own. A screen that runs before Setvalues finds the
''' fields' initial values, which is Nothing for the connection string and the IDs.
''' </summary>
Public Class ClsAccounting
    ''' <summary>
    ''' Hands the login's session values to the accounting screens (ModAccounting); each call
    ''' overwrites all of them.
    ''' </summary>
    Sub Setvalues(ConStringR As String,
                  UserIDR As String,
                  BranchIDR As String,
                  FinancialIDR As String,
                  FYearR As String,
                  currentLanguageR As String,
                  UserNameEnterR As String,
                  SalesmanIDR As String,
                  CostCenterIDR As String,
                  WarehouseIDR As String,
                  CashierIDR As String,
                  DBNameR As String,
                  DbPathR As String,
                  AppTypR As String,
                  UserIdRemoteR As String,
                  UserPasswordRemoteR As String,
                  DemoR As String,
                  BraCode As String)
        ModAccounting.SqlConstring = ConStringR
        ModAccounting.UserLoginID = UserIDR
        ModAccounting.BranchID = BranchIDR
        ModAccounting.FinancialID = FinancialIDR
        ' CBool takes "True" or "False" in any letter case, or a number, where 0 is False. Any
        ' other text throws here, so the fields from this line on keep their old values while the
        ' ones above are already overwritten.
        ModAccounting.FYear = CBool(FYearR)
        ModAccounting.currentLanguage = currentLanguageR
        ModAccounting.UserNameEnter = UserNameEnterR
        ModAccounting.SalesmanPosID = SalesmanIDR
        ModAccounting.CostCenterPosID = CostCenterIDR
        ModAccounting.DBName = DBNameR
        ModAccounting.DbPath = DbPathR
        ModAccounting.AppTyp = AppTypR
        ModAccounting.UserIdRemote = UserIdRemoteR
        ModAccounting.UserPasswordRemote = UserPasswordRemoteR
        ModAccounting.Demo = DemoR
        ModAccounting.BranchCodeNo = BraCode
    End Sub
End Class
