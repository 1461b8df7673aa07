''' <summary>
''' The session values of the sales part, handed over once by the program through
''' ClsPointOfSales.Setvalues and read by the sales screens.
''' </summary>
Public Module ModPointOfSales
    Public SqlConstring As String = ""
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public FYear As Boolean = False
    Public currentLanguage As String
    Public UserNameEnter As String = ""
    Public SalesmanPosID As String = "0"
    Public CostCenterPosID As String = "0"
    Public WarehousePosID As String = "0"
    Public CashierPosID As String = "0"
    Public Demo As String = "0"
    Public BranchCodeNo As String = ""
    ''' <summary>The user's permissions, read again by each screen when it is shown.</summary>
    Public PermissionString As String = ""
End Module
