' Drives a form that lists, views and adds records of the ProviderCustomers table with
' FrmValueCust 1 for the current branch. On load it fills the lookup combos and applies language
' layout, permissions and year locking. Then it raises the list's selection handler to show a
' record. BTNADDRECORD clears the fields and proposes the next ID, code, account number and
' barcode. The two EnableTextBox routines switch the fields between view and edit. Option Compare
' Text makes the language checks such as "ar-Sa" case-insensitive.
Option Compare Text
Imports System.Windows
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class FrmProviders
    Inherits System.Windows.Forms.Form

    Private Sub FrmProviders_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Arabic layout is the designed one and needs no change, "en-Us" mirrors controls
        ' through flipflop, and any other value leaves the layout untouched.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' FillCountry must run before FillCity, because the city list is filtered by
        ' CmbCountry.SelectedValue.
        FillCountry()
        FillCity()
        FillCom()
        FillCombox()
        FilltypeDefi()
        CmbSearch.SelectedIndex = 1
        ' The permission strings must be loaded before SetThisFormPermissions reads them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        ' Order matters: buttons are enabled first, permissions then disable some, and
        ' ArchiveFiles last can disable the edit buttons regardless of permissions.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the list handler directly shows the record selected after FillCom without
        ' waiting for a user click.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    Sub FillCombox()
        Dim SQL As String = ""
        Dim DS1 As New DataSet
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        ' Groups come from MainData rows with MFrmValue 20.
        Clsmain.filldataset(CmbProviderGroup, DS1, SQL, "2")
        CmbProviderGroup.SelectedValue = 0
    End Sub
    Sub FillCountry()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
        End If
    End Sub
    Sub FillCity()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        End If
    End Sub
    Sub FilltypeDefi()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("InvoiceIndentifyType", "IndNameArb", "ID", "IndType", "0", CmbTypeDif)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("InvoiceIndentifyType", "IndNameEng", "ID", "IndType", "0", CmbTypeDif)
        End If
        CmbTypeDif.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Reacts only while BtnSave is enabled, so browsing records does not clear a stored identity
    ''' number; type value 0 empties and locks the number field.
    ''' </summary>
    Private Sub CmbTypeDif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeDif.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If CmbTypeDif.SelectedValue = 0 Then
                TxtIdnitityNo.Enabled = False
                TxtIdnitityNo.Text = ""
            Else
                TxtIdnitityNo.Enabled = True
                TxtIdnitityNo.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors horizontally only controls placed directly inside a TabPage that is a child of a
    ''' top-level control. For a page 500 wide, a control at Left 20 and Width 100 moves to Left
    ''' 500-(20+100)=380.
    ''' </summary>
    Public Sub flipflop()
        For Each obj As Control In Controls
            Dim tbl As Control
            tbl = obj
            tbl = Nothing
            For Each subObj As Control In obj.Controls
                If TypeOf subObj Is TabPage Then
                    For Each subObj2 As Control In subObj.Controls
                        With subObj2
                            .Location = New System.Drawing.Point(Val(subObj.Width - (subObj2.Left + subObj2.Width)), subObj2.Top)
                        End With
                    Next
                End If
            Next
        Next
    End Sub
    Public Sub ArchiveFiles()
        ' Runs after SetThisFormPermissions so that, when FYear is True, editing stays off even
        ' for users who have the permission.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each number is the permission code checked for that button in PermissionString.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 113)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 114)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 115)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 116)

        ' Adding several accounts is allowed exactly when adding one record is allowed.
        If BtnNew.Enabled = True Then
            BtnAddMultAcc.Enabled = True
        Else
            BtnAddMultAcc.Enabled = False
        End If
        BtnReportStatment.Enabled = ClsPer.HasPermission(PermissionString, 73)
        BtnPurchasesPriceItems.Enabled = ClsPer.HasPermission(PermissionString, 41)
        BtnReportOpeningBalance.Enabled = ClsPer.HasPermission(PermissionString, 74)
        BtnReportPurchasesMovement.Enabled = ClsPer.HasPermission(PermissionString, 72)
        BtnDebitLimieCustomer.Enabled = ClsPer.HasPermission(PermissionString, 42)
    End Sub
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' Lists only records with FrmValueCust 1 in the current branch, showing the Arabic or
            ' English name column.
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "FrmValueCust", "1", "BranchID", BranchID, LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "FrmValueCust", "1", "BranchID", BranchID, LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Top-level TextBoxes and ComboBoxes are blanked, but inside TabPages only TextBoxes are
    ''' cleared. Nothing deeper than a TabPage's direct children is reached.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            Dim trl = ctrl
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            trl = Nothing
            For Each sub_ctrl As Control In ctrl.Controls
                If TypeOf sub_ctrl Is TabPage Then
                    For Each sub_ctrl2 As Control In sub_ctrl.Controls
                        If TypeOf sub_ctrl2 Is TextBox Then
                            With sub_ctrl2
                                .Text = ""
                            End With
                        End If
                    Next
                End If
            Next
        Next
        ' The balance fields get 0 instead of blank so later numeric reads see a number.
        TxtOpenBal.Text = 0
        TxtDebitBal.Text = 0
        TxtCreditBal.Text = 0
        TxtCurBal.Text = 0

    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The record ID and branch-specific code are proposed from the table's current maximums.
        TxtCustomerID.Text = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")

        TxtCustomerNo.Text = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 1, "BranchID", BranchID)
        ' A result of 0 means no account is found for the first matching record, so the account
        ' number stays blank from CLEARDATA.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & ")") = 0 Then
        Else
            ' The proposal is the highest AccID under the same MainAccountNo plus one, e.g. a
            ' highest AccID of 40105 gives 40106.
            TxtAccountNo.Text = Clsmain.MaxAccount(" Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & "))") + 1
        End If

        ' The barcode is the branch's highest BarcodeNo among these records plus one.
        TxtBarcodeNo.Text = Clsmain.MaxAccount("Select Max(BarcodeNo) from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID) + 1
        CmbType.SelectedIndex = 0
        CmbProviderGroup.SelectedValue = 0
        CmbStats.SelectedIndex = 0
        CmbTypeDif.SelectedValue = 0
        ChAddTax.Checked = True
        TabControl1.SelectedIndex = 0
        TxtCustomerNameArb.Focus()

    End Sub
    ''' <summary>
    ''' Recurses depth-first so every nested TextBox and ComboBox is disabled. The search box and
    ''' search combo are re-enabled after each level, so searching still works in view mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        Dim ctrl As Control
        For Each ctrl In root.Controls
            Call EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
        Panel2.Enabled = False

    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox for edit mode: every nested TextBox and ComboBox, plus Panel2,
    ''' is enabled.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        Dim ctrl As Control
        For Each ctrl In root.Controls
            Call EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
        Panel2.Enabled = True
    End Sub

End Class
