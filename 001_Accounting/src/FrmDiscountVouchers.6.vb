' Supports invoice selection and tax entry on a discount voucher form. It handles Enter-key
' navigation between fields, search dialogs for salesman and cost center, and a grid of an
' account's open invoices that can be shown or hidden. BtnBrowse fills DataGridView2 through
' FillGridInvoice, whose query depends on CmbTypeDoc. Double-clicking a grid row copies its
' invoice number and remaining amount into the form, then LoadDispayInvoices reads the rest of
' that invoice. Several handlers write fields only while BtnSave is enabled. The handlers share
' the form-level Ad1, cmd1, Tb1, BranchID, FinancialID and PerAm.
Imports System.Data.SqlClient
Imports BasicData
Partial Public Class FrmDiscountVouchers
    Inherits System.Windows.Forms.Form

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        ' Any error from the search dialog or the SelectedValue assignment is ignored, and
        ' execution continues.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCostCenter.Focus()
            Case Keys.ControlKey
                Dim frmSr As New FrmSearchData With {.Frm = "26"}
                frmSr.ShowDialog()
                ' A returned NOR of "0" leaves the current salesman selection unchanged.
                If frmSr.NOR <> "0" Then CmbNameSalesman.SelectedValue = frmSr.NOR
        End Select
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        If DataGridView2.Visible = True Then
            DataGridView2.Visible = False
        Else
            DataGridView2.Visible = True
        End If
        ' The grid is refilled on every click, including the click that hides it.
        Call FillGridInvoice(TxtAccountNo.Text)
    End Sub
    ''' <summary>
    ''' Looks up one FrmValue 9 invoice in the current branch and financial year. Salesman,
    ''' provisional number and date, and the tax checkbox are overwritten only while saving is
    ''' enabled. Tax type and net amount are filled whenever a row is found. Any error is silently
    ''' swallowed.
    ''' </summary>
    Function LoadDispayInvoices(InvID As String)
        Try
            Dim Typee As String = ""
            Dim CN As SqlConnection
            Dim CMD As SqlCommand
            Dim DR As SqlDataReader
            CN = New SqlConnection
            CN.ConnectionString = ModAccounting.SqlConstring
            CN.Open()
            CMD = New SqlCommand
            CMD.Connection = CN
            Dim RemainInv As Short = 0
            CMD.CommandText = "Select * from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and InvoiceID=@InvID"
            ' A Nothing argument becomes an empty-string parameter, so the query returns no row
            ' rather than failing.
            CMD.Parameters.AddWithValue("@InvID", If(InvID, ""))
            DR = CMD.ExecuteReader
            If DR.Read Then
                If BtnSave.Enabled = True Then
                    CmbNameSalesman.SelectedValue = DR.Item("SalesManCode").ToString
                    TxtSalesmanNo.Text = DR.Item("ProvInvNo").ToString
                    DTSalesman.Text = DR.Item("ProvInvDate").ToString
                    ' Setting ChAddTax.Checked raises ChAddTax_CheckedChanged. That handler resets
                    ' the tax percent to PerAm or 0 and reloads the account's tax number.
                    If Val(DR.Item("TaxAmount").ToString) > 0 Then
                        ChAddTax.Checked = True
                    Else
                        ChAddTax.Checked = False
                    End If
                End If
                TxtTypeTax.Text = DR.Item("InvoiceTypeTax").ToString
                TxtNetInvoice.Text = Val(DR.Item("NetInv").ToString)


            End If
            DR.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Lists the account's invoices that still have a remaining balance. Index 0 uses FrmValue 9
    ''' invoices and subtracts vouchers with TypeDoc 1. Any other index uses FrmValue 12 with
    ''' TypeDoc 2. For example, a NetTotal of 500 with vouchers of 120 shows 380, while a fully
    ''' covered 500 rounds to 0 and is excluded.
    ''' </summary>
    Private Sub FillGridInvoice(ByVal AccID As String)
        Try
            Dim JournalVouchers As String = ""
            If CmbTypeDoc.SelectedIndex = 0 Then
                JournalVouchers = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID and ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
                Ad1 = New SqlDataAdapter("Select  InvoiceID,PCName,Round((NetTotal-" & JournalVouchers & "),2) as NetTotal from ViewDueDate where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and  Round((NetTotal-" & JournalVouchers & "),2)>0 Order By DateGr", ModAccounting.SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            Else
                JournalVouchers = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID and ViewAllVouchers_VouchersDetails.TypeDoc=2),0)"
                Ad1 = New SqlDataAdapter("Select  InvoiceID,PCName,Round((NetTotal-" & JournalVouchers & "),2) as NetTotal from ViewDueDate where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=12 and Round((NetTotal-" & JournalVouchers & "),2)>0 Order By DateGr", ModAccounting.SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            End If

            cmd1 = New SqlCommandBuilder(Ad1)
            ' Tb1 is cleared before the first fill so repeated browsing does not duplicate rows.
            Tb1.Clear()
            Ad1.Fill(Tb1)
            DataGridView2.DataSource = Tb1
            If CmbTypeDoc.SelectedIndex = 0 Then
                ' When AccID equals the account returned by Clsmain.GetEnter4 for "19", a second
                ' query appends to Tb1 without clearing it. It adds PayType 0 invoices with
                ' FrmValue 9 from every account in the branch and year, because it has no AccID
                ' filter.
                If AccID = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", "19") Then
                    Dim JournalVouchers1 As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID And ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
                    Dim JournalVouchers0 As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID),0)"
                    Dim ReturnInv0 As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID and AllInvoices.PayType =0),0)"
                    Dim ReturnInv As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID),0)"

                    ' Remaining is RemainInv − all returns − FrmValueVoucher 1 vouchers + PayType
                    ' 0 returns − TypeDoc 1 vouchers. For example: 1000 − 200 − 100 + 50 − 150 =
                    ' 600. Only returns with other pay types reduce the balance.
                    Ad1 = New SqlDataAdapter("Select  InvoiceID,PCName,Round((RemainInv-" & ReturnInv & "-" & JournalVouchers0 & "+" & ReturnInv0 & "-" & JournalVouchers1 & "),2) as NetTotal from ViewAllInvoice where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and PayType=0 and Round((RemainInv-" & ReturnInv & "-" & JournalVouchers0 & "+" & ReturnInv0 & "-" & JournalVouchers1 & "),2)>0 Order By DateGr", ModAccounting.SqlConstring)
                    cmd1 = New SqlCommandBuilder(Ad1)
                    Ad1.Fill(Tb1)
                    DataGridView2.DataSource = Tb1
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the Sr column from 1 across all rows on every add, skipping the new-row
    ''' placeholder. Numbering therefore stays sequential after refills.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Dim I As Integer = 1

        For Each dr As DataGridViewRow In DataGridView2.Rows
            If dr.IsNewRow = False Then
                dr.Cells("Sr").Value = I
                I = I + 1
            End If
        Next
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            TxtInvoiceNo.Text = DataGridView2.CurrentRow.Cells("InvoiceID").Value
            ' TxtNet is set before LoadDispayInvoices runs. Its TextChanged recomputes the tax
            ' from this amount while saving is enabled.
            TxtNet.Text = Math.Round(Val(DataGridView2.CurrentRow.Cells("NetTotal").Value), 2)
            DataGridView2.Visible = False
            TxtNet.Focus()
            LoadDispayInvoices(TxtInvoiceNo.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnArchive_Click(sender As Object, e As EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    ''' <summary>
    ''' Opens the document archive only for a record that has an entry number, passing that number
    ''' with FrmR 4.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If TxtEntryNo.Text <> "" Then
            Dim frmArchive As New FrmScanerDoc With {
                .DocNoR = TxtEntryNo.Text,
                .FrmR = 4
            }
            frmArchive.ShowDialog()
        End If


    End Sub

    Private Sub TxtNetTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPerTax.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Runs for changes to TxtNet and TxtPerTax, not TxtNetTax. It extracts the tax already
    ''' contained in a tax-inclusive amount. For example, a net of 115 at 15% gives 115 / 115 × 15 =
    ''' 15.00.
    ''' </summary>
    Private Sub TxtNetTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged, TxtPerTax.TextChanged
        If BtnSave.Enabled = True Then

            ' A percent above 100 is reset to 0. That change raises this handler again, which then
            ' computes a tax of 0.
            If Val(TxtPerTax.Text) > 100 Then
                TxtPerTax.Text = 0
                TxtPerTax.Focus()
            End If
            Dim TranCurr As String
            ' Empty or non-numeric fields read as 0 through Val, giving a tax of 0.
            TranCurr = (Val(TxtNet.Text) / (100 + Val(TxtPerTax.Text))) * Val(TxtPerTax.Text)
            TxtNetTax.Text = Math.Round(Val(TranCurr), 2)
        End If
    End Sub

    ''' <summary>
    ''' While saving is enabled, checking loads PerAm as the percent and unchecking sets 0. Either
    ''' assignment re-runs the tax calculation.
    ''' </summary>
    Private Sub ChAddTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChAddTax.CheckedChanged
        If BtnSave.Enabled = True Then
            If ChAddTax.Checked = True Then
                TxtPerTax.Text = Val(PerAm)
            Else
                TxtPerTax.Text = 0
            End If
            TxtTaxNo.Text = Clsmain.GetEnter4("TreeAccount", "TaxNo", "AccID", TxtAccountNo.Text)
        End If

        ' Visibility follows the checkbox even when saving is disabled, so viewed records show or
        ' hide the tax fields too.
        If ChAddTax.Checked = True Then
            Label4.Visible = True
            TxtNetTax.Visible = True
            TxtPerTax.Visible = True
            Label6.Visible = True
            LblTaxNo.Visible = True
            TxtTaxNo.Visible = True
        Else
            Label4.Visible = False
            TxtNetTax.Visible = False
            TxtPerTax.Visible = False
            Label6.Visible = False
            LblTaxNo.Visible = False
            TxtTaxNo.Visible = False
        End If
    End Sub

    Private Sub ChAddTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChAddTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                ' Focus goes to the tax amount if it is shown. Otherwise it skips the salesman box
                ' when TypeDoc has hidden it.
                If TxtNetTax.Visible = True Then
                    TxtNetTax.Focus()
                ElseIf CmbNameSalesman.Visible = False Then
                    TxtNote.Focus()
                Else
                    CmbNameSalesman.Focus()
                End If
        End Select
    End Sub

    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        ' Reuses the LblGaidNo click handler so both controls behave identically.
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub BtnBrowseAcc_Click(sender As Object, e As EventArgs) Handles BtnBrowseAcc.Click
        Dim FrmSr As New FrmSearchData With {.Frm = "1"}
        FrmSr.ShowDialog()
        ' The same Frm "1" search as the Ctrl key in CmbCostCenter_KeyUp. Here the returned NOR is
        ' assigned without checking for "0".
        CmbCostCenter.SelectedValue = FrmSr.NOR
        CmbCostCenter.Focus()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()
            Case Keys.ControlKey
                Dim frmSr As New FrmSearchData With {.Frm = "1"}
                frmSr.ShowDialog()
                ' A returned NOR of "0" keeps the current cost center.
                If frmSr.NOR <> "0" Then CmbCostCenter.SelectedValue = frmSr.NOR
        End Select
    End Sub

    Private Sub CmbTypeDoc_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeDoc.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAccountNo.Focus()
        End Select
    End Sub

    Private Sub CmbTypeDoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeDoc.SelectedIndexChanged
        Call TypeDoc()
    End Sub
    ''' <summary>
    ''' Index 0 shows the salesman box and index 1 hides it. Any other index, such as -1, leaves its
    ''' visibility as it was. The invoice fields and the browse button are shown in every case.
    ''' </summary>
    Sub TypeDoc()
        Try
            If CmbTypeDoc.SelectedIndex = 0 Then
                CmbNameSalesman.Visible = True
                Label16.Visible = True
            ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                CmbNameSalesman.Visible = False
                Label16.Visible = False
            End If
            Label17.Visible = True
            TxtInvoiceNo.Visible = True
            DTSalesman.Visible = True
            BtnBrowse.Visible = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub TxtAccountNo_Load(sender As Object, e As EventArgs) Handles TxtAccountNo.Load

    End Sub
End Class
