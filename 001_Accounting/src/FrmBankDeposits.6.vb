' Collects bank deposit voucher lines: the user enters an account, amount, check details, status,
' bank and cost center, and the add button validates them and then either overwrites an existing
' grid row or appends a new row to DGVINVOICE. DeleteROW is the shared edit marker. When it is
' non-empty it holds the index of the grid row to overwrite, and it is cleared after each add.
' After every add the inputs are reset and the net total and status counts are recomputed from the
' grid. Key handlers move focus on Enter and open search pickers on Ctrl.
Imports System.Data.SqlClient
Imports System.Data
Imports BasicData
Partial Public Class FrmBankDeposits
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, focuses the
    ''' related control and returns False. Passing all checks leaves the initial True.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' The entered account must differ from the account chosen in CmbAccountNameTo.
        If TxtAccountNo.Text = CmbAccountNameTo.SelectedValue Then
            MessageBox.Show(Clsmain.GetMsg("SameAccN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' A lookup on ProviderCustomers by account and BranchID that returns the string "False"
        ' rejects the entry, and focus goes to the name combo rather than the number box.
        If Clsmain.GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0") = "False" Then
            MessageBox.Show(Clsmain.GetMsg("CustomerNotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameFrom.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' Val reads only the leading number, so non-numeric text counts as 0 and is rejected along
        ' with negatives.
        If Val(TxtAmount.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("AddAmounDocN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' A cost center is required only when the SelectCostCenterID setting is "True"; "0" means
        ' none chosen.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            ValidationsData = False
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Uses the label texts as counters. Rows are tallied by StatsPay 0, 1 or 2, and other values
    ''' count only toward the total; statuses 0,1,1,5 give 1, 2, 0 and a total of 4.
    ''' </summary>
    Public Function GetCountDoc()
        LblNoPay.Text = 0
        LblDonPay.Text = 0
        LblNotPay.Text = 0
        For Each _ROw As DataGridViewRow In DGVINVOICE.Rows
            If Val(_ROw.Cells("StatsPay").Value) = 0 Then
                LblNoPay.Text = Val(LblNoPay.Text) + 1
            ElseIf Val(_ROw.Cells("StatsPay").Value) = 1 Then
                LblDonPay.Text = Val(LblDonPay.Text) + 1
            ElseIf Val(_ROw.Cells("StatsPay").Value) = 2 Then
                LblNotPay.Text = Val(LblNotPay.Text) + 1
            End If
        Next
        LblCountNo.Text = DGVINVOICE.Rows.Count
    End Function
    ''' <summary>
    ''' Adds VoucherAmount over every grid row; amounts 12.5 and 7.25 give 19.75 before formatting.
    ''' </summary>
    Private Sub SUMTotal()
        TxtNet.Text = 0
        For Each _ROW As DataGridViewRow In DGVINVOICE.Rows
            TxtNet.Text = Val(_ROW.Cells("VoucherAmount").Value) + Val(TxtNet.Text)
        Next
        ' Rounds to two decimals before GetDis formats the value for display.
        TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
        TxtNet.Text = Clsmain.GetDis(Val(TxtNet.Text))
    End Sub

    ''' <summary>
    ''' Writes the current inputs into row ROW. Any exception is swallowed, so a failure partway
    ''' leaves the cells already written changed. InvoiceNo and the tax columns are not touched.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ID").Value = TxtIDDe.Text
            DGVINVOICE.Rows(ROW).Cells("ToAccID").Value = TxtAccountNo.Text
            DGVINVOICE.Rows(ROW).Cells("CheckNo").Value = Val(TxtCheckNo.Text)
            DGVINVOICE.Rows(ROW).Cells("CheckDate").Value = DtCheck.Text
            DGVINVOICE.Rows(ROW).Cells("VoucherAmount").Value = Val(TxtAmount.Text)
            DGVINVOICE.Rows(ROW).Cells("VoucherDescriptions").Value = TxtNoteDescriptions.Text
            DGVINVOICE.Rows(ROW).Cells("StatsPay").Value = CmbTypeStats.SelectedValue
            ' Stores the combo's position index, not a selected value; new rows do the same.
            DGVINVOICE.Rows(ROW).Cells("BankID").Value = CmbBank.SelectedIndex
            DGVINVOICE.Rows(ROW).Cells("CostCenterID").Value = CmbCostCenter.SelectedValue
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Try
            If ValidationsData() Then
                ' A non-empty DeleteROW means edit mode, and its text is converted implicitly to
                ' the Integer row index.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                Else
                    Dim NewRow As Data.DataRow
                    NewRow = Tb.NewRow()
                    ' A new row gets ID 0 when no ID is entered.
                    If TxtIDDe.Text = "" Then
                        NewRow("ID") = 0
                    Else
                        NewRow("ID") = TxtIDDe.Text
                    End If
                    NewRow("ToAccID") = TxtAccountNo.Text
                    NewRow("CheckNo") = Val(TxtCheckNo.Text)
                    NewRow("CheckDate") = DtCheck.Text
                    NewRow("VoucherAmount") = Val(TxtAmount.Text)
                    NewRow("VoucherDescriptions") = TxtNoteDescriptions.Text
                    NewRow("CostCenterID") = CmbCostCenter.SelectedValue
                    NewRow("StatsPay") = CmbTypeStats.SelectedValue
                    NewRow("InvoiceNo") = 0
                    NewRow("BankID") = CmbBank.SelectedIndex
                    NewRow("PerTaxExp") = 0
                    NewRow("TaxAmountExp") = 0
                    Tb.Rows.Add(NewRow)
                    ' Rebinds the grid so the appended row is shown.
                    DGVINVOICE.DataSource = Tb
                End If
                ' Reset happens only after the row is stored. DeleteROW is cleared so the next add
                ' appends instead of overwriting.
                ClearText()
                SUMTotal()
                FillData()
                DeleteROW = ""
                CmbAccountNameFrom.Focus()
                MoveRow(1)
            End If
            ' Counts are refreshed even when validation fails.
            GetCountDoc()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Bank and cost center are kept so consecutive entries reuse them, and the status returns to
    ''' 1.
    ''' </summary>
    Sub ClearText()
        TxtAccountNo.Text = ""
        TxtAmount.Text = "0"
        TxtCheckNo.Text = ""
        TxtNoteDescriptions.Text = ""
        CmbTypeStats.SelectedValue = 1
        CmbAccountNameFrom.Text = ""
        ' If this changes the selection, the SelectedIndexChanged handler copies the new value
        ' into TxtAccountNo.
        CmbAccountNameFrom.SelectedValue = "0"
    End Sub
    ''' <summary>
    ''' Enter advances only when a name is typed. Ctrl opens the account search and applies its
    ''' result unless it is "0".
    ''' </summary>
    Private Sub CmbAccountNameFrom_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountNameFrom.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbAccountNameFrom.Text.Trim = "" Then
                    CmbAccountNameFrom.Focus()
                Else
                    TxtAmount.Focus()
                End If
            Case Keys.ControlKey
                Dim NewFrm As New FrmSearchData
                NewFrm.Frm = "2"
                NewFrm.ShowDialog()
                If NewFrm.NOR <> "0" Then
                    CmbAccountNameFrom.SelectedValue = NewFrm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Keeps TxtAccountNo in step with the chosen account; a failed conversion is ignored.
    ''' </summary>
    Private Sub CmbAccountNameFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountNameFrom.SelectedIndexChanged
        Try
            TxtAccountNo.Text = CmbAccountNameFrom.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the Ctrl path, the search result is applied even when it is "0".
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim NewFrm As New FrmSearchData
        NewFrm.Frm = "2"
        NewFrm.ShowDialog()
        CmbAccountNameFrom.SelectedValue = NewFrm.NOR
        CmbAccountNameFrom.Focus()
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub

    ''' <summary>
    ''' Allows digits (48–57), '.' (46) and backspace (8) and suppresses every other key. Several
    ''' dots can still be typed, and Val stops at the second, so "1.2.3" reads as 1.2.
    ''' </summary>
    Private Sub TxtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmount.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter with a zero amount keeps focus here; otherwise focus moves to the bank.
    ''' </summary>
    Private Sub TxtAmount_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAmount.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtAmount.Text) = 0 Then
                    TxtAmount.Focus()
                    Exit Sub
                End If
                CmbBank.Focus()
        End Select
    End Sub

    Private Sub TxtAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtAmount.TextChanged

    End Sub

    Private Sub TxtCheckNo_TextChanged(sender As Object, e As EventArgs) Handles TxtCheckNo.TextChanged

    End Sub

    ''' <summary>
    ''' Ctrl opens the description picker for "VouBD", and only a non-empty choice replaces the
    ''' text.
    ''' </summary>
    Private Sub TxtNoteDescriptions_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNoteDescriptions.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeStats.Focus()
            Case Keys.ControlKey
                Dim NewFrm As New FrmDetailsDocments
                NewFrm.Frm = "VouBD"
                NewFrm.ShowDialog()
                If NewFrm.Des <> "" Then
                    TxtNoteDescriptions.Text = NewFrm.Des
                End If
        End Select
    End Sub

    Private Sub TxtNoteDescriptions_TextChanged(sender As Object, e As EventArgs) Handles TxtNoteDescriptions.TextChanged

    End Sub

    Private Sub TxtAccountNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAccountNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAmount.Focus()
        End Select
    End Sub

    Private Sub TxtAccountNo_TextChanged(sender As Object, e As EventArgs) Handles TxtAccountNo.TextChanged

    End Sub

    Private Sub DataGridView2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnArchive_Click(sender As Object, e As EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    ''' <summary>
    ''' Nothing happens without an entry number. Otherwise the scanner form opens for that number
    ''' with FrmR 10.
    ''' </summary>
    Public Sub BTNARCHIVERECORED()
        If TxtEntryNo.Text = "" Then Exit Sub
        Dim frm As New FrmScanerDoc
        frm.DocNoR = TxtEntryNo.Text
        frm.FrmR = 10
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens only when the count is non-zero and permission 679 is granted. It uses the stored
    ''' "Vou" width unless that is "0" and passes status 0 with the count.
    ''' </summary>
    Private Sub LblPorNo_Click(sender As Object, e As EventArgs) Handles LblNoPay.Click
        If LblNoPay.Text = "0" Then Exit Sub
        If ClsPer.HasPermission(PermissionString, 679) Then
            Dim NewPer As New FrmPromissoryVouchers
            If Clsmain.GetSizeWForm("Vou") <> "0" Then NewPer.Width = Clsmain.GetSizeWForm("Vou")
            NewPer.GetTypeAddj(0, LblNoPay.Text)
            NewPer.MdiParent = Me.MdiParent
            NewPer.Show()
        End If
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    Private Sub CmbTypeStats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeStats.SelectedIndexChanged

    End Sub

    Private Sub BtnRepuet_Click(sender As Object, e As EventArgs) Handles BtnRepuet.Click
        NEWRECORD1()
    End Sub
    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        ' Reuses the label click handler with the same arguments.
        LblGaidNo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter returns focus to the account combo, so focus cycles through the fields. The Ctrl
    ''' search uses Frm "1" and applies any result, including "0".
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbAccountNameFrom.Focus()
            Case Keys.ControlKey
                Dim newfrm As New FrmSearchData
                newfrm.Frm = "1"
                newfrm.ShowDialog()
                CmbCostCenter.SelectedValue = newfrm.NOR
        End Select
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
