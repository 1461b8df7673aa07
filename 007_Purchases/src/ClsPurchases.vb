''' <summary>
''' Entry point of the purchases part: the program's login screen hands the session values over
''' once, and every purchase screen and report then reads them from ModPurchasesvb.
''' </summary>
Public Class ClsPurchases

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
        ModPurchasesvb.SqlConstring = ConStringR
        ModPurchasesvb.UserLoginID = UserIDR
        ModPurchasesvb.BranchID = BranchIDR
        ModPurchasesvb.FinancialID = FinancialIDR
        ModPurchasesvb.FYear = CBool(FYearR)
        ModPurchasesvb.currentLanguage = currentLanguageR
        ModPurchasesvb.UserNameEnter = UserNameEnterR
        ModPurchasesvb.SalesmanPosID = SalesmanIDR
        ModPurchasesvb.CostCenterPosID = CostCenterIDR
        ModPurchasesvb.WarehousePosID = WarehouseIDR
        ModPurchasesvb.CashierPosID = CashierIDR
        ModPurchasesvb.Demo = DemoR
        ModPurchasesvb.BranchCodeNo = BraCode
    End Sub

End Class
