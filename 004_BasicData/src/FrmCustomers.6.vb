' Maintains customer records: loads a customer row from ProviderCustomers (always filtered by
' FrmValueCust=0) into the edit controls, takes names and tax number from TreeAccount, and shows
' balance totals from AccountBalance for the current BranchID and FinancialID. Typing in TxtSearch
' refills LisBSearch through Clsmain, and buttons open related forms with the current account
' number or customer ID. After a pick or edit dialog closes, several handlers refill combo boxes
' so new entries appear. Module-level values shared with other forms (BranchID, FinancialID,
' currentLanguage, AccNoR, CustomerID) carry context between them. Option Compare Text makes
' string comparisons case-insensitive, including the currentLanguage checks.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up every AccountBalance row for the account in TxtAccountNo, limited to the current
    ''' branch and financial year, and shows the totals rounded to two decimals. Any exception is
    ''' swallowed, so on failure the balance boxes keep their previous contents.
    ''' </summary>
    Public Function ShowDataBalance()
        Try
            Dim ConNW As New SqlConnection
            ConNW.ConnectionString = SqlConstring
            Dim CommandNW As New SqlCommand
            CommandNW.Connection = ConNW
            ConNW.Open()
            ' isnull(...,0) turns the NULL that SUM gives when no rows match into 0. Example:
            ' StartDebit 500, StartCredit 200, BalanceDebit 300, BalanceCredit 100 gives
            ' StartBalance 300 and CurrentBalance 300+300-100 = 500.
            CommandNW.CommandText = "Select isnull(Sum(StartDebit-StartCredit),0) AS StartBalance,isnull(Sum(BalanceDebit),0) as BalanceDebit, isnull(Sum(BalanceCredit),0) as BalanceCredit,isnull(Sum(StartDebit-StartCredit+BalanceDebit-BalanceCredit),0) as CurrentBalance from AccountBalance where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & ""
            ' Only AccID is sent as a parameter; BranchID and FinancialID are joined into the SQL
            ' text.
            CommandNW.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            Dim ReaderNW As SqlDataReader = CommandNW.ExecuteReader
            If ReaderNW.Read Then
                ' Val turns the database value into a Double, and Math.Round keeps two decimals,
                ' so 1234.567 shows as 1234.57.
                TxtOpenBal.Text = Math.Round(Val(ReaderNW("StartBalance")), 2)
                TxtDebitBal.Text = Math.Round(Val(ReaderNW("BalanceDebit")), 2)
                TxtCreditBal.Text = Math.Round(Val(ReaderNW("BalanceCredit")), 2)
                TxtCurBal.Text = Math.Round(Val(ReaderNW("CurrentBalance")), 2)
                LblMaxDebit.Text = Math.Round(Val(ReaderNW("MaxBalance")), 2)
                lblDayNo.Text = Val(ReaderNW("AccPeriod"))
            Else
                TxtOpenBal.Text = 0
                TxtDebitBal.Text = 0
                TxtCreditBal.Text = 0
                TxtCurBal.Text = 0
                LblMaxDebit.Text = 0
                lblDayNo.Text = 0
            End If
            ReaderNW.Close()
            ConNW.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Fills the customer controls from the first ProviderCustomers row for the given account. If
    ''' there is no row, the controls are left unchanged. Because exceptions are swallowed, an error
    ''' partway through leaves the fields set before it already filled.
    ''' </summary>
    Public Function ShowDataReady(ByVal AccIDR As String)
        Try
            Dim Con As New SqlConnection
            Con.ConnectionString = SqlConstring
            Dim command4 As New SqlCommand
            command4.Connection = Con
            Con.Open()

            command4.CommandText = "Select * from ProviderCustomers where AccID =@AccID And FrmValueCust=0"
            command4.Parameters.AddWithValue("@AccID", AccIDR)
            Dim Reader4 As SqlDataReader = command4.ExecuteReader
            If Reader4.Read = True Then
                TxtCustomerNameArb.Text = Reader4("PCName").ToString
                TxtCustomerNameEng.Text = Reader4("PCNameEng").ToString
                TxtCustomerContactArb.Text = Reader4("PCPerson").ToString
                TxtCustomerAddressArb.Text = Reader4("PCAddress").ToString
                TxtFax.Text = Reader4("Fax").ToString
                TxtAccountNo.Text = Reader4("AccID").ToString
                TxtMobile.Text = Reader4("Mobile").ToString
                TxtEmail.Text = Reader4("EMail").ToString
                TxtZip.Text = Reader4("Zip").ToString
                TxtPOBox.Text = Reader4("PBox").ToString
                TxtPhone.Text = Reader4("Phone").ToString
                TxtDiscountCash.Text = Val(Reader4("DiscountPriceValue").ToString)
                TxtNotes.Text = Reader4("Notes1").ToString
                TxtBarcodeNo.Text = Reader4("BarcodeNo").ToString
                ' FillCity has to run after the country is set and before CityID is applied, so
                ' the city list holds that country's cities. Setting the city first would select
                ' against the old list.
                CmbCountry.SelectedValue = Reader4("CountryID").ToString
                FillCity()
                CmbCity.SelectedValue = Reader4("CityID").ToString
                ' The stored DiscountPriceType is used directly as a list position; the string is
                ' converted to an Integer implicitly.
                CmbPrice.SelectedIndex = Reader4("DiscountPriceType").ToString
                TxtTaxNo.Text = Reader4("TaxNo").ToString
                ' Taxable goes through its string form and is converted to Boolean when assigned
                ' to Checked.
                ChAddTax.Checked = Reader4("Taxable").ToString
                CmbType.SelectedIndex = Val(Reader4("PCType").ToString)
                CmbCustomerGroup.SelectedValue = Val(Reader4("GroupNo").ToString)
                TxtIdnitityNo.Text = Reader4("IdnitityNo").ToString
                CmbTypeDif.SelectedValue = Reader4("TypeIdnitityNo").ToString
                TxtBulidNo.Text = Reader4("PCBulidNo").ToString
                TxtSubNo.Text = Reader4("PCExtraNo").ToString
                TxtGroupVatNo.Text = Reader4("PCGroupVATNo").ToString
                TxtDist.Text = Reader4("PCIDistrict").ToString
                CmbSpecialOffers.SelectedIndex = Val(Reader4("SpecialOffersID").ToString)
                ' The string is converted to Boolean for the comparison: a false status selects
                ' entry 1 and a true status selects entry 0.
                If Reader4("PcStatus").ToString = False Then
                    CmbStats.SelectedIndex = 1
                Else
                    CmbStats.SelectedIndex = 0

                End If

            End If
            Reader4.Close()
            Con.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs the search again on every keystroke. CmbSearch chooses the matched column: 0 code, 1
    ''' name, 2 TaxNo, 3 Phone, 4 PCPerson, 5 Notes1, 6 salesman. For 0 to 5 the name column follows
    ''' the language (PCName for ar-Sa, PCNameEng for en-Us). Any other language value makes no
    ''' call. Every call passes the FrmValueCust=0 filter, the branch and the CmbStatsCu index.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSearch.TextChanged
        'TxtSearch_TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "ProviderCustomerCode", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "ProviderCustomerCode", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

            End If

        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "PCName", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "PCNameEng", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

            End If

        ElseIf CmbSearch.SelectedIndex = 2 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "TaxNo", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "TaxNo", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

            End If
        ElseIf CmbSearch.SelectedIndex = 3 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "Phone", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "Phone", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

            End If
        ElseIf CmbSearch.SelectedIndex = 4 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "PCPerson", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "PCPerson", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

            End If
        ElseIf CmbSearch.SelectedIndex = 5 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "Notes1", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "Notes1", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

            End If
        ElseIf CmbSearch.SelectedIndex = 6 Then
            ' Index 6 uses a different helper and always passes PCName, whatever the language.
            Clsmain.SearchCustomerSalesman("ProviderCustomers", "PCName", "ProviderCustomerID", "SalName", Me.TxtSearch.Text, "FrmValueCust", 0, Me.LisBSearch, "BranchID", BranchID, CmbStatsCu.SelectedIndex)

        End If

    End Sub

    ''' <summary>
    ''' The tree form returns the chosen account through the shared AccNoR, where "0" means nothing
    ''' was picked. ShowData runs before ShowDataReady, so an existing customer row overwrites the
    ''' names and tax number taken from the account tree.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowse.Click
        'BtnBrowse_Click
        Dim Frmtr As New FrmTreeAccount
        Frmtr.ShowDialog()
        TxtAccountNo.Text = AccNoR
        If TxtAccountNo.Text.ToString <> "0" Then
            ShowData(TxtAccountNo.Text)
            ShowDataReady(TxtAccountNo.Text)
            TxtCustomerNameArb.Focus()
        End If
        ' Resets the shared value so the next browse does not reuse this pick.
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Copies the account's Arabic and English names and its tax number from TreeAccount into the
    ''' form. If no row matches, or an error occurs, the controls are left as they were.
    ''' </summary>
    Public Function ShowData(ByVal AccIDR As String)
        Try
            Dim Con As New SqlConnection
            Con.ConnectionString = SqlConstring
            Dim command4 As New SqlCommand
            command4.Connection = Con
            Con.Open()

            command4.CommandText = "Select AccName,AccNameEng,TaxNo from TreeAccount where AccID =@AccID"
            command4.Parameters.AddWithValue("@AccID", AccIDR)
            Dim Reader4 As SqlDataReader = command4.ExecuteReader
            If Reader4.Read = True Then
                TxtCustomerNameArb.Text = Reader4("AccName").ToString
                TxtCustomerNameEng.Text = Reader4("AccNameEng").ToString
                TxtTaxNo.Text = Reader4("TaxNo").ToString

            End If
            Reader4.Close()
            Con.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Digit-only filter shared by several text boxes. Enter (13), NUL (0) and Backspace (8) always
    ''' pass, any character IsNumeric accepts passes, and all other keys are dropped with
    ''' Handled=True. For example, '7' is kept and 'a' is rejected.
    ''' </summary>
    Private Sub TxtCustomerNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCustomerNo.KeyPress, TxtMobile.KeyPress, TxtPhone.KeyPress, TxtFax.KeyPress, TxtBarcodeNo.KeyPress, TxtTaxNo.KeyPress, TxtIdnitityNo.KeyPress, TxtGroupVatNo.KeyPress
        'TxtCustomerNo_KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the country, not when code sets
    ''' SelectedValue, which is why ShowDataReady calls FillCity itself.
    ''' </summary>
    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        'CmbCountry_SelectionChangeCommitted
        FillCity()
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        'BtnPrint_Click
        BTNPRINTED()

    End Sub
    ''' <summary>
    ''' Builds the list report query on ViewPrintCustomerProvider for this branch's customers. An
    ''' empty search prints all of them. Search index 0 filters by a code prefix and index 1 by a
    ''' name prefix in the language's name column. Other indices leave Str empty. The report file
    ''' also depends on the language, and all errors are swallowed.
    ''' </summary>
    Sub BTNPRINTED()
        Try

            Dim Str As String = ""

            Dim DSreport As New Reports.DSReport
            If Me.TxtSearch.Text = "" Then
                Str = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0"
            Else
                If Me.CmbSearch.SelectedIndex = 0 Then
                    ' Single quotes are doubled and N marks the literal as Unicode, so typing O'Ne
                    ' produces LIKE N'O''Ne%'.
                    Str = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and ProviderCustomerCode  like N'" & Replace(Me.TxtSearch.Text, "'", "''") & "%'"
                ElseIf Me.CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        Str = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and PCName  like N'" & Replace(Me.TxtSearch.Text, "'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        Str = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and PCNameEng  like N'" & Replace(Me.TxtSearch.Text, "'", "''") & "%'"

                    End If

                End If
            End If
            Dim ReportPath As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & "\Customers.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\CustomersEng.rpt"
            End If

            Dim Report As New Reports.ClsReport
            Call Report.SetvaluesForReport(Str, DSreport, ReportPath, "ViewPrintCustomerProvider")
            Dim RPT As New Reports.FrmMainReport
            RPT.Show()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints a card for the customer number in TxtCustomerNo only, and does nothing when that box
    ''' is empty. The company's Arabic name from CompanyInformation is added as a literal column
    ''' named Notes2. Val makes the code numeric, so "12a" becomes 12.
    ''' </summary>
    Sub BTNPRINTEDCARD()
        Try

            Dim Str As String = ""

            Dim DSreport As New Reports.DSReport
            If Me.TxtCustomerNo.Text <> "" Then
                Str = "Select ProviderCustomerCode,PCName,AccID,BarcodeNo,N'" & Clsmain.GetEnter2("CompanyInformation", "CINameArb") & "' as Notes2 from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=0 and ProviderCustomerCode=" & Val(Me.TxtCustomerNo.Text) & ""
            Else
                Return
            End If
            Dim ReportPath As String = ""
            ReportPath = Application.StartupPath & "\CustomersCard.rpt"

            Dim Report As New Reports.ClsReport
            Call Report.SetvaluesForReport(Str, DSreport, ReportPath, "ViewPrintCustomerProvider")
            Dim RPT As New Reports.FrmMainReport
            RPT.Show()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only Backspace gets through, so the account number can be cleared but not typed; it is
    ''' filled by BtnBrowse or ShowDataReady.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        If Asc(e.KeyChar) = 8 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub

    ''' <summary>
    ''' Releasing the Ctrl key reloads the salesman list for the branch and then restores the
    ''' previous selection by value. On Error Resume Next skips any step that fails, such as
    ''' converting a missing SelectedValue to Integer.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        'CmbNameSalesman_KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case e.KeyCode.ControlKey
                Dim Index As Integer
                Index = CmbNameSalesman.SelectedValue

                Dim str As String = ""
                Dim ds As New DataSet
                str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & "" & ""
                Clsmain.filldataset(CmbNameSalesman, ds, str, "2")

                CmbNameSalesman.SelectedValue = Index
        End Select
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' After the country editor closes, reloads the countries, selects the one the dialog reports
    ''' in COID if it is not empty, and then reloads cities because the country may have changed.
    ''' </summary>
    Private Sub BtnCountry_Click(sender As System.Object, e As System.EventArgs) Handles BtnCountry.Click
        'BtnCountry_Click
        Dim FrmCoun As New FrmCountries
        FrmCoun.ShowDialog()
        FillCountry()
        If FrmCoun.COID <> "" Then
            CmbCountry.SelectedValue = FrmCoun.COID
        End If
        FillCity()

    End Sub

    ''' <summary>
    ''' Reloads the cities after the editor closes and selects CIID when the dialog set one.
    ''' </summary>
    Private Sub BtnCity_Click(sender As System.Object, e As System.EventArgs) Handles BtnCity.Click
        'BtnCity_Click
        Dim FrmCit As New FrmCitys
        FrmCit.ShowDialog()

        FillCity()
        If FrmCit.CIID <> "" Then
            CmbCity.SelectedValue = FrmCit.CIID
        End If
    End Sub

    ''' <summary>
    ''' Opens the account statement as a sibling MDI child for the current account and branch, with
    ''' CoID 0.
    ''' </summary>
    Private Sub BtnReportStatment_Click(sender As System.Object, e As System.EventArgs) Handles BtnReportStatment.Click
        'BtnReportStatment_Click
        Dim Frm As New Accounting.FrmReportOfStatmentAccount
        Frm.AccNID = TxtAccountNo.Text
        Frm.BrID = BranchID
        Frm.CoID = 0
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub

    Private Sub BtnReportOpeningBalance_Click(sender As System.Object, e As System.EventArgs) Handles BtnReportOpeningBalance.Click
        'BtnReportOpeningBalance_Click
        Dim Frm As New Accounting.FrmOpeningBalance
        Frm.AccRID = TxtAccountNo.Text
        Frm.MdiParent = Me.MdiParent
        Frm.Show()

    End Sub

    ''' <summary>
    ''' Hands the customer ID to the price form through its Account method before showing it.
    ''' </summary>
    Private Sub BtnPurchasesPriceItems_Click(sender As System.Object, e As System.EventArgs) Handles BtnPurchasesPriceItems.Click
        'BtnPurchasesPriceItems_Click
        Dim FrmPS As New PointOfSales.FrmPriceSalesItems
        FrmPS.Account(TxtCustomerID.Text)
        FrmPS.MdiParent = Me.MdiParent
        FrmPS.Show()
    End Sub

    Private Sub BtnReportPurchasesMovement_Click(sender As System.Object, e As System.EventArgs) Handles BtnReportPurchasesMovement.Click
        'BtnReportPurchasesMovement_Click
        Dim Frm As New PointOfSales.FrmMovementsSalesInvoice
        Frm.Account(TxtCustomerID.Text)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub

    ''' <summary>
    ''' When the shared CustomerID was set before this form opened, selects that customer in the
    ''' search list.
    ''' </summary>
    Private Sub FrmCustomers_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If CustomerID <> "" Then
            LisBSearch.SelectedValue = CustomerID
        End If
    End Sub

    ''' <summary>
    ''' Opens the debit limit form for the current account with TypeAccID 0.
    ''' </summary>
    Private Sub BtnDebitLimieCustomer_Click(sender As System.Object, e As System.EventArgs) Handles BtnDebitLimieCustomer.Click
        'BtnDebitLimieCustomer_Click
        Dim Rp As New Accounting.FrmDebitLimit
        Rp.TypeAccNo = TxtAccountNo.Text
        Rp.TypeAccID = 0
        Rp.MdiParent = Me.MdiParent
        Rp.Show()

    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to match the field: Arabic here and English for the English
    ''' name.
    ''' </summary>
    Private Sub TxtCustomerNameArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNameArb.GotFocus
        'TxtCustomerNameArb_GotFocus
        Clsmain.SetKeyboardLanguage("AR")

    End Sub

    Private Sub TxtCustomerNameEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNameEng.GotFocus
        'TxtCustomerNameEng_GotFocus
        Clsmain.SetKeyboardLanguage("EN")

    End Sub

    ''' <summary>
    ''' Puts the current customer ID in the shared CustomerID while the branches dialog is open,
    ''' then clears it so later readers, such as this form's Shown handler, don't pick it up. The
    ''' branch list is refreshed after the dialog closes.
    ''' </summary>
    Private Sub BtnBranchCustomer_Click(sender As System.Object, e As System.EventArgs) Handles BtnBranchCustomer.Click
        'BtnBranchCustomer_Click
        CustomerID = TxtCustomerID.Text
        Dim Br As New FrmCustomersBranches
        Br.ShowDialog()
        CustomerID = ""
        FillBranchCustomer()

    End Sub

    ''' <summary>
    ''' Ctrl key release reloads the customer groups (MainData rows with MFrmValue=7) and restores
    ''' the selected value, ignoring any errors.
    ''' </summary>
    Private Sub CmbCustomerGroup_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerGroup.KeyUp
        'CmbCustomerGroup_KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case e.KeyCode.ControlKey
                Dim Index As Integer
                Index = CmbCustomerGroup.SelectedValue

                Dim str As String = ""
                Dim ds As New DataSet
                str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
                Clsmain.filldataset(CmbCustomerGroup, ds, str, "2")

                CmbCustomerGroup.SelectedValue = Index
        End Select
    End Sub

    Private Sub CmbCustomerGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCustomerGroup.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Accepts only digits (48 to 57), '.' (46) and Backspace (8); every other key is dropped.
    ''' </summary>
    Private Sub TxtDiscountCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountCash.KeyPress
        'TxtDiscountCash_KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then

        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Caps the discount at 100 when the box loses focus, so 150 becomes 100; values of 100 or less
    ''' are kept.
    ''' </summary>
    Private Sub TxtDiscountCash_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.Leave
        'TxtDiscountCash_Leave
        If Val(TxtDiscountCash.Text) > 100 Then TxtDiscountCash.Text = 100
    End Sub

    Private Sub BtnPrintCard_Click(sender As Object, e As EventArgs) Handles BtnPrintCard.Click
        BTNPRINTEDCARD()
    End Sub

    Private Sub BtnArchive_Click(sender As System.Object, e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    ''' <summary>
    ''' Opens the document scanner for the current customer number with FrmR set to 8, only when a
    ''' number is present.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If Me.TxtCustomerNo.Text <> "" Then
            Dim F As New FrmScanerDoc
            F.DocNoR = Me.TxtCustomerNo.Text
            F.FrmR = 8
            F.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Lets the user pick another account. When the dialog's AccNoR is not "0", it is passed to
    ''' FillDataAccounts, and then it is reset on that dialog instance.
    ''' </summary>
    Private Sub BtnAddMultAcc_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddMultAcc.Click
        'BtnAddMultAcc_Click
        Dim Frm As New Accounting.FrmTreeAccount
        Frm.ShowDialog()
        If Frm.AccNoR <> "0" Then
            FillDataAccounts(Frm.AccNoR)
        End If
        Frm.AccNoR = 0
    End Sub
End Class
