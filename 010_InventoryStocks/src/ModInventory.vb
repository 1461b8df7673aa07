' Holds the application's shared state as public module fields that any form can read or set, plus
' two helpers. SetParameter pushes a value into a named Crystal Reports parameter. CreateObject
' builds an object by name, preferring classes in the loaded assemblies over Visual Basic's own
' CreateObject.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Module ModInventory
    'set multi parameter to report
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions,
                           ByVal paramName As String,
                           ByVal paramValue As Object)
        Dim paramFields1 As ParameterFieldDefinitions
        paramFields1 = paramDef
        Dim Parameter As ParameterFieldDefinition
        ' The parameter is looked up by name in the given collection.
        Parameter = paramFields1.Item(paramName)
        Dim paramvalues As ParameterValues
        paramvalues = Parameter.CurrentValues
        Dim disCretePV As ParameterDiscreteValue
        disCretePV = New ParameterDiscreteValue
        disCretePV.Value = paramValue
        ' The value is appended to the parameter's current values rather than replacing them, so
        ' calling twice with one name leaves two discrete values.
        paramvalues.Add(disCretePV)
        ' The added value only takes effect on the report once this is called.
        Parameter.ApplyCurrentValues(paramvalues)
    End Sub

    ''' <summary>
    ''' These fields are global to the program, so each form sees the last value any other form
    ''' stored.
    ''' </summary>
    Public BranchCodeNo As String
    Public UserLoginID As String
    Public BranchID As String
    Public SqlConstring As String
    Public paramFields As ParameterFieldDefinitions
    Public UserNameEnter As String = ""
    Public CalnderID As Integer = 0
    Public PostDayNo As String = ""
    Public SelectCostCenterID As String = ""
    Public ChangeUserNo As String = ""
    Public UserOldNo As String = ""
    Public DocNoR As String = ""
    Public CmdR As String = ""
    Public AccNoR As String
    Public ItemNo As String = ""
    Public ItemsNo As String = ""
    Public PurchNo As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    Public currentLanguage As String = ""
    Public FinancialID As String
    Public FYear As Boolean = False
    Public SerialNoR As String = ""
    Public NotesItemR As String = ""
    Public CurrName As String = ""
    Public PartCurr As String = ""
    Public SalesmanPosID As String = ""
    Public CostCenterPosID As String = ""
    Public WarehousePosID As String = ""
    Public BranchFromPosID As String = ""
    Public WarehouseFromPosID As String = ""
    Public Price3 As String = "0.00"
    ''' <summary>
    ''' The string "2" is converted implicitly, so this starts as the integer 2.
    ''' </summary>
    Public Price3D As Integer = "2"
    Public DateBefer As String = ""
    Public AmountBefer As String = ""
    Public RecordBefer As Integer = 0
    Public ShowBatch As String = ""

    ''' <summary>
    ''' CreateObject as the forms call it. There is no COM here, so it makes the loaded class whose
    ''' ProgId or full name is ProgId (the Excel stand-in is "Excel.Application"); any other name
    ''' goes on to Visual Basic's CreateObject.
    ''' </summary>
    Public Function CreateObject(ProgId As String) As Object
        ' Assemblies are searched in the order the domain returns them, and the first matching
        ' type wins.
        For Each Asm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
            Try
                For Each T As Type In Asm.GetExportedTypes()
                    Dim Id As Runtime.InteropServices.ProgIdAttribute = Attribute.GetCustomAttribute(T, GetType(Runtime.InteropServices.ProgIdAttribute))
                    ' A type matches on its full name or its ProgId attribute.
                    ' Activator.CreateInstance needs a public parameterless constructor.
                    If T.FullName = ProgId OrElse (Id IsNot Nothing AndAlso Id.Value = ProgId) Then Return Activator.CreateInstance(T)
                Next
            Catch ex As Exception
            End Try
        Next
        Return Microsoft.VisualBasic.Interaction.CreateObject(ProgId)
    End Function
End Module
