' Builds a composite receipt voucher from outstanding invoices: it lists the unpaid invoices of an
' account in a tickable grid, and each ticked invoice becomes a new voucher-detail row in the
' table bound to DGVINVOICE. FillGridInvoice loads the candidates into Tb1. The select-all buttons
' and CountRecord work on that grid's "ChSe" column. BtnAddIn_Click copies each ticked row through
' the entry text boxes into Tb, and uses IsValis to skip invoices already pending. The other
' handlers follow the form's edit state, read from BtnSave.Enabled, to keep the tax, salesman and
' focus behaviour in step.
Imports System.Data.SqlClient

Partial Public Class FrmReceiptVouchersComposite
    Inherits System.Windows.Forms.Form

    Private Sub FillGridInvoice(ByVal AccID As String)
        Dim PCName As String = ""
        ' Picks the Arabic or English name column for the PCName alias according to
        ' currentLanguage.
        If currentLanguage = "ar-Sa" Then
            PCName = "PCName"
        ElseIf currentLanguage = "en-Us" Then
            PCName = "PCNameEng"
        End If

        ' Subquery for the amount already collected against an invoice: the sum of voucher amounts
        ' with the same invoice, branch and financial year, FrmValueVoucher=2 and TypeDoc=1, or 0
        ' when there are none. It is subtracted both in the select list and in the filter. For
        ' example, NetTotal 500 with vouchers of 200 and 300 gives 0 and the invoice is left out,
        ' while 500 with one voucher of 120.456 is listed as 379.54.
        Dim AddVouSC As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID And TypeDoc=1),0)"
        ' AccID is bound as a parameter, while BranchID and FinancialID are inserted as text. ChSe
        ' comes back as the string 'False', so every row starts unticked. Rows are ordered by
        ' DateGr.
        Ad1 = New SqlDataAdapter("Select  InvoiceID," & PCName & " as PCName,Round((NetTotal-" & AddVouSC & "),2) as NetTotal,TaxNo as TaxNoR,'False' as ChSe from ViewDueDate where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and Round((NetTotal-" & AddVouSC & "),2)>0 Order By DateGr", SqlConstring)
        ' A Nothing account becomes an empty string, so the parameter always carries a value.
        Ad1.SelectCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
        cmd1 = New SqlCommandBuilder(Ad1)
        ' Tb1 is cleared only here, so the second fill below appends to these rows instead of
        ' replacing them.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        DataGridView2.DataSource = Tb1

        ' When AccID matches the account stored in MainAccCompany under AccountValue "19", extra
        ' PayType=0 invoices from ViewAllInvoice are added for the whole branch and year, with no
        ' account filter.
        If AccID = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", "19") Then
            Dim AddVou As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID And ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
            Dim AddVouting As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID),0)"
            Dim AddRSation As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID and AllInvoices.PayType =0),0)"
            Dim AddRSationCridt As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID),0)"
            ' Balance = RemainInv − all returns (FrmValue=10) − FrmValueVoucher=1 vouchers +
            ' PayType=0 returns − FrmValueVoucher=2/TypeDoc=1 vouchers. For example, RemainInv
            ' 1000, returns 150 (100 of them PayType 0), type-1 vouchers 200 and type-2 vouchers
            ' 300 give 1000−150−200+100−300 = 450. Only returns with other pay types therefore
            ' lower the balance.
            Ad1 = New SqlDataAdapter("Select  InvoiceID," & PCName & " as PCName,Round((RemainInv-" & AddRSationCridt & "-" & AddVouting & "+" & AddRSation & "-" & AddVou & "),2) as NetTotal,TaxNo as TaxNoR,'False' as ChSe  from ViewAllInvoice where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and PayType=0 and Round((RemainInv-" & AddRSationCridt & "-" & AddVouting & "+" & AddRSation & "-" & AddVou & "),2)>0 Order By DateGr", SqlConstring)
            cmd1 = New SqlCommandBuilder(Ad1)
            Ad1.Fill(Tb1)
            DataGridView2.DataSource = Tb1
        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    ''' <summary>
    ''' Handling DataError at all stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' A SelectedValue of 0 means no salesman, so the salesman number and date are disabled.
    ''' </summary>
    Public Sub SalesManEnab()
        If CmbNameSalesman.SelectedValue = 0 Then
            TxtSalesmanNo.Enabled = False
            DTSalesman.Enabled = False
        Else
            TxtSalesmanNo.Enabled = True
            DTSalesman.Enabled = True
        End If
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        ' Only reacts while the form is editable, so loading a saved voucher leaves the enablement
        ' as it was.
        If BtnSave.Enabled = True Then
            SalesManEnab()
        End If
    End Sub

    Private Sub TxtInvoceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoceNo.KeyUp
        ' Enter moves on to the account combo; any focus error is ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbAccountNameFrom.Focus()
        End Select
    End Sub

    Private Sub TxtInvoceNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInvoceNo.TextChanged

    End Sub

    Private Sub TxtSalesmanNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSalesmanNo.TextChanged

    End Sub
    Private Sub BtnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    Public Sub BTNARCHIVERECORED()
        ' Does nothing until the voucher has an entry number. Otherwise it opens the
        ' scanned-document dialog modally for that number, with FrmR set to 3.
        If Not TxtEntryNo.Text = "" Then
            Dim FrmBranch As New BasicData.FrmScanerDoc
            FrmBranch.DocNoR = TxtEntryNo.Text
            FrmBranch.FrmR = 3
            FrmBranch.ShowDialog()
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
    ''' Bound to the amount and rate boxes, not TxtNetTax. It extracts the tax already included in
    ''' the amount: amount / (100 + rate) × rate. For example, 115 at 15% gives 115/115×15 = 15.00.
    ''' A rate above 100 is reset to 0, which re-enters this handler.
    ''' </summary>
    Private Sub TxtNetTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmount.TextChanged, TxtPerTax.TextChanged
        If BtnSave.Enabled = True Then
            If Val(TxtPerTax.Text) > 100 Then
                TxtPerTax.Text = 0
                TxtPerTax.Focus()
            End If
            Dim NotTax As String = (Val(TxtAmount.Text) / (100 + Val(TxtPerTax.Text))) * Val(TxtPerTax.Text)
            TxtNetTax.Text = Math.Round(Val(NotTax), 2)
        End If
    End Sub

    Private Sub ChAddTax_CheckedChanged(sender As Object, e As EventArgs) Handles ChAddTax.CheckedChanged
        GetChAddTax()

    End Sub
    ''' <summary>
    ''' Checking the box loads the default rate from PerAm and the account's TaxNo from TreeAccount.
    ''' Unchecking zeroes both and disables the tax fields. Writing TxtPerTax re-runs the tax
    ''' calculation above.
    ''' </summary>
    Sub GetChAddTax()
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

    Private Sub LblPorNo_Click(sender As Object, e As EventArgs) Handles LblPorNo.Click
        ' "0" means no promissory voucher is linked. The form opens only with permission 679, and
        ' its width is taken from the stored "Vou" size when that is not "0".
        If Not LblPorNo.Text = "0" Then

            If ClsPer.HasPermission(PermissionString, 679) Then
                Dim FrmBranch As New FrmPromissoryVouchers
                If Clsmain.GetSizeWForm("Vou") <> "0" Then FrmBranch.Width = Clsmain.GetSizeWForm("Vou")
                FrmBranch.GetTypeAddj(0, LblPorNo.Text)
                FrmBranch.MdiParent = Me.MdiParent
                FrmBranch.Show()
            End If
        End If
    End Sub

    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        ' Shares the journal-browse logic of the label click.
        LblGaidNo_Click(sender, e)

    End Sub

    Private Sub TxtAmount_Leave(sender As Object, e As EventArgs) Handles TxtAmount.Leave
        ' Keeps the amount at two decimals before it is copied into voucher rows.
        TxtAmount.Text = Math.Round(Val(TxtAmount.Text), 2)
    End Sub


    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNoteDescriptions.Focus()
        End Select
    End Sub

    Private Sub CmbAccountNameFrom_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountNameFrom.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Ticks every row of the invoice picker; SelectALLFalse below clears them the same way.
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
    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click

        SelectALLTrue()

    End Sub

    Private Sub BtnUnselected_Click(sender As Object, e As EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()

    End Sub

    Private Sub BtnExitIn_Click(sender As Object, e As EventArgs) Handles BtnExitIn.Click
        PInvoice.Visible = False

    End Sub
    ''' <summary>
    ''' Counts ticked picker rows. The result is an Object built with Val, and BtnAddIn_Click
    ''' compares it with 0.
    ''' </summary>
    Function CountRecord() As Object
        Dim CountR As Object = 0
        For Each row As DataGridViewRow In DataGridView2.Rows
            If row.Cells("ChSe").Value = True Then
                CountR = Val(CountR) + 1
            End If
        Next
        Return CountR
    End Function
    ''' <summary>
    ''' Returns, as text, the index of the first DGVINVOICE row with the same account and invoice
    ''' and an ID of 0, meaning not yet saved. It returns "" when there is no such row or when
    ''' reading a cell throws.
    ''' </summary>
    Function IsValis(ByVal AccID As String, ByVal InvoiceNo As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If row.Cells("ToAccID").Value = AccID And row.Cells("InvoiceNo").Value = InvoiceNo And row.Cells("ID").Value = 0 Then
                    IsValis = row.Cells("ToAccID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    Private Sub BtnAddIn_Click(sender As Object, e As EventArgs) Handles BtnAddIn.Click
        ' When cost centres are mandatory, no invoice is added until one is chosen.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Exit Sub
        End If
        If CountRecord() > 0 Then
            For Each row As DataGridViewRow In DataGridView2.Rows
                If row.Cells("ChSe").Value = True Then


                    ' Each ticked invoice passes through the entry boxes. Setting TxtAmount fires
                    ' the tax handler while the form is editable, so TxtNetTax already holds this
                    ' row's tax when it is copied into TaxAmountExp.
                    TxtInvoceNo.Text = row.Cells("InvoiceID").Value
                    TxtAmount.Text = Math.Round(Val(row.Cells("NetTotal").Value), 2)
                    ' The description is a fixed Arabic prefix followed by the invoice number.
                    TxtNoteDescriptions.Text = "سداد فاتورة مبيعات رقم : " & TxtInvoceNo.Text
                    If ChAddTax.Checked = True Then
                        TxtTaxNo.Text = row.Cells("TaxNoR").Value
                    End If
                    ' An invoice already pending for this account is skipped, so adding it twice
                    ' gives only one row.
                    If IsValis(TxtAccountNo.Text, TxtInvoceNo.Text) = "" Then
                        Dim MyRow As DataRow = Tb.NewRow()

                        ' ID 0 marks the row as unsaved, which is the mark IsValis matches on.
                        MyRow("ID") = 0
                        MyRow("ToAccID") = TxtAccountNo.Text
                        MyRow("CheckNo") = Val(TxtCheckNo.Text)
                        MyRow("CheckDate") = DtCheck.Text
                        MyRow("VoucherAmount") = Val(TxtAmount.Text)
                        MyRow("VoucherDescriptions") = TxtNoteDescriptions.Text
                        MyRow("CostCenterID") = CmbCostCenter.SelectedValue
                        MyRow("TypeDoc") = CmbType.SelectedValue
                        MyRow("InvoiceNo") = Val(TxtInvoceNo.Text)
                        If Not CmbBank.Text.Trim = "" Then
                            ' BankID takes the bank combo's list position when a bank name is
                            ' shown, and 0 otherwise.
                            MyRow("BankID") = CmbBank.SelectedIndex
                        Else
                            MyRow("BankID") = 0
                        End If
                        MyRow("PerTaxExp") = Val(TxtPerTax.Text)
                        MyRow("TaxAmountExp") = Val(TxtNetTax.Text)
                        MyRow("TaxNo") = TxtTaxNo.Text
                        MyRow("PromissoryID") = Val(TxtPromissoryID.Text)
                        MyRow("DocPromissoryID") = Val(TxtDocPromissoryID.Text)
                        MyRow("BankCardTypeID") = CmbTypeCard.SelectedValue
                        MyRow("ComissCard") = Val(TxtCommAmount.Text)
                        MyRow("ComissPerTax") = Val(TxtPerCommTax.Text)
                        MyRow("ComissTax") = Val(TxtCommTax.Text)

                        Tb.Rows.Add(MyRow)
                    End If
                End If
            Next
            ' After the loop, the detail grid is rebound and the form is reset for the next entry.
            ' The picker panel is then hidden and the row count shown.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
