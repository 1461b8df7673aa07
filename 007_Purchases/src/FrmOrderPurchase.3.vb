' Sets up a purchase order form, then decides which record to open when the form is shown. Load
' fills lookup combos using Arabic or English name columns, then applies grid, settings,
' autocomplete and currency setup. Shown reads the user's permission string, lists the permitted
' invoices, and acts on shared values set before opening: a requested document code, an
' order-quantity query, a plan number, or rows in DTRe. Those three values are cleared at the end.
Imports Classes
Partial Public Class FrmOrderPurchase
    Inherits System.Windows.Forms.Form

    Private Sub FrmOrderPurchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LblBrCode.Text = BranchCodeNo
        ' Only these two language codes fill the four combos; any other value leaves them empty
        ' and also skips flipflop.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", 1, CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", 1, CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            flipflop()
        End If

        ' These calls run whatever the language.
        FillComboBoxes()
        FillGridUnit()
        GetSetting()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        CmbTypeInvoice.SelectedIndex = 0
        GetCyrrency()
    End Sub
    Private Sub FrmOrderPurchase_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' This permission string is passed to the invoice list fill below, so it must be read
        ' first.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "11", LisNo, DocNoR, PermissionString)
        ' The branches are tried in order, so a requested document code wins over an order query,
        ' a plan number or DTRe rows.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' The invoice opens only when setting the text matched a listed entry and yielded an
            ' ID.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else

                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()

            End If
        ElseIf SqlOrderQty <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            FillGridOrderQty()
        ElseIf PlanNo <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            FillProductionPlan()
        Else
            If DTRe.Rows.Count > 0 Then

                BTNLASTRECORD()
                NEWRECORD()
                For I As Integer = 0 To DTRe.Rows.Count - 1
                    ' Rows whose rounded amount is zero are skipped; for example, 0.4 rounds to 0
                    ' and is skipped, while 2.6 becomes a quantity of 3.
                    If Math.Round(Val(DTRe.Rows(I)("OutAmount").ToString()), 0) > 0 Then

                        CmbItemNo.Text = DTRe.Rows(I)("ItemID").ToString
                        ' The item is loaded from its number first, then quantity and price are
                        ' set, and only then is the line added.
                        CmbItemNo_Leave(sender, e)
                        TxtQty.Text = Math.Round(Val(DTRe.Rows(I)("OutAmount").ToString()), 0)
                        TxtPrice.Text = Math.Round(Val(DTRe.Rows(I)("PriceAverage").ToString()), 4)
                        BtnAddItem_Click(sender, e)
                    End If
                Next

            Else
                BTNLASTRECORD()

            End If
        End If

        ' Clearing the shared values keeps a later opening from repeating this action.
        DocNoR = ""
        SqlOrderQty = ""
        PlanNo = ""
    End Sub

End Class
