' Copies one caller's session settings into the shared ModInventory module, so any later code
' reading those module fields sees them. There is a single shared copy, so each call replaces the
' previous caller's values.
Imports Microsoft.VisualBasic.Logging
Imports BasicData
Imports Accounting
Imports Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class ClsInventory

    ''' <summary>
    ''' Takes every setting as a string and assigns each one to its ModInventory field in order.
    ''' Only the financial-year flag is converted.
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
                  BranchFromIDR As String,
                  WarehouseFromIDR As String,
                  BraCode As String)
        ModInventory.SqlConstring = ConStringR
        ModInventory.UserLoginID = UserIDR
        ModInventory.BranchID = BranchIDR
        ModInventory.FinancialID = FinancialIDR
        ' CBool needs text such as "True", "False" or a number like "0" or "1", otherwise it
        ' throws InvalidCastException. If that happens, the four fields assigned above already
        ' hold the new values and the fields below still hold the old ones.
        ModInventory.FYear = CBool(FYearR)
        ModInventory.currentLanguage = currentLanguageR
        ModInventory.UserNameEnter = UserNameEnterR
        ModInventory.WarehousePosID = WarehouseIDR
        ModInventory.CostCenterPosID = CostCenterIDR
        ModInventory.SalesmanPosID = SalesmanIDR
        ModInventory.BranchFromPosID = BranchFromIDR
        ModInventory.WarehouseFromPosID = WarehouseFromIDR
        ModInventory.BranchCodeNo = BraCode
    End Sub

End Class
