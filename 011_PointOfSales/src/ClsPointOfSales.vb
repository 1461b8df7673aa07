''' <summary>
''' Entry point of the sales part: the program's login screen hands the session values over once,
''' and every sales screen then reads them from ModPointOfSales.
''' </summary>
Public Class ClsPointOfSales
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
                  DemoR As String,
                  BraCode As String)
        SqlConstring = ConStringR
        UserLoginID = UserIDR
        BranchID = BranchIDR
        FinancialID = FinancialIDR
        FYear = CBool(FYearR)
        currentLanguage = currentLanguageR
        UserNameEnter = UserNameEnterR
        SalesmanPosID = SalesmanIDR
        CostCenterPosID = CostCenterIDR
        WarehousePosID = WarehouseIDR
        CashierPosID = CashierIDR
        Demo = DemoR
        BranchCodeNo = BraCode
    End Sub
End Class
