' Keeps the accounting screens' shared state in public module fields and gives their code short,
' unqualified calls into Classes. Each wrapper from GetMsg to SendGoogleEmail passes its arguments
' unchanged to one ClsClasses object, which the private Clsmain property creates on first use and
' keeps for the rest of the run. HasPermission, ValdationPostDoc and UPDATERECORDGAIDDEBITORCREDIT
' instead build a new ClsPermissions or ClsPostingAcc on each call. The fields live for the whole
' process, so a value one screen sets stays visible to every other screen until something
' overwrites it. SetParameter is the only member that does work itself, on Crystal Reports
' parameter definitions.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' The accounting screens' shared session state, set by ClsAccounting.Setvalues at login and by
''' the screens themselves, and the shared helpers of Classes that their code calls unqualified.
''' </summary>
Module ModAccounting
    Public SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    ''' <summary>
    ''' ClsAccounting.Setvalues sets this from text through CBool, and it stays False until then.
    ''' </summary>
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public UserNameEnter As String = ""
    Public SalesmanPosID As String = ""
    Public CostCenterPosID As String = ""
    Public DBName As String = ""
    Public DbPath As String = ""
    Public AppTyp As String = ""
    Public UserIdRemote As String = ""
    Public UserPasswordRemote As String = ""
    Public Demo As String = ""
    Public BranchCodeNo As String
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    ''' <summary>
    ''' Crystal Reports parameter definitions a screen can keep here while it fills a report's
    ''' parameters. It is Nothing until a screen assigns it, and SetParameter takes its definitions
    ''' as an argument rather than reading this field.
    ''' </summary>
    Public paramFields As ParameterFieldDefinitions
    Public CalnderID As Integer = 0
    Public PostDayNo As String = ""
    Public SelectCostCenterID As String = ""
    Public ChangeUserNo As String = ""
    Public UserOldNo As String = ""
    Public DocNoR As String = ""
    Public CurrName As String = ""
    Public CurrCode As String = ""
    Public PartCurr As String = ""
    Public PerAm As String = "0"
    Public Price3 As String = "0.00"
    Public Price3D As Integer = 2
    Public Price3T As String = ""
    Public DateBefer As String = ""
    Public AmountBefer As String = ""
    Public RecordBefer As Integer = 0

    'set multi parameter to report
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)
        ' Looks the parameter up by name, so paramName must match a parameter defined in the
        ' report.
        Dim Parameter As ParameterFieldDefinition = paramDef.Item(paramName)
        ' CurrentValues already holds any values set before, so each call adds one more discrete
        ' value. Calling twice with the same name gives the parameter two values rather than
        ' replacing the first.
        Dim paramvalues As ParameterValues = Parameter.CurrentValues
        Dim disCretePV As New ParameterDiscreteValue
        disCretePV.Value = paramValue
        paramvalues.Add(disCretePV)
        ' The added value reaches the report only through ApplyCurrentValues, which writes the
        ' whole collection back to the parameter.
        Parameter.ApplyCurrentValues(paramvalues)
    End Sub

    ''' <summary>
    ''' Backing field for Clsmain, which is Nothing until the first wrapper call.
    ''' </summary>
    Private _Clsmain As Classes.ClsClasses
    Private ReadOnly Property Clsmain As Classes.ClsClasses
        Get
            ' Created on the first wrapper call and reused after it, so every forwarding call
            ' below goes through the same ClsClasses object. Any state that object keeps between
            ' calls carries over from one screen's call to the next.
            If _Clsmain Is Nothing Then _Clsmain = New Classes.ClsClasses
            Return _Clsmain
        End Get
    End Property

    Function GetMsg(ByVal Msg As String) As String
        Return Clsmain.GetMsg(Msg)
    End Function
    ''' <summary>
    ''' Functions declared without an As clause return Object, so callers receive the ClsClasses
    ''' result boxed and convert it themselves. The same holds for the other untyped wrappers below.
    ''' </summary>
    Function GetRegValue(ByVal RegKey As String, ByVal VarName As String)
        Return Clsmain.GetRegValue(RegKey, VarName)
    End Function
    Function GetApplicationName() As String
        Return Clsmain.GetApplicationName
    End Function
    Function GetEnter2(TABLE As String, FIELD As String)
        Return Clsmain.GetEnter2(TABLE, FIELD)
    End Function
    Function GetEnter4(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String)
        Return Clsmain.GetEnter4(TABLE, FIELD, FIELD1, FIELD2)
    End Function
    Function GetEnter6(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String)
        Return Clsmain.GetEnter6(TABLE, FIELD, FIELD1, FIELD2, FIELD3, FIELD4)
    End Function
    Function GetEnter8(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, FIELD6 As String)
        Return Clsmain.GetEnter8(TABLE, FIELD, FIELD1, FIELD2, FIELD3, FIELD4, FIELD5, FIELD6)
    End Function
    Function GetEnter10(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, FIELD6 As String, FIELD7 As String, FIELD8 As String)
        Return Clsmain.GetEnter10(TABLE, FIELD, FIELD1, FIELD2, FIELD3, FIELD4, FIELD5, FIELD6, FIELD7, FIELD8)
    End Function
    Function GetCount5(TABLE As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String)
        Return Clsmain.GetCount5(TABLE, FIELD1, FIELD2, FIELD3, FIELD4)
    End Function
    Function GetCount9(TABLE As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, FIELD6 As String, FIELD7 As String, FIELD8 As String)
        Return Clsmain.GetCount9(TABLE, FIELD1, FIELD2, FIELD3, FIELD4, FIELD5, FIELD6, FIELD7, FIELD8)
    End Function
    Function GetCountGaid(FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String)
        Return Clsmain.GetCountGaid(FIELD1, FIELD2, FIELD3, FIELD4, FIELD5)
    End Function
    Function MaxAccount(ByVal Sql As String) As Object
        Return Clsmain.MaxAccount(Sql)
    End Function
    Function MaxRecord2(Tab As String, Filed1 As String)
        Return Clsmain.MaxRecord2(Tab, Filed1)
    End Function
    Function MaxRecord8(Tab As String, Filed1 As String, Filed2 As String, Filed3 As String, Filed4 As String, Filed5 As String, Filed6 As String, Filed7 As String)
        Return Clsmain.MaxRecord8(Tab, Filed1, Filed2, Filed3, Filed4, Filed5, Filed6, Filed7)
    End Function
    Function MaxRecord10(Tab As String, Filed1 As String, Filed2 As String, Filed3 As String, Filed4 As String, Filed5 As String, Filed6 As String, Filed7 As String, Filed8 As String, Filed9 As String)
        Return Clsmain.MaxRecord10(Tab, Filed1, Filed2, Filed3, Filed4, Filed5, Filed6, Filed7, Filed8, Filed9)
    End Function
    Sub FILLCOMBOBOX6(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, COMBO As Object)
        Clsmain.FILLCOMBOBOX6(TABLE, FIELD, FIELD1, FIELD2, FIELD3, COMBO)
    End Sub
    ''' <summary>
    ''' This overload adds Ord and passes it on to the ClsClasses overload of the same shape. It
    ''' differs from the one above only in that argument.
    ''' </summary>
    Sub FILLCOMBOBOX6(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, Ord As String, COMBO As Object)
        Clsmain.FILLCOMBOBOX6(TABLE, FIELD, FIELD1, FIELD2, FIELD3, Ord, COMBO)
    End Sub
    Sub FILLCOMBOBOX8(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, COMBO As Object)
        Clsmain.FILLCOMBOBOX8(TABLE, FIELD, FIELD1, FIELD2, FIELD3, FIELD4, FIELD5, COMBO)
    End Sub
    Sub FILLCOMBOBOX10(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, FIELD6 As String, FIELD7 As String, COMBO As Object)
        Clsmain.FILLCOMBOBOX10(TABLE, FIELD, FIELD1, FIELD2, FIELD3, FIELD4, FIELD5, FIELD6, FIELD7, COMBO)
    End Sub
    Sub FILLCOMBOBOXUSER8(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, COMBO As Object, InvNo As String, PermissionStringR As String)
        Clsmain.FILLCOMBOBOXUSER8(TABLE, FIELD, FIELD1, FIELD2, FIELD3, FIELD4, FIELD5, COMBO, InvNo, PermissionStringR)
    End Sub
    Function GetDis(ByVal Amount As String)
        Return Clsmain.GetDis(Amount)
    End Function
    Function GetDisNo(ByVal Amount As String)
        Return Clsmain.GetDisNo(Amount)
    End Function
    Function GetBalanceCurrent(AccID As String)
        Return Clsmain.GetBalanceCurrent(AccID)
    End Function
    Function tafketArb(No As Double, Cur As String, PartC As String) As String
        Return Clsmain.tafketArb(No, Cur, PartC)
    End Function
    Function tafketEng(No As Double, Cur As String, PartC As String) As String
        Return Clsmain.tafketEng(No, Cur, PartC)
    End Function
    Function ConvertDateCalendarH(ByVal dt As Date) As String
        Return Clsmain.ConvertDateCalendarH(dt)
    End Function
    Function ConvertDateCalendarG(ByVal dt As Date) As String
        Return Clsmain.ConvertDateCalendarG(dt)
    End Function
    ''' <summary>
    ''' The BranchID parameter hides the module field of the same name inside this function, so the
    ''' caller's value is forwarded, not the session's branch.
    ''' </summary>
    Function UpdateCopayVoNo(InvoiceIDR As String, BranchID As String, Frm As String)
        Return Clsmain.UpdateCopayVoNo(InvoiceIDR, BranchID, Frm)
    End Function
    Function UpdateCopayFiexedNo(InvoiceIDR As String, BranchID As String)
        Return Clsmain.UpdateCopayFiexedNo(InvoiceIDR, BranchID)
    End Function
    Function SaveAllTransfer(DisFormR As String, TypeFormR As Integer, NameButtonR As Integer, InvoiceNo As String, BrID As String)
        Return Clsmain.SaveAllTransfer(DisFormR, TypeFormR, NameButtonR, InvoiceNo, BrID)
    End Function
    ''' <summary>
    ''' AmountBefer and DateBefer here are parameters that hide the module fields of the same names,
    ''' so this wrapper forwards whatever the caller passes. A screen that wants the stored values
    ''' must pass the fields itself.
    ''' </summary>
    Function SaveAllTransferDoc(DisFormR As String, TypeFormR As Integer, NameButtonR As Integer, InvoiceNo As String, BrID As String, AmountBefer As String, AmountAfter As String, CountReBefer As String, CountReAfter As String, DateBefer As String, DateAfter As String)
        Return Clsmain.SaveAllTransferDoc(DisFormR, TypeFormR, NameButtonR, InvoiceNo, BrID, AmountBefer, AmountAfter, CountReBefer, CountReAfter, DateBefer, DateAfter)
    End Function
    Function GetPostDoc(FrmValueR As String) As Boolean
        Return Clsmain.GetPostDoc(FrmValueR)
    End Function
    Function CheckMobileCustomer(M As String) As String
        Return Clsmain.CheckMobileCustomer(M)
    End Function
    ''' <summary>
    ''' ClsClasses.SendGoogleEmail catches its own errors and hands the message to WriteDebug, so a
    ''' failed send is not raised to the calling screen. With no Gmail account set, it returns
    ''' without sending.
    ''' </summary>
    Sub SendGoogleEmail(ByVal Mail As System.Net.Mail.MailMessage, ByVal ToEmail As String)
        Clsmain.SendGoogleEmail(Mail, ToEmail)
    End Sub
    Function HasPermission(ByVal PerStr As String, ByVal Per As Integer) As Boolean
        ' A new ClsPermissions object is made for each check, and nothing is kept between calls.
        Return New Classes.ClsPermissions().HasPermission(PerStr, Per)
    End Function
    Function ValdationPostDoc(Frm As String, InvoiceCode As String, Net As String) As Boolean
        ' ClsPostingAcc is created fresh for this call and for UPDATERECORDGAIDDEBITORCREDIT, not
        ' shared through Clsmain.
        Return New Classes.ClsPostingAcc().ValdationPostDoc(Frm, InvoiceCode, Net)
    End Function
    Sub UPDATERECORDGAIDDEBITORCREDIT(ByVal GID As String)
        Call New Classes.ClsPostingAcc().UPDATERECORDGAIDDEBITORCREDIT(GID)
    End Sub
End Module
