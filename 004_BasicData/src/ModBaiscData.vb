Imports Classes

''' <summary>
''' Values that the BasicData forms share for the whole session. The login screen hands the session
''' values in through ClsBasicData.Setvalues; the dialogs hand their choices back through the rest
''' (the account tree through AccNoR, the item tree through GRTREE and ITTREE, the camera through
''' FileNameImage).
''' </summary>
Module ModBaiscData
    Private ReadOnly ClsModule As New ClsClasses

    ''' <summary>
    ''' A property, so that the forms that read it as SqlConstring() and those that read it as
    ''' SqlConstring get the same value.
    ''' </summary>
    Public Property SqlConstring As String
    Public UserLoginID As String
    Public BranchID As String
    Public FinancialID As String
    Public FYear As Boolean = False
    Public currentLanguage As String = ""
    Public WarehousePosID As String = "0"
    Public Demo As String = ""
    Public PermissionString As String = ""
    Public PermissionStringAcc As String = ""
    Public CalnderID As Integer = 0
    Public Price3 As String = "0.00"
    Public Price3D As Integer = 2
    Public ShowBatch As String = ""
    Public CurrName As String = ""
    Public PartCurr As String = ""
    ''' <summary>The account picked in FrmTreeAccount; "0" when none was picked.</summary>
    Public AccNoR As String = "0"
    ''' <summary>The customer or supplier that a form opens on, set by the caller.</summary>
    Public CustomerID As String = ""
    ''' <summary>The item that FrmSearchItems picked, and the name of the form that asked (NameFrmr).</summary>
    Public ItemNo As String = ""
    Public NameFrmr As String = ""
    ''' <summary>The group and the new item number picked in FrmTreeItems, and the tree node's code.</summary>
    Public GRTREE As Integer = 0
    Public ITTREE As String = ""
    Public ItemNoTree As String = ""
    ''' <summary>The picture file that FrmTakeImage saved; "" when none was taken.</summary>
    Public FileNameImage As String = ""
    ''' <summary>What FrmBarCode prints: the document number, the kind of document ("It" items, "In", "Pu") and its type.</summary>
    Public InvoiceNo As String = ""
    Public Frm As String = "It"
    Public TyOr As String = ""

    ''' <summary>Positions in the permission string of the customer screen's buttons.</summary>
    Public Enum PermissionFlag
        AddFlag = ClsPermissions.Permissions.NewCustomersID
        EditFlag = ClsPermissions.Permissions.EditCustomersID
        DeleteFlag = ClsPermissions.Permissions.DeleteCustomersID
        PrintFlag = ClsPermissions.Permissions.PrintCustomersID
        ViewFlag7nd = ClsPermissions.Permissions.ReportStatment
        PurchasesPriceItems = ClsPermissions.Permissions.SalesPriceItesm
        OpeningBalance = ClsPermissions.Permissions.ReportOpeningBalance
        ViewFlag3rd = ClsPermissions.Permissions.ReportSalesMovement
        DebitLimieCustomer = ClsPermissions.Permissions.DebitLimieCustomer
    End Enum

    ''' <summary>Positions in the HR permission string of the job titles screen's buttons.</summary>
    Public Enum TaskType
        ADD_NEW_JOB = ClsPermissions.Permissions.NewJobsNo
        UPDATE_JOB = ClsPermissions.Permissions.EditJobsNo
        Delete_JOB = ClsPermissions.Permissions.DeleteJobsNo
    End Enum

    ''' <summary>Positions in the HR permission string of the deduction orders screen's buttons.</summary>
    Public Enum enPermissions
        adddiscountorder = ClsPermissions.Permissions.NewDiscountData
        editdiscountorder = ClsPermissions.Permissions.EditDiscountData
        deletediscountorder = ClsPermissions.Permissions.DeleteDiscountData
        printdiscountorder = ClsPermissions.Permissions.PrintDiscountData
    End Enum

    ''' <summary>The kind of record that the activity log (SaveAllTransfer) files a change under.</summary>
    Public Enum CalesType
        POSRegions = 22
    End Enum

    ''' <summary>Positions in the permission string that the item screen checks on edit.</summary>
    Public Class FormPermissionEnum
        Public Enum FormPermissions
            Edit = ClsPermissions.Permissions.OperationPIN
            ChangeID = ClsPermissions.Permissions.EditItemNo
        End Enum
    End Class

    Function HasPermission(ByVal PerStr As String, ByVal Per As Integer) As Boolean
        Return New ClsPermissions().HasPermission(PerStr, Per)
    End Function
    Function GetMsg(ByVal Msg As String) As String
        Return ClsModule.GetMsg(Msg)
    End Function
    Function GetRegValue(ByVal RegKey As String, ByVal VarName As String)
        Return ClsModule.GetRegValue(RegKey, VarName)
    End Function
    Function GetApplicationName() As String
        Return ClsModule.GetApplicationName()
    End Function
    Sub SetKeyboardLanguage(ByVal culName As String)
        ClsModule.SetKeyboardLanguage(culName)
    End Sub
    Function MaxAccount(ByVal Sql As String) As Object
        Return ClsModule.MaxAccount(Sql)
    End Function
    Function GetEnter2(TABLE As String, FIELD As String)
        Return ClsModule.GetEnter2(TABLE, FIELD)
    End Function
    Function GetEnter4(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String)
        Return ClsModule.GetEnter4(TABLE, FIELD, FIELD1, FIELD2)
    End Function
    Function GetCount3(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String)
        Return ClsModule.GetCount3(TABLE, FIELD1, FIELD2)
    End Function
    Function GetCountNot5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Return ClsModule.GetCountNot5(TABLE, FIELD1, FIELD2, FIELD5, FIELD6)
    End Function
    Function GETEXPIRDATE(ByVal Dt As String) As String
        Return ClsModule.GETEXPIRDATE(Dt)
    End Function
    Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        ClsModule.FILLCOMBOBOX6(TABLE, FIELD, FIELD1, FIELD2, FIELD3, COMBO)
    End Sub
    Sub FILLCOMBOBOXORDERUSER4(TABLE As String, FIELD As String, FIELD1 As String, COMBO As Object, InvNo As String, PermissionStringR As String)
        ClsModule.FILLCOMBOBOXORDERUSER4(TABLE, FIELD, FIELD1, COMBO, InvNo, PermissionStringR)
    End Sub
    Function UpdateBalanceQty(ByVal ItemsNo As String) As Object
        Return ClsModule.UpdateBalanceQty(ItemsNo)
    End Function
    Function UpdateBalanceQty(ByVal CurrQty As String, ByVal WareID As String, ByVal ItemsNo As String, ByVal BatchNo As String, ByVal BrID As String) As Object
        Return ClsModule.UpdateBalanceQty(CurrQty, WareID, ItemsNo, BatchNo, BrID)
    End Function
    Function SaveAllTransfer(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer, ByVal InvoiceNo As String, ByVal BrID As String)
        Return ClsModule.SaveAllTransfer(DisFormR, TypeFormR, NameButtonR, InvoiceNo, BrID)
    End Function
    Function SaveAllTransferItems(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer, ByVal InvoiceNo As String, ByVal BrID As String, ByVal SpareNo As String)
        Return ClsModule.SaveAllTransferItems(DisFormR, TypeFormR, NameButtonR, InvoiceNo, BrID, SpareNo)
    End Function
End Module
