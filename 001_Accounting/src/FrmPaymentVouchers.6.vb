' Drives keyboard navigation, account-balance display, tax calculation and lookup dialogs on the
' payment voucher form. Enter moves focus from field to field, and the next field depends on the
' voucher type in CmbType and on which optional controls are visible. In the combos that handle
' it, the Ctrl key opens a modal FrmSearchData and copies its nor result into the combo. The
' invoice grid is filled from the form-level Ad1 adapter into Tb1. Payments already recorded are
' subtracted, so only invoices with an open amount are listed.
Imports BasicData

Partial Public Class FrmPaymentVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Except when the type is 5, copies the account from CmbAccountName into CmbAccountNameD and
    ''' then shows that account's current balance formatted by GetDis. Any exception is swallowed,
    ''' so the label keeps its previous text.
    ''' </summary>
    Function FromAccountBalance()
        Try
            If CmbType.SelectedValue <> 5 Then
                CmbAccountNameD.SelectedValue = CmbAccountName.SelectedValue
            End If
            LblBalance.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(CmbAccountNameD.SelectedValue)))
            ' Runs after the balance is written, so when GetBalanceAcc returns true for the user's
            ' permission string, the figure is replaced by the mask.
            If Clsmain.GetBalanceAcc(CmbAccountNameD.SelectedValue, ModAccounting.PermissionStringAcc) Then
                LblBalance.Text = "***"

            End If
        Catch ex As Exception
        End Try

    End Function


    Private Sub CmbBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBank.KeyUp
        ' Type 3 skips the check fields, so Enter goes straight to the note. Every other type
        ' moves on to the check number.
        If CmbType.SelectedValue = 3 Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    TxtNote.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    TxtCheckNo.Focus()
            End Select
        End If

    End Sub

    Private Sub TxtCheckNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCheckNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                DtCheck.Focus()
        End Select

    End Sub

    Private Sub CmbBank_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBank.SelectionChangeCommitted
        Try
            ' Proposes the next check number from MaxRecord10, filtered by bank, branch, TypeDoc 2
            ' and FrmValueVoucher 1. If the call fails, the current text is left unchanged.
            TxtCheckNo.Text = Clsmain.MaxRecord10("ViewAllVouchers_VouchersDetails", "CheckNo", "BankID", CmbBank.SelectedIndex, "BranchID", BranchID, "TypeDoc", "2", "FrmValueVoucher", "1")
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtID.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' A mouse click puts the cursor on the entry number with its text selected, so typing replaces
    ''' it. Pressing Enter on the same button goes to TxtID instead.
    ''' </summary>
    Private Sub BtnNew_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnNew.MouseClick
        TxtEntryNo.Focus()
        TxtEntryNo.SelectAll()
    End Sub

    Private Sub TxtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtEntryNo.Focus()
        End Select
    End Sub

    Private Sub TxtAccountNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtAccountNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                txtNet.Focus()
        End Select
    End Sub


    Private Sub DtCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtCheck.Load

    End Sub

    Private Sub TxtAccountNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.Load

    End Sub

    ''' <summary>
    ''' Ctrl opens the search dialog in mode "1" and assigns whatever nor it returns, with no check
    ''' for "0" as CmbAccountNameD has.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                CmbType.Focus()
            Case Windows.Forms.Keys.ControlKey
                Dim fr As New FrmSearchData
                fr.frm = "1"
                fr.ShowDialog()
                CmbCostCenter.SelectedValue = fr.nor
        End Select
    End Sub

    ''' <summary>
    ''' Runs the same mode "1" search as Ctrl on the cost center combo, then returns focus to that
    ''' combo.
    ''' </summary>
    Private Sub BtnBrowseAcc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowseAcc.Click
        Dim fr As New FrmSearchData
        fr.Frm = "1"
        fr.ShowDialog()
        CmbCostCenter.SelectedValue = fr.nor
        CmbCostCenter.Focus()
    End Sub

    Private Sub BtnArchive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub

    ''' <summary>
    ''' Only opens the scanned-document dialog once an entry number exists. The dialog is given that
    ''' number and FrmR 2.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If TxtEntryNo.Text <> "" Then
            Dim fr As New FrmScanerDoc
            fr.DocNoR = TxtEntryNo.Text
            fr.FrmR = 2
            fr.ShowDialog()

        End If

    End Sub


    Private Sub TxtNetTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtPerTax.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the tax number if it is visible, otherwise to the cost center if that is
    ''' visible, otherwise to the type combo.
    ''' </summary>
    Private Sub TxtPerTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPerTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If TxtTaxNo.Visible = True Then
                    TxtTaxNo.Focus()
                Else
                    If CmbCostCenter.Visible = False Then
                        CmbType.Focus()
                    Else
                        CmbCostCenter.Focus()
                    End If

                End If
        End Select
    End Sub

    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If CmbCostCenter.Visible = False Then
                    CmbType.Focus()
                Else
                    CmbCostCenter.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' While saving is enabled, takes the tax already contained in the gross amount out of TxtNet.
    ''' For example, net 115 at rate 15 gives 115 / 115 × 15 = 15.00.
    ''' </summary>
    Private Sub TxtNetTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged, TxtPerTax.TextChanged
        If BtnSave.Enabled = True Then
            If Val(TxtPerTax.Text) > 100 Then
                ' Setting the rate to 0 fires this handler again. The nested run computes a tax of
                ' 0 before the outer run continues with the reset rate.
                TxtPerTax.Text = 0
                TxtPerTax.Focus()
            End If
            Dim N As String = Val(TxtNet.Text) / (100 + Val(TxtPerTax.Text)) * Val(TxtPerTax.Text)
            ' N holds the quotient as a string, so it is converted with Val and then rounded to
            ' two decimals.
            TxtNetTax.Text = Math.Round(Val(N), 2)
        End If
    End Sub

    ''' <summary>
    ''' Goes to the tax amount when it is shown. Otherwise it goes to the cost center, or to the
    ''' note when the cost center is hidden.
    ''' </summary>
    Private Sub ChAddTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChAddTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If TxtNetTax.Visible = True Then
                    TxtNetTax.Focus()
                Else
                    If CmbCostCenter.Visible = False Then
                        TxtNote.Focus()
                    Else
                        CmbCostCenter.Focus()
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Toggles the invoice grid and refills it each time, including when it has just been hidden.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        If DataGridView2.Visible = True Then
            DataGridView2.Visible = False
        Else
            DataGridView2.Visible = True
        End If
        FillGridInvoice(TxtAccountNo.Text)
    End Sub

    ''' <summary>
    ''' Lists FrmValue 12 due invoices for the account, branch and financial year, oldest first,
    ''' showing only those whose rounded remaining amount is above zero. For example, NetTotal 500
    ''' with payments of 200 shows 300, while payments of 200 and 300 hide the invoice.
    ''' </summary>
    Private Sub FillGridInvoice(ByVal AccID As String)
        Dim Corr As String = ""
        ' Picks the name column by UI language. It is aliased to PCName so the grid column keeps
        ' one name.
        If currentLanguage = "ar-Sa" Then
            Corr = "PCName"
        ElseIf currentLanguage = "en-Us" Then
            Corr = "PCNameEng"
        End If
        ' Sums payment vouchers (FrmValueVoucher 2, TypeDoc 2) matched to the invoice on number,
        ' branch and financial year. isnull turns "no payments" into 0.
        Dim PayValue As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where " & _
                    " ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID" & _
                    " and FrmValueVoucher=2" & _
                    " and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID And TypeDoc=2),0)"

        Ad1 = New SqlClient.SqlDataAdapter("Select  InvoiceID,DateGr," & Corr & " as PCName,Round((NetTotal-" & PayValue & "),2) as NetTotal from ViewDueDate where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=12 and Round((NetTotal-" & PayValue & "),2)>0 Order By DateGr", SqlConstring)
        ' A Nothing account ID is sent as an empty string, which matches no account rather than
        ' raising an error.
        Ad1.SelectCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
        Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad1.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        ' Clearing first stops the refill from appending rows to the previous result.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        DataGridView2.DataSource = Tb1
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub TxtNetTax_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetTax.TextChanged

    End Sub

    Private Sub TxtBalanceFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalanceFrom.TextChanged

    End Sub

    ''' <summary>
    ''' The browse button reuses the label's click behaviour.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Ctrl searches in mode "2". A returned "0" leaves the current account selected.
    ''' </summary>
    Private Sub CmbAccountNameD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountNameD.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtNote.Focus()
            Case Windows.Forms.Keys.ControlKey
                Dim fr As New FrmSearchData
                fr.frm = "2"
                fr.ShowDialog()
                If fr.nor <> "0" Then
                    CmbAccountNameD.SelectedValue = fr.nor
                End If
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
