' Handles the grid, keyboard and account events of the movement-entry form. Double-clicking a
' DGVINVOICE row opens the row's source document in a sibling MDI window; the row's GaneralType
' code picks the form and its DocNo, passed through Clsmain.GetInvoiceRef, picks the record. The
' KeyDown handlers suppress Enter so that the KeyUp handlers alone move focus through the entry
' fields. Holding Ctrl opens lookup dialogs that fill the account, cost-center or note fields.
' Choosing an account refreshes the account number and balance boxes. The grid, lookup and
' Enter-navigation handlers swallow errors through an empty Catch or On Error Resume Next, so a
' failure leaves the form as it was.
Imports System.Data.SqlClient
Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The current row's GaneralType text is compared with integer literals, so Visual Basic
    ''' converts it to a number first: "14" and "14.0" both match 14. A non-numeric value, a missing
    ''' row or a null cell throws, and the empty Catch below drops the error, so nothing opens. A
    ''' code that matches no branch also opens nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 14 Then
                ' Codes 14 and 15 differ only in the "0" or "1" argument and the pair of forms
                ' they choose between. When GetCount9 returns exactly 1, the single-voucher form
                ' opens; any other result, including 0 or 2, opens the composite form.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim catgF As New FrmPaymentVouchers
                    ' A size of "0" keeps the designer width. Any other value goes through CInt,
                    ' so "900" gives 900 and "900.6" gives 901. Text that is not a number throws,
                    ' and the form never opens.
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then catgF.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    ' GetTypeAddj receives the resolved reference, with 0 as its first argument in
                    ' most branches. Only code 2 passes 1.
                    catgF.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    ' Setting the same MdiParent as this form places the document in the shared
                    ' MDI container rather than inside this form.
                    catgF.MdiParent = Me.MdiParent
                    catgF.Show()
                Else
                    Dim gcatgF As New FrmPaymentVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then gcatgF.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    gcatgF.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    gcatgF.MdiParent = Me.MdiParent
                    gcatgF.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 15 Then
                ' Code 15 uses the same count test as code 14, but passes "1" instead of "0" and
                ' chooses between the receipt forms.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim catgFR As New FrmReceiptVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then catgFR.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    catgFR.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    catgFR.MdiParent = Me.MdiParent
                    catgFR.Show()
                Else
                    Dim gcatgFR As New FrmReceiptVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then gcatgFR.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    gcatgFR.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    gcatgFR.MdiParent = Me.MdiParent
                    gcatgFR.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 9 Then
                Dim Sales3 As New PointOfSales.FrmSalesInvoices
                ' Codes 9 and 10 both take their width from the "Sales" key.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then Sales3.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                Sales3.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Sales3.MdiParent = Me.MdiParent
                Sales3.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 10 Then
                Dim Sales4 As New PointOfSales.FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then Sales4.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                Sales4.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Sales4.MdiParent = Me.MdiParent
                Sales4.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 31 Then
                Dim Sales6 As New PointOfSales.FrmReturnInvoiceJobOrder
                ' The return form for code 31 is sized from "RBook", while the form for code 30
                ' uses "Book".
                If Clsmain.GetSizeWForm("RBook") <> "0" Then Sales6.Width = CInt(Clsmain.GetSizeWForm("RBook"))
                Sales6.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Sales6.MdiParent = Me.MdiParent
                Sales6.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 30 Then
                Dim Sales7 As New PointOfSales.FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then Sales7.Width = CInt(Clsmain.GetSizeWForm("Book"))
                Sales7.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Sales7.MdiParent = Me.MdiParent
                Sales7.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 12 Then
                Dim Purch3 As New Purchases.FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then Purch3.Width = CInt(Clsmain.GetSizeWForm("Purch"))
                Purch3.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Purch3.MdiParent = Me.MdiParent
                Purch3.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 13 Then
                Dim Purch4 As New Purchases.FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then Purch4.Width = CInt(Clsmain.GetSizeWForm("RPurch"))
                Purch4.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Purch4.MdiParent = Me.MdiParent
                Purch4.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 17 Then
                Dim catgF As New FrmDiscountVouchers
                If Clsmain.GetSizeWForm("Vou") <> "0" Then catgF.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                catgF.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                catgF.MdiParent = Me.MdiParent
                catgF.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 18 Then
                ' Codes 18 and 19 set the InExp property instead of calling GetTypeAddj, and they
                ' skip the width lookup.
                Dim Purch6 As New Purchases.FrmExpPurchases_Sales
                Purch6.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString())
                Purch6.MdiParent = Me.MdiParent
                Purch6.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 19 Then
                Dim Sales6 As New PointOfSales.FrmExpeesSales
                Sales6.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString())
                Sales6.MdiParent = Me.MdiParent
                Sales6.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 5 Then
                Dim ST As New Inventory_Stocks.FrmTransferBranches
                ' Codes 5, 6, 3 and 4 all share the "TrRe" width key.
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then ST.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                ST.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                ST.MdiParent = Me.MdiParent
                ST.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 6 Then
                Dim SR As New Inventory_Stocks.FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then SR.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                SR.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                SR.MdiParent = Me.MdiParent
                SR.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 1 Then

                ' Codes 1 and 2 open the same FrmEditAdjustment. They differ only in the first
                ' argument to GetTypeAddj: 0 here, 1 for code 2.
                Dim SR As New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then SR.Width = CInt(Clsmain.GetSizeWForm("SoEd"))
                SR.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                SR.MdiParent = Me.MdiParent
                SR.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 2 Then

                Dim SR As New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then SR.Width = CInt(Clsmain.GetSizeWForm("SoEd"))
                SR.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                SR.MdiParent = Me.MdiParent
                SR.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 7 Then
                Dim Dif As New Inventory_Stocks.FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then Dif.Width = CInt(Clsmain.GetSizeWForm("Dif"))
                Dif.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Dif.MdiParent = Me.MdiParent
                Dif.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 3 Then
                Dim SR As New Inventory_Stocks.FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then SR.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                SR.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                SR.MdiParent = Me.MdiParent
                SR.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 4 Then
                Dim SR As New Inventory_Stocks.FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then SR.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                SR.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                SR.MdiParent = Me.MdiParent
                SR.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 21 Then
                Dim ASS As New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then ASS.Width = CInt(Clsmain.GetSizeWForm("Ass"))
                ' For code 21 the asset ID comes from Clsmain.GetEnter6, looked up by AssetNo in
                ' FxiedAssetsDetails for the current BranchID. That ID, not the document reference
                ' itself, goes to GetTypeAddjR.
                ASS.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "BranchID", BranchID))
                ASS.MdiParent = Me.MdiParent
                ASS.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 22 Then
                Dim ASS As New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then ASS.Width = CInt(Clsmain.GetSizeWForm("Ass"))
                ' Code 22 opens the same asset form as code 21, but it resolves the ID through
                ' AssetCode in FxiedAssets.
                ASS.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "BranchID", BranchID))
                ASS.MdiParent = Me.MdiParent
                ASS.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 37 Then

                ' The bank-deposit form for code 37 reuses the "Vou" width key shared by the
                ' voucher forms.
                Dim catgF As New FrmBankDeposits
                If Clsmain.GetSizeWForm("Vou") <> "0" Then catgF.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                catgF.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                catgF.MdiParent = Me.MdiParent
                catgF.Show()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to match currentLanguage whenever the account combo gains
    ''' focus. Any other language value leaves the layout unchanged.
    ''' </summary>
    Private Sub CmbAccountName_GotFocus(sender As Object, e As EventArgs) Handles CmbAccountName.GotFocus

        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub
    ''' <summary>
    ''' Suppressing Enter here stops the combo from acting on the key itself, so only the KeyUp
    ''' handler responds by moving focus. The other KeyDown handlers below follow the same pattern
    ''' for their controls.
    ''' </summary>
    Private Sub CmbAccountName_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub
    Private Sub CmbAccountName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Under On Error Resume Next a failing statement is skipped and the next one runs, for
        ' example when a focus call or a SelectedValue assignment fails.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter with blank or whitespace-only account text keeps focus on the combo, so
                ' the cursor cannot move on to TxtDocNo without an account.
                If CmbAccountName.Text.Trim = "" Then
                    CmbAccountName.Focus()

                Else
                    TxtDocNo.Focus()
                End If

            Case Keys.ControlKey
                ' Pressing Ctrl opens the search dialog in mode "2". A returned NOR of "0" leaves
                ' the current account selection unchanged.
                Dim ff As New BasicData.FrmSearchData
                ff.Frm = "2"
                ff.ShowDialog()
                If ff.NOR <> "0" Then CmbAccountName.SelectedValue = ff.NOR
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Unlike the account combo, Enter here moves on to TxtDebit even when no cost
                ' center is chosen.
                TxtDebit.Focus()

            Case Keys.ControlKey
                ' The cost-center lookup uses search mode "1" and follows the same "0" rule for
                ' NOR.
                Dim ff As New BasicData.FrmSearchData
                ff.Frm = "1"
                ff.ShowDialog()
                If ff.NOR <> "0" Then CmbCostCenter.SelectedValue = ff.NOR
        End Select
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountName.SelectedIndexChanged
        Try
            ' The refresh runs only while BtnSave is enabled. Otherwise the account number and
            ' balance boxes keep their previous values.
            If BtnSave.Enabled = True Then
                ' The mask is reset before the check so that masking set for an earlier account
                ' does not carry over to one that should be visible.
                TxtBalance.PasswordChar = ""
                TxtAccountNo.Text = CmbAccountName.SelectedValue
                ' The balance is masked with "*" when GetBalanceAcc returns True for the account
                ' under PermissionStringAcc. The number is still filled in below, only hidden.
                If Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc) Then
                    TxtBalance.PasswordChar = "*"
                End If
                ' Val takes the leading numeric part of the returned text, so "1250.75" gives
                ' 1250.75 and non-numeric text gives 0. The result then goes through
                ' Clsmain.GetDis before it is shown.
                TxtBalance.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(TxtAccountNo.Text)))
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtCreditNet_TextChanged(sender As Object, e As EventArgs) Handles TxtCreditNet.TextChanged

    End Sub

    Private Sub TxtEntryNo_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtEntryNo.KeyUp
        ' With the invoice date disabled, Enter skips straight to CmbGaidType; otherwise the date
        ' picker comes next.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter


                    CmbGaidType.Focus()

            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter


                    DTInvoice.Focus()

            End Select
        End If
    End Sub

    Private Sub TxtEntryNo_TextChanged(sender As Object, e As EventArgs) Handles TxtEntryNo.TextChanged

    End Sub

    Private Sub DTInvoice_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub CmbGaidType_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGaidType.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub BtnBrowse_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub TxtNote_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub TxtNote_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter in the note field moves focus to BtnAddItem.
                BtnAddItem.Focus()

            Case Keys.ControlKey
                ' Pressing Ctrl opens the document-details dialog in mode "GD". An empty Des keeps
                ' the note text as it was.
                Dim ff As New BasicData.FrmDetailsDocments
                ff.Frm = "GD"
                ff.ShowDialog()

                If ff.Des <> "" Then
                    TxtNote.Text = ff.Des
                End If


        End Select
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub

    Private Sub DTDocNo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DTDocNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub CmbGaidType_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGaidType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter in the entry-type combo continues the chain to the account combo.
                CmbAccountName.Focus()

        End Select
    End Sub

    Private Sub CmbGaidType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGaidType.SelectedIndexChanged

    End Sub

    Private Sub DTDocNo_ValueChanged(sender As Object, e As EventArgs) Handles DTDocNo.ValueChanged

    End Sub

    Private Sub TxtTime_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtTime.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter in the time box jumps to the entry-type combo, the same target TxtEntryNo
                ' uses when the date is disabled.
                CmbGaidType.Focus()

        End Select
    End Sub

    Private Sub TxtTime_TextChanged(sender As Object, e As EventArgs) Handles TxtTime.TextChanged

    End Sub

    ''' <summary>
    ''' A single click on cell content does nothing; documents open only on double-click.
    ''' </summary>
    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
