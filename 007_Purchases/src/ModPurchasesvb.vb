' Holds process-wide shared state as public module fields, such as user, branch, connection,
' document, item and point-of-sale identifiers, and provides one helper for feeding values into
' Crystal Reports parameters. Any code in the program can read or overwrite these fields.
Imports Classes.clsFun
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Module ModPurchasesvb
    Public Demo As String = ""
    Public UserNameEnter As String = ""
    Public CalnderID As Integer = 0
    Public PostDayNo As String = ""
    Public SelectCostCenterID As String = ""
    Public ChangeUserNo As String = ""
    Public UserOldNo As String = ""
    Public DocNoR As String = "", CmdR As String = "", OrderNo As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""

    ''' <summary>
    ''' Appends paramValue as a discrete value to the named parameter's existing current values, so
    ''' calling it twice with the same name leaves two values rather than replacing the first.
    ''' </summary>
    Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        Dim currentParaDef As ParameterFieldDefinition = paramDef.Item(paramName)

        Dim currentParaValues As ParameterValues = currentParaDef.CurrentValues

        Dim newParaValue As New ParameterDiscreteValue()
        newParaValue.Value = paramValue
        currentParaValues.Add(newParaValue)

        ' The added value only takes effect on the report once the collection is passed back here.
        currentParaDef.ApplyCurrentValues(currentParaValues)
    End Sub
    ''' <summary>
    ''' These two fields, like those after Price3D, have no initializer and stay Nothing until
    ''' assigned.
    ''' </summary>
    Public AccNoR, FinancialID As String
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public paramFields As ParameterFieldDefinitions
    Public paramDiscreteValue As New CrystalDecisions.Shared.ParameterDiscreteValue()
    Public ItemsNo As String = "", InvoiceNo As String = "", SerialNoR As String = "", NotesItemR As String = "", ProID As String = "", SqlOrderQty As String = "", PlanNo As String = "", CurrName As String = "", CurrCode As String = "", PartCurr As String = ""
    Public SalesmanPosID As String = ""
    Public CostCenterPosID As String = ""
    Public WarehousePosID As String = ""
    Public CashierPosID As String = ""
    Public Price3 As String = "0.00"
    ''' <summary>
    ''' The string literal converts implicitly to the integer 2, matching the two decimals in
    ''' Price3's default "0.00".
    ''' </summary>
    Public Price3D As Integer = "2"
    Public DateBefer As String = "", AmountBefer As String = ""
    Public RecordBefer As Integer = 0
    Public BranchCodeNo As String
    Public UserLoginID As String
    Public BranchID As String
    Public SqlConstring As String
End Module
