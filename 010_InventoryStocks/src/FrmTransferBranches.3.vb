' Runs the branch-to-branch stock transfer form. On load it sets the form colour and fills the
' unit, destination-branch, warehouse, cost-center and carrier lists in the current language. It
' also reads system settings and the local currency into shared variables. When shown, it loads
' the user's permission strings and fills the document list, then opens a requested document,
' starts a new transfer prefilled from a purchase, or moves to the last record. Callers set the
' shared DocNoR or PurchNo through GetTypeAddj or GetOrderID before showing the form, and the
' Shown handler clears them afterwards.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    Private Sub FrmTransferBranches_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are handled; any other language value leaves all three lists
        ' unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            ' The same BranchsAndWarehouse source is filtered on BWType, with 0 for the
            ' destination-branch list and 1 for the warehouse list.
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, Me.CmbBranchTo)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, Me.CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Me.Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, Me.CmbBranchTo)
            Me.Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, Me.CmbWare)
            ' For English, child controls of panels are mirrored horizontally.
            flipflop()
        End If
        Clsmain.SetAutoComplete(Me.CmbItemNo, Me.CmbItemName, BranchID)
        FillComboBoxes()
        ' Price type 0 is the one PriceType never masks; the combo must already hold at least one
        ' item.
        CmbPrice.SelectedIndex = 0
        ' GetSetting formats the DGVINVOICE columns "Price" and "NetDetails", so both columns must
        ' exist.
        GetSetting()
        GetCyrrency()
    End Sub
    Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim SqlSelect As String
        ' Keeps only cost centers in this branch whose code no other row of the same branch lists
        ' as its PerNo.
        SqlSelect = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(Me.CmbCostCenter, ds, SqlSelect, 2)
        CmbCostCenter.SelectedValue = 0
        SqlSelect = "SELECT CaNo,CaNameArb,CaNameEng FROM CarrierGood Where CaFrmValue=1"
        Clsmain.filldataset(Me.CmbCarrirGoods, ds, SqlSelect, 2)
        CmbCarrirGoods.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Stores the purchase number that the Shown handler uses to prefill a new transfer. It returns
    ''' no value.
    ''' </summary>
    Function GetOrderID(ByVal IDR As String)
        PurchNo = IDR
    End Function
    Sub GetCyrrency()

        Dim SqlconU As New SqlConnection
        SqlconU.ConnectionString = SqlConstring
        Dim SqlcommU As New SqlCommand
        SqlcommU.Connection = SqlconU
        SqlconU.Open()
        ' Only the first local-currency row is read; if there is none, CurrName and PartCurr keep
        ' their previous values.
        SqlcommU.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim SqlReaderu As SqlDataReader = SqlcommU.ExecuteReader
        If SqlReaderu.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = SqlReaderu.Item("CurrencyName")
                PartCurr = SqlReaderu.Item("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = SqlReaderu.Item("CurrencyNameEng")
                PartCurr = SqlReaderu.Item("CurrencyPartEng")
            End If

        End If
        SqlcommU.Dispose()
        SqlReaderu.Close()
        SqlconU.Close()
    End Sub
    Sub GetSetting()
        Dim SqlconU As New SqlConnection
        SqlconU.ConnectionString = SqlConstring
        Dim SqlcommU As New SqlCommand
        SqlcommU.Connection = SqlconU
        SqlconU.Open()
        SqlcommU.CommandText = "SELECT * FROM  SettingSystem"
        Dim SqlReaderu As SqlDataReader = SqlcommU.ExecuteReader
        If SqlReaderu.Read Then
            CalnderID = Val(SqlReaderu.Item("TypeCalendarNo"))
            TypePr = Val(SqlReaderu.Item("PriceTransferQty"))
            ' Calling ToString first turns a database null into text that Val reads as 0.
            PostDayNo = Val(SqlReaderu.Item("DayNoEditInvoice").ToString)
            ChangeUserNo = SqlReaderu.Item("ChangeUserDoc")

            SelectCostCenterID = SqlReaderu.Item("ChCostCenter")
            Price3 = SqlReaderu.Item("PriceDeci")
            ' The decimal count is the length of PriceDeci minus 2. For example, "0.000" has
            ' length 5, giving Price3D 3 and the format "N3".
            Price3D = Val(Len(Price3)) - 2
            PrintBranch = SqlReaderu.Item("PrintHeaderBranch")
        End If
        SqlcommU.Dispose()
        SqlReaderu.Close()
        SqlconU.Close()
        ' If SettingSystem has no row, the format uses whatever Price3D already held.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    Sub BGCOLOR()
        Try
            Dim colc As New ColorConverter()
            ' The colour name comes from SettingColor row 7; any failure is ignored and the form
            ' keeps its default colour.
            Me.BackColor = CType(colc.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "7")), Color)
        Catch ex As Exception

        End Try
    End Sub

    Sub PriceType()
        ' Price types 1 and 2 mask the price, total and net boxes unless permission 344 is held;
        ' holding it leaves the current mask unchanged.
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If ClsPer.HasPermission(PermissionString, 344) Then
            Else
                TxtPrice.PasswordChar = "*"
                TxtTotal.PasswordChar = "*"
                TxtNetItems.PasswordChar = "*"
            End If
        Else
            TxtPrice.PasswordChar = ""
            TxtTotal.PasswordChar = ""
            TxtNetItems.PasswordChar = ""
        End If
    End Sub
    Sub flipflop()
        ' Each control directly inside a top-level panel gets a new Left of the panel width minus
        ' (Left + Width). For example, a panel 500 wide with a control at Left 20 and width 100
        ' gives Left 380.
        For Each ctlX As Control In Me.Controls

            Dim ctlY As Control = ctlX
            ctlY = Nothing

            If TypeOf (ctlX) Is Panel Then

                For Each ctlz As Control In ctlX.Controls

                    With ctlz
                        .Location = New System.Drawing.Point(Val(ctlX.Width - (ctlz.Left + ctlz.Width)), ctlz.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' An enabled Save button means unsaved work; any answer other than Yes cancels the close.
        If BtnSave.Enabled = True Then
            Dim SavData As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            Select Case SavData
                Case vbYes
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub
    Private Sub FrmTransferBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Permission strings are loaded per user and branch before the buttons and document list
        ' depend on them.
        Inventory_Stocks.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Inventory_Stocks.PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", Me.LisNo, DocNoR, PermissionString)


        ' The requested document is selected by its text; if the list has no match, TxtID stays
        ' empty and the user sees a message before the last record is shown.
        If DocNoR.ToString <> "" Then
            Me.LisNo.Text = DocNoR
            Me.TxtID.Text = LisNo.SelectedValue
            If Me.LisNo.Text.ToString = DocNoR.ToString And Me.TxtID.Text <> "" Then
                Call GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                Call BTNLASTRECORD()
            End If
        ElseIf PurchNo.ToString <> "" Then
            Call BTNLASTRECORD()
            Call NEWRECORD()
            Call FillPurchase(PurchNo)
            ' Purchase-based transfers use type index 4, so CmbType needs at least five items.
            CmbType.SelectedIndex = 4
            PurchNo = ""

        Else
            Call BTNLASTRECORD()
        End If
        ' Cleared so that a later showing does not reopen the same document.
        DocNoR = ""
    End Sub

    Public Sub GetInvoiceShow()
        ' Any failure while loading the document is ignored silently.
        Try
            Me.TxtID.Text = LisNo.SelectedValue
            Call LoadDispayInvoices()
            Call RecordCount()
            Call ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub
    Sub ArchiveFiles()
        ' In an archived year, every editing button is disabled, which overrides the
        ' permission-based states.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each toolbar button follows its own permission number.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 159)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 160)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 161)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 162)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 59)

        If Not ClsPer.HasPermission(PermissionString, 337) Then
            LblProfit.Text = "****"
        End If
        ' Without permission 781, printing is blocked once the copy count is above zero.
        If Not ClsPer.HasPermission(PermissionString, 781) Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False

            End If
        End If

    End Sub
    ''' <summary>
    ''' Stores the adjustment type and the document number that the Shown handler opens and then
    ''' clears.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
End Class
