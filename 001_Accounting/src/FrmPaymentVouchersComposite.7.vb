' Event handlers for a composite payment voucher form that stage voucher detail lines in the
' DataTable Tb, which is shown in DGVINVOICE, before the form saves them. A line comes either from
' the entry fields through BtnAddItem or from several open purchase invoices chosen in the
' PInvoice panel, whose grid DataGridView2 is filled by FillGridInvoice. Both paths build the same
' set of columns and then run the same refresh sequence: ClearText, SUMTotal, FillData,
' PaymentBank and MoveRow. The DeleteROW field chooses between editing an existing line and
' appending a new one. Many fields act only while BtnSave is enabled, and changing TxtAmount or
' TxtPerTax recalculates TxtNetTax.
Imports Classes
Imports BasicData
Imports System.Data.SqlClient
Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds or edits one detail line once ValidationsData passes. Any exception is swallowed, so a
    ''' failing step leaves the grid as it was and shows nothing.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Try
            If ValidationsData() = True Then
                ' A non-empty DeleteROW means a grid line was picked for editing, so EditInvoice
                ' replaces it and no new row is appended.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                Else
                    Dim ad As DataRow
                    ad = Tb.NewRow
                    ' An empty TxtIDDe marks a line that is not yet stored and gets ID 0. IsValis
                    ' relies on this 0 to recognise unsaved lines.
                    If TxtIDDe.Text = "" Then
                        ad("ID") = 0
                    Else
                        ad("ID") = TxtIDDe.Text
                    End If
                    ad("ToAccID") = TxtAccountNo.Text
                    ' Val turns empty or non-numeric text into 0, so a blank check or invoice
                    ' number is stored as 0 rather than raising an error.
                    ad("CheckNo") = Val(TxtCheckNo.Text)
                    ad("CheckDate") = DtCheck.Text
                    ad("VoucherAmount") = Val(TxtAmount.Text)
                    ad("VoucherDescriptions") = TxtNoteDescriptions.Text
                    ad("CostCenterID") = CmbCostCenter.SelectedValue
                    ad("TypeDoc") = CmbType.SelectedValue
                    ad("InvoiceNo") = Val(TxtInvoceNo.Text)
                    If CmbBank.Text.Trim <> "" Then
                        ad("BankID") = CmbBank.SelectedIndex
                    Else
                        ad("BankID") = 0
                    End If
                    ad("PerTaxExp") = Val(TxtPerTax.Text)
                    ad("TaxAmountExp") = Val(TxtNetTax.Text)
                    ad("TaxNo") = TxtTaxNo.Text
                    Tb.Rows.Add(ad)
                    DGVINVOICE.DataSource = Tb
                End If
                ' The same refresh sequence also ends BtnAddIn_Click. Clearing DeleteROW
                ' afterwards makes the next click append instead of edit.
                ClearText()
                SUMTotal()
                FillData()
                DeleteROW = ""
                ChAddTax.Checked = False
                CmbAccountNameFrom.Focus()
                PaymentBank()
                MoveRow(1)
            End If
            PInvoice.Visible = False
            BtnBrowseInvoice.Visible = False
            ' Runs even when validation fails, so the counter and the hidden invoice panel always
            ' match the current grid.
            LblCountNo.Text = DGVINVOICE.Rows.Count
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resets the entry fields to their defaults: amount "0" and document type 1. Setting TxtAmount
    ''' fires TxtPerTax_TextChanged, which recalculates TxtNetTax from the zero amount while BtnSave
    ''' is enabled.
    ''' </summary>
    Sub ClearText()
        TxtAccountNo.Text = ""

        TxtAmount.Text = "0"

        TxtCheckNo.Text = ""

        TxtNoteDescriptions.Text = ""

        CmbType.SelectedValue = 1
        TxtInvoceNo.Text = ""
        TxtTaxNo.Text = ""
        CmbAccountNameFrom.Text = ""
        CmbAccountNameFrom.SelectedValue = "0"
    End Sub

    Private Sub CmbAccountNameFrom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountNameFrom.KeyUp
        On Error Resume Next
        ' Enter moves on only when an account name is present. Ctrl opens the account search,
        ' where a returned NOR of "0" leaves the current selection as it is.
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbAccountNameFrom.Text.Trim = "" Then
                    CmbAccountNameFrom.Focus()
                Else
                    TxtAmount.Focus()
                End If
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "2"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbAccountNameFrom.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbAccountNameFrom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAccountNameFrom.Leave
        ' Leaving the account field makes the invoice browse button available and closes any open
        ' invoice panel.
        BtnBrowseInvoice.Visible = True
        PInvoice.Visible = False
    End Sub

    Private Sub CmbAccountNameFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountNameFrom.SelectedIndexChanged
        Try
            ' Copies the selected account key into TxtAccountNo. That field feeds the tax-number
            ' lookup, the invoice query and the new rows, and the Try ignores the moment when no
            ' value is selected.
            TxtAccountNo.Text = CmbAccountNameFrom.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the Ctrl shortcut, this applies NOR without checking it for "0".
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim frm As New FrmSearchData
        frm.Frm = "2"
        frm.ShowDialog()
        CmbAccountNameFrom.SelectedValue = frm.NOR
        CmbAccountNameFrom.Focus()
    End Sub

    Private Sub BtnRepuet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRepuet.Click
        NEWRECORD1()
    End Sub

    Private Sub TxtNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNote.TextChanged

    End Sub

    Private Sub TxtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPerTax.KeyPress, TxtNetTax.KeyPress, TxtAmount.KeyPress
        ' Accepts only digits 0-9 (codes 48-57), the period (46) and backspace (8). Setting
        ' Handled discards every other key in the amount and tax boxes.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A zero or blank amount keeps the focus in the amount box, so the user cannot
                ' move past it with Enter.
                If Val(TxtAmount.Text) = 0 Then
                    TxtAmount.Focus()
                Else
                    CmbType.Focus()
                End If
        End Select
    End Sub

    Private Sub DGVINVOICE_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVINVOICE.ColumnHeaderMouseClick
        Try
            ' Header clicks switch the grid between filling the form and docking at the bottom,
            ' but only while BtnSave is disabled.
            If BtnSave.Enabled = False Then
                If DGVINVOICE.Dock = DockStyle.Fill Then
                    DGVINVOICE.Dock = DockStyle.Bottom
                Else
                    DGVINVOICE.Dock = DockStyle.Fill
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtNoteDescriptions_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNoteDescriptions.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
            ' Ctrl opens the document-details picker with "VouPD". Its Des text replaces the
            ' description only when it is non-empty.
            Case Keys.ControlKey
                Dim Frm As New FrmDetailsDocments
                Frm.Frm = "VouPD"
                Frm.ShowDialog()
                If Frm.Des <> "" Then
                    TxtNoteDescriptions.Text = Frm.Des
                End If
        End Select
    End Sub

    Private Sub TxtNoteDescriptions_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNoteDescriptions.TextChanged

    End Sub


    Private Sub TxtAccountNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAccountNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAmount.Focus()
        End Select
    End Sub

    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub

    Private Sub BtnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub


    ''' <summary>
    ''' Opens the scanner form for the current entry number with FrmR "2". It does nothing until the
    ''' voucher has an entry number.
    ''' </summary>
    Public Sub BTNARCHIVERECORED()
        If TxtEntryNo.Text <> "" Then
            Dim Frm As New FrmScanerDoc
            Frm.DocNoR = TxtEntryNo.Text
            Frm.FrmR = CStr(2)
            Frm.ShowDialog()
        End If
    End Sub

    Private Sub TxtNetTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Treats the amount as including tax and takes the tax part out of it. For example, amount 115
    ''' at 15% gives 115 / 115 * 15 = 15.00. A rate above 100 is reset to 0 first, and the result is
    ''' rounded to 2 decimals.
    ''' </summary>
    Private Sub TxtPerTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPerTax.TextChanged, TxtAmount.TextChanged
        If BtnSave.Enabled = True Then
            If Val(TxtPerTax.Text) > 100 Then
                TxtPerTax.Text = 0
                TxtPerTax.Focus()
            End If
            Dim xx As String = Val(TxtAmount.Text) / (100 + Val(TxtPerTax.Text)) * Val(TxtPerTax.Text)
            TxtNetTax.Text = Math.Round(Val(xx), 2)
        End If
    End Sub

    Private Sub ChAddTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChAddTax.CheckedChanged
        GetChAddTax()
    End Sub

    ''' <summary>
    ''' Works only while BtnSave is enabled. Checking the box loads the rate from PerAm and the tax
    ''' number stored in TreeAccount for the account in TxtAccountNo, then unlocks the tax fields.
    ''' Unchecking zeroes and clears them, then locks them.
    ''' </summary>
    Public Sub GetChAddTax()
        If BtnSave.Enabled = True Then
            If ChAddTax.Checked = True Then
                TxtPerTax.Text = Val(PerAm)
                TxtTaxNo.Text = Clsmain.GetEnter4("TreeAccount", "TaxNo", "AccID", TxtAccountNo.Text)
            Else
                TxtPerTax.Text = 0
                TxtTaxNo.Text = ""
            End If
            If ChAddTax.Checked = True Then
                TxtNetTax.Enabled = True
                TxtPerTax.Enabled = True
                TxtTaxNo.Enabled = True
            Else
                TxtNetTax.Enabled = False
                TxtPerTax.Enabled = False
                TxtTaxNo.Enabled = False
            End If
        End If
    End Sub

    Private Sub BtnBrowseInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseInvoice.Click
        ' Refuses to list invoices when the ProviderCustomers lookup for this account, branch and
        ' FrmValueCust 1 returns the text "False", and shows the not-active message instead.
        If Clsmain.GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "1") = "False" Then
            MessageBox.Show(Clsmain.GetMsg("ProviderNotActive"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Exit Sub
        End If
        ' Each click toggles the panel, but the grid is reloaded either way.
        If PInvoice.Visible = True Then
            PInvoice.Visible = False
        Else
            PInvoice.Visible = True
        End If
        FillGridInvoice(TxtAccountNo.Text)
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

    End Sub

    Private Sub DataGridView2_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        ' Renumbers the Sr column from 1 after each addition and skips the grid's new-row
        ' placeholder. With three data rows, they read 1, 2, 3.
        Dim serial As Integer = 1
        For Each row As DataGridViewRow In DataGridView2.Rows
            If Not row.IsNewRow Then

                row.Cells("Sr").Value = serial
                serial += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the account's invoices with FrmValue 12 for the current branch and financial year that
    ''' still have an unpaid balance, oldest DateGr first.
    ''' </summary>
    Private Sub FillGridInvoice(ByVal AccID As String)
        Dim PC As String = ""

        ' The name column follows currentLanguage: PCName for Arabic, PCNameEng for English.
        If currentLanguage = "ar-Sa" Then
            PC = "PCName"
        ElseIf currentLanguage = "en-Us" Then
            PC = "PCNameEng"
        End If

        ' Paid is the sum of voucher amounts with FrmValueVoucher 2 and TypeDoc 2 linked to the
        ' invoice in the same branch and year. isnull treats an invoice with no payments as 0
        ' paid.
        Dim Paid As String = "isnull((Select Sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID And TypeDoc=2),0)"
        ' Both the displayed NetTotal and the filter use the remaining balance rounded to 2
        ' places. For example, 1000 with payments of 400 and 250 shows 350, while a fully paid
        ' invoice gives 0 and is excluded. ChSe starts as 'False' so every row loads unchecked.
        Ad1 = New SqlDataAdapter("Select  InvoiceID," & PC & " as PCName,Round((NetTotal-" & Paid & "),2) as NetTotal,TaxNo as TaxNoR,'False' as ChSe from ViewDueDate where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=12 and Round((NetTotal-" & Paid & "),2)>0 Order By DateGr", SqlConstring)
        Ad1.SelectCommand.Parameters.AddWithValue("@AccID", AccID)
        Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad1.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
        cmd1 = New SqlCommandBuilder(Ad1)
        ' Tb1 is emptied before Fill so reopening the panel does not add the same invoices twice.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        DataGridView2.DataSource = Tb1
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub TxtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.Leave
        TxtAmount.Text = Math.Round(Val(TxtAmount.Text), 2)
    End Sub

    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNoteDescriptions.Focus()
        End Select
    End Sub

    Private Sub CmbAccountNameFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAccountNameFrom.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Checks every invoice row by setting its ChSe cell. BtnSelectAll uses this, and
    ''' SelectALLFalse below does the reverse.
    ''' </summary>
    Private Sub SelectALLTrue()
        For Each row As DataGridViewRow In DataGridView2.Rows
            row.Cells("ChSe").Value = True
        Next
    End Sub

    Private Sub SelectALLFalse()
        For Each row As DataGridViewRow In DataGridView2.Rows
            row.Cells("ChSe").Value = False
        Next
    End Sub

    Private Sub BtnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAll.Click
        SelectALLTrue()
    End Sub

    Private Sub BtnUnselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()
    End Sub

    Private Sub BtnExitIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExitIn.Click
        PInvoice.Visible = False
    End Sub

    ''' <summary>
    ''' Counts the invoice rows whose ChSe box is checked. BtnAddIn_Click only proceeds when this is
    ''' above 0.
    ''' </summary>
    Function CountRecord()
        Dim ValueS As Object = 0
        For Each row As DataGridViewRow In DataGridView2.Rows
            If row.Cells("ChSe").Value = True Then
                ValueS = Val(ValueS) + 1
            End If
        Next
        Return ValueS
    End Function

    ''' <summary>
    ''' Returns the grid row index, as text, of the first unsaved line (ID 0) with the same account
    ''' and invoice number, or "" when none exists. For example, a match on row 3 returns "3".
    ''' BtnAddIn_Click skips an invoice that already has such a line.
    ''' </summary>
    Function IsValis(ByVal AccID As String, ByVal InvoiceNo As String) As String
        Try

            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ToAccID").Value = AccID And row.Cells("InvoiceNo").Value = InvoiceNo And row.Cells("ID").Value = 0 Then
                    Return row.Cells("ToAccID").RowIndex.ToString
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnAddIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddIn.Click
        ' When cost centres are mandatory, nothing is added until one is chosen.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN")) : CmbCostCenter.Focus() : Exit Sub
        End If
        If CountRecord() > 0 Then
            ' The entry text boxes serve as staging for each checked invoice. Writing TxtAmount
            ' fires the tax recalculation, so each row's TaxAmountExp comes from that invoice's
            ' remaining balance.
            For Each row As DataGridViewRow In DataGridView2.Rows
                If row.Cells("ChSe").Value = True Then
                    TxtInvoceNo.Text = row.Cells("InvoiceID").Value
                    TxtAmount.Text = Math.Round(Val(row.Cells("NetTotal").Value), 2)
                    ' The description is a fixed Arabic prefix followed by the invoice number.
                    TxtNoteDescriptions.Text = "سداد فاتورة مشتريات رقم : " & TxtInvoceNo.Text
                    If ChAddTax.Checked = True Then
                        ' The invoice's tax number is copied only while the tax box is checked.
                        ' Otherwise TxtTaxNo keeps its current text.
                        TxtTaxNo.Text = row.Cells("TaxNoR").Value
                    End If
                    ' Duplicates are skipped silently: a checked invoice that is already staged as
                    ' an unsaved line for the same account adds nothing.
                    If IsValis(TxtAccountNo.Text, TxtInvoceNo.Text) = "" Then
                        Dim ad As DataRow
                        ad = Tb.NewRow
                        ad("ID") = 0
                        ad("ToAccID") = TxtAccountNo.Text
                        ad("CheckNo") = Val(TxtCheckNo.Text)
                        ad("CheckDate") = DtCheck.Text
                        ad("VoucherAmount") = Val(TxtAmount.Text)
                        ad("VoucherDescriptions") = TxtNoteDescriptions.Text
                        ad("CostCenterID") = CmbCostCenter.SelectedValue
                        ad("TypeDoc") = CmbType.SelectedValue
                        ad("InvoiceNo") = Val(TxtInvoceNo.Text)
                        If CmbBank.Text.Trim <> "" Then
                            ad("BankID") = CmbBank.SelectedIndex
                        Else
                            ad("BankID") = 0
                        End If
                        ad("PerTaxExp") = Val(TxtPerTax.Text)
                        ad("TaxAmountExp") = Val(TxtNetTax.Text)
                        ad("TaxNo") = TxtTaxNo.Text
                        Tb.Rows.Add(ad)
                    End If
                End If
            Next
            ' The refresh runs once after the loop, so ClearText clears the staging values left by
            ' the last invoice.
            DGVINVOICE.DataSource = Tb
            ClearText()
            SUMTotal()
            FillData()
            DeleteROW = ""
            ChAddTax.Checked = False
            CmbAccountNameFrom.Focus()
            PaymentBank()
            MoveRow(1)
            PInvoice.Visible = False
            BtnBrowseInvoice.Visible = False
            LblCountNo.Text = DGVINVOICE.Rows.Count
        End If
    End Sub
End Class
