' Backs the provider form with a balance display, keystroke filters, report printing and buttons
' that open related country, city, accounting and purchase forms. ShowDataBalance sums
' AccountBalance rows for the account in TxtAccountNo, limited by the shared BranchID and
' FinancialID, and writes four figures into text boxes. Both print routines build a SELECT over
' ViewPrintCustomerProvider, pass it with a report file path to ClsReport.SetvaluesForReport, and
' then open FrmMainReport. GetC must run before the form is shown, because the Shown handler reads
' the CustomerID it stores. FillDataAccounts turns eligible child accounts of a chosen tree
' account into providers, one add-fill-save cycle per row.
Option Compare Text

Imports System.Data.SqlClient
Imports Classes
Imports Purchases
Imports Accounting
Imports Reports


Partial Public Class FrmProviders
    Inherits System.Windows.Forms.Form


    Public Function ShowDataBalance()

        Try

            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd1 As New SqlCommand
            Cmd1.Connection = Cn
            Cn.Open()
            ' Each sum is wrapped in isnull, so an account with no rows yields zeros instead of
            ' NULL. CurrentBalance is the opening net plus the period net. For example, StartDebit
            ' 500, StartCredit 200, BalanceDebit 100 and BalanceCredit 50 give StartBalance 300
            ' and CurrentBalance 350.
            Cmd1.CommandText = "Select isnull(Sum(StartDebit-StartCredit),0) AS StartBalance,isnull(Sum(BalanceDebit),0) as BalanceDebit, isnull(Sum(BalanceCredit),0) as BalanceCredit,isnull(Sum(StartDebit-StartCredit+BalanceDebit-BalanceCredit),0) as CurrentBalance from AccountBalance where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & ""
            ' Only the account number goes in as a parameter; branch and financial ids are joined
            ' into the command text above.
            Cmd1.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            Dim rd As SqlDataReader = Cmd1.ExecuteReader
            If rd.Read Then
                ' Val converts the column and Math.Round keeps two decimals, so 1234.567 is shown
                ' as 1234.57.
                TxtOpenBal.Text = Math.Round(Val(rd("StartBalance")), 2)
                TxtDebitBal.Text = Math.Round(Val(rd("BalanceDebit")), 2)
                TxtCreditBal.Text = Math.Round(Val(rd("BalanceCredit")), 2)
                TxtCurBal.Text = Math.Round(Val(rd("CurrentBalance")), 2)

            Else
                TxtOpenBal.Text = 0
                TxtDebitBal.Text = 0
                TxtCreditBal.Text = 0
                TxtCurBal.Text = 0
            End If
            ' The reader is closed before the connection. If any step above throws, the Catch
            ' leaves the four boxes unchanged.
            rd.Close()
            Cn.Close()


        Catch ex As Exception


        End Try
    End Function


    Private Sub TxtDiscountCash_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountCash.KeyPress
        ' Digits, the decimal point and backspace (code 8) get through. Every other key is
        ' discarded by setting Handled.
        If Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9") Then
        ElseIf Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' One filter serves eight text boxes. It lets through Enter (13), code 0, backspace (8) and
    ''' any character IsNumeric accepts, and blocks everything else.
    ''' </summary>
    Private Sub TxtCustomerNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCustomerNo.KeyPress, TxtMobile.KeyPress, TxtPhone.KeyPress, TxtFax.KeyPress, TxtTaxNo.KeyPress, TxtBarcodeNo.KeyPress, TxtIdnitityNo.KeyPress, TxtGroupVatNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub


    Private Sub TxtCustomerNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerNo.TextChanged

    End Sub

    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged

    End Sub

    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on a user choice, so the city list reloads only when the
        ' user actually picks a country.
        FillCity()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try

            Dim Condition As String = ""
            Dim RepDataSet As New DSReport
            ' An empty search prints every provider of the branch with FrmValueCust=1. Otherwise
            ' index 0 of CmbSearch filters by code prefix and index 1 filters by name prefix.
            If TxtSearch.Text = "" Then
                Condition = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    ' Doubling single quotes keeps the literal intact: O'Neil becomes O''Neil, and
                    ' the trailing % makes it a prefix match.
                    Condition = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and ProviderCustomerCode  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    ' Option Compare Text makes these language comparisons case-insensitive. If
                    ' the language matches neither value, Condition stays empty.
                    If currentLanguage = "ar-Sa" Then
                        Condition = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and PCName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        Condition = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and PCNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If

                End If

            End If

            ' The report file is taken from the application's startup folder. The Arabic or
            ' English layout is chosen by the current language.
            Dim ReportName As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\Providers.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ProvidersEng.rpt"
            End If
            Dim Clsm As New ClsReport
            ' The query, an empty DSReport, the report path and the view name are handed over
            ' before FrmMainReport is created and shown.
            Clsm.SetvaluesForReport(Condition, RepDataSet, ReportName, "ViewPrintCustomerProvider")
            Dim FrmObj2 As New Reports.FrmMainReport
            FrmObj2.Show()


        Catch ex As Exception

        End Try
    End Function


    Private Sub TxtPhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPhone.TextChanged

    End Sub

    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        ' Only backspace is accepted, so the account number can be cleared by the user but is
        ' filled in by code, for example in FillDataAccounts.
        If Asc(e.KeyChar) = 8 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TxtAccountNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub

    Private Sub BtnCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCountry.Click
        Dim FrmObj As New FrmCountries
        FrmObj.ShowDialog()
        ' The country list is reloaded after the dialog closes, so a country added there exists
        ' before its COID is selected. FillCity then loads cities for the selected country.
        FillCountry()
        If FrmObj.COID <> "" Then
            CmbCountry.SelectedValue = FrmObj.COID
        End If
        FillCity()
    End Sub

    Private Sub BtnCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCity.Click
        Dim FrmObj As New FrmCitys

        FrmObj.ShowDialog()
        ' The city list is reloaded first so that the CIID returned by the dialog can be found in
        ' it.
        FillCity()
        If FrmObj.CIID <> "" Then
            CmbCity.SelectedValue = FrmObj.CIID
        End If
    End Sub
    ''' <summary>
    ''' This only stores the id. It takes effect when FrmProviders_Shown selects it in LisBSearch.
    ''' </summary>
    Public Function GetC(ByVal CustIDR As String)
        CustomerID = CustIDR
    End Function

    Private Sub FrmProviders_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If CustomerID <> "" Then
            LisBSearch.SelectedValue = CustomerID
        End If
    End Sub

    Private Sub TxtCustomerNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerNameArb.GotFocus
        ' Switches the keyboard layout to Arabic while the Arabic name box has focus. The English
        ' name box does the same for English.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtCustomerNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNameArb.TextChanged

    End Sub

    Private Sub BtnReportStatment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportStatment.Click

        Dim frm As New Accounting.FrmReportOfStatmentAccount
        ' The statement form receives the account number and current branch, with CoID set to 0.
        ' It opens as a child of the same MDI parent.
        frm.AccNID = TxtAccountNo.Text
        frm.BrID = BranchID
        frm.CoID = 0
        frm.MdiParent = Me.MdiParent
        frm.Show()

    End Sub

    Private Sub BtnReportOpeningBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportOpeningBalance.Click
        Dim frm As New Accounting.FrmOpeningBalance
        frm.AccRID = TxtAccountNo.Text
        frm.MdiParent = Me.MdiParent
        frm.Show()
    End Sub

    Private Sub BtnPurchasesPriceItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPurchasesPriceItems.Click
        Dim FrmObj As New FrmPricePurchaseItems
        ' The purchase forms are keyed by TxtCustomerID rather than by the account number.
        FrmObj.Account(TxtCustomerID.Text)
        FrmObj.MdiParent = Me.MdiParent
        FrmObj.Show()
    End Sub
    Private Sub BtnReportPurchasesMovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReportPurchasesMovement.Click
        Dim FrmObj As New FrmMovementsPurchaseInvoice
        FrmObj.Account(TxtCustomerID.Text)
        FrmObj.MdiParent = Me.MdiParent
        FrmObj.Show()
    End Sub
    Private Sub BtnArchive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    Sub BTNARCHIVERECORED()
        ' The scanner dialog opens modally, and only when a provider code is present.
        If TxtCustomerNo.Text <> "" Then
            Dim FrmO As New FrmScanerDoc
            FrmO.DocNoR = TxtCustomerNo.Text
            FrmO.FrmR = 9
            FrmO.ShowDialog()
        End If

    End Sub
    Private Sub BtnPrintCard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrintCard.Click
        BTNPRINTEDCARD()
    End Sub
    Sub BTNPRINTEDCARD()
        Try

            Dim Condition As String = ""
            Dim RepDataSet As New DSReport
            If TxtCustomerNo.Text <> "" Then
                ' Selects a single provider by exact code. A company name from Clsmain.GetEnter2
                ' is embedded as a literal Notes2 column so the card can print it. An empty code
                ' exits before any report is built.
                Condition = "Select ProviderCustomerCode,PCName,AccID,BarcodeNo,N'" & Clsmain.GetEnter2("CompanyInformation", "CINameArb") & "' as Notes2 from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and ProviderCustomerCode=N'" & TxtCustomerNo.Text.Replace("'", "''") & "'"
            Else
                Exit Sub
            End If
            Dim ReportName As String = ""
            ReportName = Application.StartupPath & "\ProviderCard.rpt"
            Dim Clsm As New ClsReport
            Clsm.SetvaluesForReport(Condition, RepDataSet, ReportName, "ViewPrintCustomerProvider")
            Dim FrmObj2 As New Reports.FrmMainReport
            FrmObj2.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtBarcodeNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.TextChanged

    End Sub

    Private Sub TxtDiscountCash_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.Leave
        ' Clamps the discount on leaving the box, so 150 becomes 100. Val reads up to the first
        ' character it cannot parse, so "12.5.3" counts as 12.5.
        If Val(TxtDiscountCash.Text) > 100.0 Then
            TxtDiscountCash.Text = 100
        End If
    End Sub

    Private Sub TxtDiscountCash_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.TextChanged

    End Sub

    Private Sub BtnDebitLimieCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebitLimieCustomer.Click
        Dim Fr As New FrmDebitLimit
        Fr.TypeAccNo = TxtAccountNo.Text
        Fr.TypeAccID = 1
        Fr.MdiParent = Me.MdiParent
        Fr.Show()
    End Sub

    Private Sub TxtCustomerNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerNameEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtCustomerNameEng_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerNameEng.TextChanged

    End Sub

    Private Sub BtnAddMultAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMultAcc.Click
        Dim FrmObj As New FrmTreeAccount
        FrmObj.ShowDialog()
        ' The dialog's AccNoR is compared with "0" to detect that an account was picked. It is
        ' reset to 0 afterwards.
        If FrmObj.AccNoR <> "0" Then
            FillDataAccounts(FrmObj.AccNoR)
        End If
        FrmObj.AccNoR = 0
    End Sub
    Private Sub FillDataAccounts(ByVal MainAccNo As String)
        Try
            Dim DS As New DataSet
            Dim SqlString As String = ""
            ' Selects the children of the chosen main account, excluding accounts already linked
            ' to a provider in this branch with FrmValueCust=1. Repeating the action therefore
            ' skips accounts already added.
            Ad = New SqlDataAdapter("SELECT * FROM TreeAccount where MainAccountNo=@MainAccNo and AccID Not in (Select AccID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1) ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@MainAccNo", If(MainAccNo, ""))
            cmd = New SqlCommandBuilder(Ad)
            DS.Clear()
            Ad.Fill(DS, "TreeAcc")
            If DS.Tables("TreeAcc").Rows.Count > 0 Then
                Dim YN As String
                ' One confirmation covers the whole batch of rows.
                YN = MessageBox.Show(Clsmain.GetMsg("AddAccProvider") & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If YN = DialogResult.Yes Then
                    For i As Integer = 0 To DS.Tables("TreeAcc").Rows.Count - 1
                        ' Only rows with MainOrSub equal to 1 become providers. For each one,
                        ' BTNADDRECORD runs first, then the fields are copied from the tree row,
                        ' then ShowDataReady runs with the new account number and SAVERECORD
                        ' saves. Finally Clsmain.UpdateBalance is called with three zeros, the
                        ' account id, BranchID and FinancialID.
                        If Val(DS.Tables("TreeAcc").Rows(i).Item("MainOrSub").ToString) = 1 Then
                            BTNADDRECORD()
                            TxtAccountNo.Text = DS.Tables("TreeAcc").Rows(i).Item("AccID").ToString
                            TxtCustomerNameArb.Text = DS.Tables("TreeAcc").Rows(i).Item("AccName").ToString
                            TxtCustomerNameEng.Text = DS.Tables("TreeAcc").Rows(i).Item("AccNameEng").ToString
                            TxtTaxNo.Text = DS.Tables("TreeAcc").Rows(i).Item("TaxNo").ToString
                            ShowDataReady(TxtAccountNo.Text)
                            SAVERECORD()
                            Clsmain.UpdateBalance(0, 0, 0, DS.Tables("TreeAcc").Rows(i).Item("AccID").ToString, BranchID, FinancialID)
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtGroupVatNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGroupVatNo.TextChanged

    End Sub

    Private Sub TxtTaxNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxNo.TextChanged

    End Sub

    Private Sub CmbSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSearch.SelectedIndexChanged

    End Sub

End Class
