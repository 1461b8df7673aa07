' Manages the customer maintenance form: it fills language-dependent lookup combos, switches the
' form between browse mode and edit mode, prepares new records with generated numbers, and
' validates input before saving. BTNADDRECORD clears the form, sets X to False and enters edit
' mode; BtnSave then calls Validations and picks SAVERECORD or UPDATERECORD from X. Validations
' does more than check: it also creates or updates the customer's ledger account. Option Compare
' Text makes string comparisons ignore case, so the currentLanguage tests match "ar-SA" as well as
' "ar-Sa".
Option Compare Text

Imports Classes
Imports System.Windows.Forms
Imports System.Resources

Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shows Arabic or English country names to match currentLanguage, with CountryID as the value.
	''' Any other language leaves the combo unfilled.
	''' </summary>
	Sub FillCountry()
		If currentLanguage = "ar-Sa" Then
			Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
		ElseIf currentLanguage = "en-Us" Then
			Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
		End If
	End Sub

	''' <summary>
	''' Loads only the cities of the country now selected in CmbCountry, so CmbCountry must be
	''' filled and selected before this is called.
	''' </summary>
	Sub FillCity()
		If currentLanguage = "ar-Sa" Then
			Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
		ElseIf currentLanguage = "en-Us" Then
			Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
		End If
	End Sub

	''' <summary>
	''' After filling, the value is reset to 0 so no identity type is chosen; Validations reads 0 as
	''' "none".
	''' </summary>
	Sub FilltypeDefi()
		If currentLanguage = "ar-Sa" Then
			Clsmain.FILLCOMBOBOX4("InvoiceIndentifyType", "IndNameArb", "ID", CmbTypeDif)
		ElseIf currentLanguage = "en-Us" Then
			Clsmain.FILLCOMBOBOX4("InvoiceIndentifyType", "IndNameEng", "ID", CmbTypeDif)
		End If
		CmbTypeDif.SelectedValue = 0
	End Sub

	''' <summary>
	''' Fills the salesman combo for the current branch and the customer-group combo (MainData rows
	''' with MFrmValue 7), both with the same DataSet. Each combo starts at value 0, meaning nothing
	''' chosen.
	''' </summary>
	Sub FillCombox()
		Dim strselect As String = ""
		Dim ds As New DataSet
		strselect = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
		Clsmain.filldataset(CmbNameSalesman, ds, strselect, "2")
		CmbNameSalesman.SelectedValue = 0
		strselect = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
		Clsmain.filldataset(CmbCustomerGroup, ds, strselect, "2")
		CmbCustomerGroup.SelectedValue = 0
	End Sub

	''' <summary>
	''' Mirrors the layout horizontally for right-to-left display. It only moves controls placed
	''' directly on a TabPage that is itself a child of a top-level form control. New Left = page
	''' width - (Left + Width), so on a 600-wide page a control at Left 50, Width 100 moves to Left
	''' 450.
	''' </summary>
	Sub flipflop()
		For Each ctl As Control In Controls
			Dim Ctls As Control = ctl
			Ctls = Nothing
			For Each newc As Control In ctl.Controls
				If TypeOf newc Is TabPage Then
					For Each item As Control In newc.Controls
						Dim itemsAInvoiceing As Control = item
						itemsAInvoiceing.Location = New Point(CInt(Val(newc.Width - (item.Left + item.Width))), item.Top)
						itemsAInvoiceing = Nothing
					Next
				End If
			Next
		Next
	End Sub

	Sub ArchiveFiles()
		If FYear = True Then
			BtnUndo.Enabled = False
			BtnSave.Enabled = False
			BtnNew.Enabled = False
			BtnEdit.Enabled = False
			BtnDelete.Enabled = False
		End If
	End Sub


	Private Sub SetThisFormPermissions()
		BtnNew.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.AddFlag)
		BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.EditFlag)
		BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.DeleteFlag)
		BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.PrintFlag)
		BtnAddMultAcc.Enabled = BtnNew.Enabled
		BtnReportStatment.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.ViewFlag7nd)
		BtnPurchasesPriceItems.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.PurchasesPriceItems)
		BtnReportOpeningBalance.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.OpeningBalance)
		BtnReportPurchasesMovement.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.ViewFlag3rd)
		BtnDebitLimieCustomer.Enabled = ClsPer.HasPermission(PermissionString, PermissionFlag.DebitLimieCustomer)
	End Sub


	''' <summary>
	''' Loads the search list with the current branch's customers (FrmValueCust 0), using the name
	''' column for the active language.
	''' </summary>
	Sub FillCom()
		If currentLanguage = "ar-Sa" Then
			Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "FrmValueCust", "0", "BranchID", BranchID, LisBSearch)
		ElseIf currentLanguage = "en-Us" Then
			Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "FrmValueCust", "0", "BranchID", BranchID, LisBSearch)
		End If
	End Sub

	''' <summary>
	''' Blanks text boxes and combo boxes placed directly on the form, and text boxes on tab pages
	''' one level down. Controls deeper than that are left as they are. The four balance boxes are
	''' then set to "0" rather than left empty.
	''' </summary>
	Private Sub CLEARDATA()
		For Each CTRL As Object In Me.Controls
			If TypeOf CTRL Is TextBox Or TypeOf CTRL Is ComboBox Then
				CTRL.Text = ""
			End If
			For Each NewC As Control In CTRL.Controls
				If TypeOf NewC Is TabPage Then
					For Each item As Control In NewC.Controls
						If TypeOf item Is TextBox Then
							Dim itemsAInvoiceing As Control = item
							itemsAInvoiceing.Text = ""
							itemsAInvoiceing = Nothing
						End If
					Next
				End If
			Next
		Next
		TxtOpenBal.Text = 0
		TxtDebitBal.Text = 0
		TxtCreditBal.Text = 0
		TxtCurBal.Text = 0
	End Sub


	Private Sub BtnNew_Click(sender As Object, e As System.EventArgs) Handles BtnNew.Click
		BTNADDRECORD()
	End Sub
	''' <summary>
	''' X = False marks insert mode; BTNSAVEANDUPDATERECORD and Validations both branch on it.
	''' </summary>
	Sub BTNADDRECORD()
		X = False
		CLEARDATA()
		BtnEnableFalse()
		TxtCustomerID.Text = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
		' The customer code is the next value among customers (FrmValueCust 0) of this branch
		' only.
		TxtCustomerNo.Text = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 0, "BranchID", BranchID)
		' Finds the parent account (MainAccountNo) of the first existing customer account in the
		' branch. When the lookup gives 0, TxtAccountNo keeps the empty value left by CLEARDATA.
		' Otherwise the new number is the highest AccID under that parent plus one, so a maximum
		' of 120105 gives 120106.
		If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & ")") = 0 Then
		Else
			TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & "))") + 1
		End If
		TxtBarcodeNo.Text = Clsmain.MaxAccount("Select Max(BarcodeNo) from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & "") + 1
		CmbNameSalesman.SelectedValue = 0
		CmbType.SelectedIndex = 0
		CmbPrice.SelectedIndex = 0
		CmbCustomerGroup.SelectedValue = 0
		CmbSpecialOffers.SelectedIndex = 0
		CmbStats.SelectedIndex = 0
		CmbTypeDif.SelectedValue = 0
		ChAddTax.Checked = True
		FillBranchCustomer()
		TabControl1.SelectedIndex = 0
		TxtCustomerNameArb.Focus()
	End Sub


	Function GetC(ByVal CustIDR As String)
		CustomerID = CustIDR
	End Function

	''' <summary>
	''' Walks the control tree depth-first and disables every TextBox and ComboBox at any depth.
	''' Because the trailing lines run at each level of recursion, the search controls are
	''' re-enabled after their containers are processed.
	''' </summary>
	Sub EnableFalseTextBox(ByVal root As Control)
		For Each ctl As Control In root.Controls
			EnableFalseTextBox(ctl)

			If TypeOf ctl Is TextBox Then
				CType(ctl, TextBox).Enabled = False
			End If
			If TypeOf ctl Is ComboBox Then
				CType(ctl, ComboBox).Enabled = False
			End If
		Next ctl
		TxtSearch.Enabled = True
		CmbSearch.Enabled = True
		CmbStatsCu.Enabled = True
		Panel2.Enabled = False
	End Sub

	''' <summary>
	''' Works the same way as EnableFalseTextBox but enables the controls, and it also enables
	''' Panel2.
	''' </summary>
	Sub EnableTrueTextBox(ByVal root As Control)
		For Each ctl As Control In root.Controls
			EnableTrueTextBox(ctl)
			If TypeOf ctl Is TextBox Then
				CType(ctl, TextBox).Enabled = True
			End If
			If TypeOf ctl Is ComboBox Then
				CType(ctl, ComboBox).Enabled = True
			End If
		Next ctl

		TxtSearch.Enabled = True
		CmbSearch.Enabled = True
		CmbStatsCu.Enabled = True
		Panel2.Enabled = True
	End Sub


	''' <summary>
	''' Browse mode: turns off Save and Undo, turns on New, Edit, Delete and Print without checking
	''' ClsPer, and locks the input fields.
	''' </summary>
	Private Sub BTNENABLEDTRUE()
		BtnUndo.Enabled = False
		BtnSave.Enabled = False
		BtnNew.Enabled = True
		BtnEdit.Enabled = True
		BtnExit.Enabled = True
		BtnDelete.Enabled = True
		BtnPrint.Enabled = True
		BtnArchive.Enabled = True
		BtnBranchCustomer.Enabled = True
		LisBSearch.Enabled = True
		EnableFalseTextBox(Me)
		BtnBrowse.Enabled = False
		BtnAddMultAcc.Enabled = True
	End Sub

	''' <summary>
	''' Edit mode: only Save and Undo remain active, navigation and the search list are locked, and
	''' the input fields are opened.
	''' </summary>
	Private Sub BtnEnableFalse()
		BtnSave.Enabled = True
		BtnUndo.Enabled = True
		BtnNew.Enabled = False
		BtnEdit.Enabled = False
		BtnExit.Enabled = False
		BtnDelete.Enabled = False
		BtnPrint.Enabled = False
		BtnArchive.Enabled = False
		BtnBranchCustomer.Enabled = False
		LisBSearch.Enabled = False
		EnableTrueTextBox(Me)
		BtnBrowse.Enabled = True
		BtnAddMultAcc.Enabled = False
	End Sub

	Private Sub BTNSAVEANDUPDATERECORD()
		If Validations() = True Then
			If X = False Then
				SAVERECORD()
			ElseIf X = True Then
				UPDATERECORD()
			End If
		End If
	End Sub

	Private Sub BtnSave_Click(sender As Object, e As System.EventArgs) Handles BtnSave.Click
		BTNSAVEANDUPDATERECORD()
	End Sub

	''' <summary>
	''' When the active language's counterpart name is blank, the name typed in the active language
	''' is copied into it, so both name columns get a value before the duplicate check and account
	''' creation.
	''' </summary>
	Sub TestLanguege()
		If currentLanguage = "ar-Sa" And TxtCustomerNameEng.Text.Trim = "" Then
			TxtCustomerNameEng.Text = TxtCustomerNameArb.Text
		ElseIf currentLanguage = "en-Us" And TxtCustomerNameArb.Text.Trim = "" Then
			TxtCustomerNameArb.Text = TxtCustomerNameEng.Text
		End If
	End Sub

	''' <summary>
	''' Checks run in a fixed order. The first failure moves to the tab that holds the field, shows
	''' a message, focuses the field and returns False. If every check passes, the ledger account is
	''' written here as a side effect.
	''' </summary>
	Public Function Validations() As Boolean
		TestLanguege()
		Validations = True
		If TxtCustomerNo.Text = "" Then
			TabControl1.SelectedIndex = 0
			MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
			TxtCustomerNo.Focus()
			Validations = False
			Exit Function
		End If
		If currentLanguage = "ar-Sa" Then
			If TxtCustomerNameArb.Text = "" Then
				TabControl1.SelectedIndex = 0
				MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
				TxtCustomerNameArb.Focus()
				Validations = False
				Exit Function
			End If
		ElseIf currentLanguage = "en-Us" Then
			If TxtCustomerNameEng.Text = "" Then
				TabControl1.SelectedIndex = 0
				MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
				TxtCustomerNameEng.Focus()
				Validations = False
				Exit Function
			End If
		End If
		If TxtAccountNo.Text = "" Or TxtAccountNo.Text = "0" Then
			TabControl1.SelectedIndex = 0
			MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
			TxtAccountNo.Focus()
			Validations = False
			Exit Function
		End If
		If X = False Then
			If Clsmain.GetCount7("ProviderCustomers", "PCName", "ProviderCustomerID", "FrmValueCust", "0", "BranchID", BranchID) <> "0" Then
				TabControl1.SelectedIndex = 0
				MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
				TxtCustomerNo.Focus()
				Validations = False
				Exit Function
			End If
		End If

		If currentLanguage = "ar-Sa" Then
			' GetCountNot9 is given the current customer code as its last pair. Any count other
			' than "0" means the name is already used in this branch.
			If Clsmain.GetCountNot9("ProviderCustomers", "PCName", TxtCustomerNameArb.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerNo.Text) <> "0" Then
				TabControl1.SelectedIndex = 0
				MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
				TxtCustomerNameArb.Focus()
				Validations = False
				Exit Function
			End If
		ElseIf currentLanguage = "en-Us" Then
			If Clsmain.GetCountNot9("ProviderCustomers", "PCNameEng", TxtCustomerNameEng.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerNo.Text) <> "0" Then
				TabControl1.SelectedIndex = 0
				MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
				TxtCustomerNameEng.Focus()
				Validations = False
				Exit Function
			End If
		End If
		If TxtCustomerAddressArb.Text.TrimEnd = "" Then
			TabControl1.SelectedIndex = 0
			MessageBox.Show(Clsmain.GetMsg("Address"), Clsmain.GetMsg("HeaderRepN"))
			TxtCustomerAddressArb.Focus()
			Validations = False
			Exit Function
		End If
		If TxtDist.Text = "" Then
			MessageBox.Show(Clsmain.GetMsg("District"), Clsmain.GetMsg("HeaderRepN"))
			TxtDist.Focus()
			Validations = False
			Exit Function
		End If
		' Postal code must be exactly 5 characters after trimming; the building number and the sub
		' number below must each be exactly 4.
		If Len(TxtZip.Text.Trim) <> 5 Then
			TabControl1.SelectedIndex = 0
			MessageBox.Show(Clsmain.GetMsg("PBox"), Clsmain.GetMsg("HeaderRepN"))
			TxtZip.Focus()
			Validations = False
			Exit Function
		End If
		If Len(TxtBulidNo.Text.Trim) <> 4 Then
			TabControl1.SelectedIndex = 0
			MessageBox.Show(Clsmain.GetMsg("BulidNo"), Clsmain.GetMsg("HeaderRepN"))
			TxtBulidNo.Focus()
			Validations = False
			Exit Function
		End If
		If Len(TxtSubNo.Text.Trim) <> 4 Then
			TabControl1.SelectedIndex = 0
			MessageBox.Show(Clsmain.GetMsg("SubNo"), Clsmain.GetMsg("HeaderRepN"))
			TxtSubNo.Focus()
			Validations = False
			Exit Function
		End If

		' The tax number is optional. When it is given, it must be 15 characters long and both its
		' first and last digits must be 3: "300000000000003" passes, and "312345678901234" fails
		' on its last digit.
		If TxtTaxNo.Text.Trim <> "" Then
			If Len(TxtTaxNo.Text.Trim) <> 15 Then
				TabControl1.SelectedIndex = 1
				MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
				TxtTaxNo.Focus()
				Validations = False
				Exit Function
			End If
			Dim sendStartTx As String = TxtTaxNo.Text.Substring(0, 1)
			Dim sendEndTx As String = TxtTaxNo.Text.Substring(Len(TxtTaxNo.Text) - 1, 1)
			If Val(sendStartTx) <> 3 Or Val(sendEndTx) <> 3 Then
				TabControl1.SelectedIndex = 1
				MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
				TxtTaxNo.Focus()
				Validations = False
				Exit Function
			End If
		End If
		' Choosing an identity type makes the identity number required.
		If CmbTypeDif.SelectedValue <> 0 Then
			If TxtIdnitityNo.Text.Trim = "" Then
				TabControl1.SelectedIndex = 1
				MessageBox.Show(Clsmain.GetMsg("DefinNo"), Clsmain.GetMsg("HeaderRepN"))
				TxtIdnitityNo.Focus()
				Validations = False
				Exit Function
			End If
		End If
		' Settings are reloaded first so the CustomerMobileCards and EnterIndentifyCustomer flags
		' read below reflect current configuration.
		ClsSys.GetSettingSystemDiscount()
		If ClsSys.CustomerMobileCards Then
			If TxtMobile.Text.Trim = "" Then
				TabControl1.SelectedIndex = 0
				MessageBox.Show(Clsmain.GetMsg("PleaseCustomerMobile"), Clsmain.GetMsg("HeaderRepN"))
				TxtMobile.Focus()
				Validations = False
				Exit Function
			End If
		End If
		' When this setting is on, both the type and the number are required. Focus goes to the
		' type combo first if it is unset.
		If ClsSys.EnterIndentifyCustomer Then
			If TxtIdnitityNo.Text.Trim = "" Or CmbTypeDif.SelectedValue = 0 Then
				TabControl1.SelectedIndex = 1
				MessageBox.Show(Clsmain.GetMsg("EnterIndentifyCustomer"), Clsmain.GetMsg("HeaderRepN"))
				If CmbTypeDif.SelectedValue = 0 Then
					CmbTypeDif.Focus()
				Else
					TxtIdnitityNo.Focus()
				End If
				Validations = False
				Exit Function
			End If
		End If
		If TxtAccountNo.Text <> "" Then
			If TxtAccountNo.Text <> "0" Then
				If Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerNo.Text) <> "0" Then
					TabControl1.SelectedIndex = 0
					MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
					TxtCustomerNameArb.Focus()
					Validations = False
					Exit Function
				End If
			End If
		End If
		If TxtAccountNo.Text <> "0" Then
			If TxtAccountNo.Text.ToString <> "" Then
				' A count of "0" means no other customer in the branch uses this account number.
				' Insert mode then creates the account under the parent found in BTNADDRECORD, and
				' edit mode updates its names and tax number. Any other count rejects the save.
				If Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "FrmValueCust", "0", "BranchID", BranchID, "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
					If X = False Then
						Clsmain.SaveAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & ")"), "True", TxtTaxNo.Text, TxtCustomerNameEng.Text, 0, 0)
					Else
						Clsmain.UpdateAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, TxtTaxNo.Text, TxtCustomerNameEng.Text)
					End If
				Else
					TabControl1.SelectedIndex = 0
					MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
					TxtCustomerNameArb.Focus()
					Validations = False
				End If
			End If
		End If
	End Function
End Class
