' Manages the detail lines of a composite receipt voucher. Each line is typed into the input
' controls, checked by ValidationsData, then either appended to the table Tb bound to DGVINVOICE
' or written over the selected grid row. Clicking a row loads it back into the inputs. The string
' field DeleteROW holds the clicked row index, and while it is non-empty BtnAddItem edits that row
' instead of appending; adding or deleting clears it. SUMTotal recalculates the TxtNet total after
' each change. BtnSave.Enabled acts as the edit-mode flag that allows deleting, locking fields and
' toggling the grid's docking.
Imports BasicData
Imports BasicData.ClsMain
Imports Classes.ClsMain
Imports BasicData.MdlBasicData
Imports Classes.Clsmodule2
Imports System.Data.SqlClient
Imports Accounting.ModAccounting
Imports Microsoft.VisualBasic.Logging
Imports System.Resources

Partial Public Class FrmReceiptVouchersComposite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the current balance for the account in TxtAccountNo, or "***" when GetBalanceAcc
    ''' returns True for the user's PermissionStringAcc. Its one caller here sets TxtAccountNo to
    ''' the same ToAccID it passes, so both identify the same account. Any exception is swallowed
    ''' and the label stays as it was.
    ''' </summary>
    Public Function BalanceAccountTo(ByVal AccID As String)
        Try

            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                LblBalance.Text = "***"

            Else

                LblBalance.Text = CStr(GetDis(Val(GetBalanceCurrent((TxtAccountNo.Text)))))
            End If

        Catch ex As Exception
        End Try
    End Function

    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' The clicked row index is stored as text. A non-empty value makes the next BtnAddItem
            ' call edit this row instead of adding a new one.
            DeleteROW = ""
            DeleteROW = e.RowIndex.ToString
            ' A click in the Delete column removes the row, but only in edit mode. A click in any
            ' other column loads the row into the inputs.
            If e.ColumnIndex = DGVINVOICE.CurrentRow.Cells("Delete").ColumnIndex Then
                If BtnSave.Enabled = True Then

                    Dim MsgDelete As String = MessageBox.Show(GetMsg("DeleteAccN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    ' The row is removed only when the user answers Yes. Afterwards DeleteROW is
                    ' cleared so the next add appends, and the total is recalculated.
                    If MsgDelete = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ClearText()
                        CmbAccountNameTo.Focus()
                        SUMTotal()
                    End If

                End If
            Else
                '' ADD TEXT
                TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                ' The account name is looked up in TreeAccount in the column for the UI language.
                ' Any other language code leaves the name combo's text unchanged.
                If currentLanguage = "ar-Sa" Then
                    CmbAccountNameFrom.Text = GetEnter4("TreeAccount", "AccName", "AccID", DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)
                ElseIf currentLanguage = "en-Us" Then
                    CmbAccountNameFrom.Text = GetEnter4("TreeAccount", "AccNameEng", "AccID", DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)

                End If

                TxtAccountNo.Text = DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString
                ' Amounts are rounded to two places for display. For example, a stored 150.456
                ' shows as 150.46.
                TxtAmount.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("VoucherAmount").Value.ToString), 2)
                TxtCheckNo.Text = DGVINVOICE.CurrentRow.Cells("CheckNo").Value.ToString
                TxtNoteDescriptions.Text = DGVINVOICE.CurrentRow.Cells("VoucherDescriptions").Value.ToString
                DtCheck.Text = DGVINVOICE.CurrentRow.Cells("CheckDate").Value.ToString
                CmbCostCenter.SelectedValue = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value.ToString
                CmbType.SelectedValue = DGVINVOICE.CurrentRow.Cells("TypeDoc").Value.ToString

                ' BankID holds the bank combo's index position rather than a value, matching how
                ' EditInvoice and BtnAddItem store it.
                CmbBank.SelectedIndex = DGVINVOICE.CurrentRow.Cells("BankID").Value.ToString
                TxtInvoceNo.Text = DGVINVOICE.CurrentRow.Cells("InvoiceNo").Value.ToString
                TxtPerTax.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value.ToString), 2)
                TxtNetTax.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxAmountExp").Value.ToString), 2)
                TxtTaxNo.Text = DGVINVOICE.CurrentRow.Cells("TaxNo").Value.ToString

                TxtPromissoryID.Text = DGVINVOICE.CurrentRow.Cells("PromissoryID").Value.ToString
                TxtDocPromissoryID.Text = DGVINVOICE.CurrentRow.Cells("DocPromissoryID").Value.ToString

                CmbTypeCard.SelectedValue = DGVINVOICE.CurrentRow.Cells("BankCardTypeID").Value.ToString
                TxtCommAmount.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("ComissCard").Value.ToString), 2)
                TxtPerCommTax.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("ComissPerTax").Value.ToString), 2)
                TxtCommTax.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("ComissTax").Value.ToString), 2)

                BalanceAccountTo(DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)

                ' The tax checkbox is derived from the stored tax amount. It is ticked only when
                ' that amount is positive.
                If Val(TxtNetTax.Text) > 0 Then
                    ChAddTax.Checked = True
                Else
                    ChAddTax.Checked = False
                End If
                If BtnSave.Enabled = True Then
                    ' In edit mode, a line tied to a promissory note (PromissoryID > 0) has its
                    ' amount, account, description and browse button locked. All other lines get
                    ' them unlocked.
                    If Val(TxtPromissoryID.Text) > 0 Then

                        TxtAmount.Enabled = False
                        CmbAccountNameFrom.Enabled = False
                        TxtNoteDescriptions.Enabled = False
                        BtnBrowse.Enabled = False
                    Else
                        TxtAmount.Enabled = True
                        CmbAccountNameFrom.Enabled = True
                        TxtNoteDescriptions.Enabled = True
                        BtnBrowse.Enabled = True
                    End If
                End If
            End If
            ' Runs after both the delete and the load paths, so payment-bank state follows the
            ' current selection.
            PaymentBank()
        Catch ex As Exception
        End Try
    End Sub


    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1

            ' Renumbers column S from 1 across every real row and skips the placeholder new row.
            ' Because the whole grid is rescanned on each add, the numbers stay consecutive.
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                If r.IsNewRow Then
                Else
                    r.Cells("S").Value = i
                    i = i + 1
                End If

            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try

        Catch ex As Exception
        End Try
    End Sub

    ''dock
    Private Sub DGVINVOICE_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVINVOICE.ColumnHeaderMouseClick
        Try
            ' Only in view mode (save disabled) does a header click switch the grid between
            ' filling the form and docking at the bottom.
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

    ''' <summary>
    ''' The first failing check shows its message, focuses the offending control and returns False.
    ''' Exit Function returns the Boolean default, False, so those branches match the ones that set
    ''' i.
    ''' </summary>
    Function ValidationsData() As Boolean
        Dim i As Boolean = True

        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(GetMsg("TxtAccountNameN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            i = False
            Exit Function

        ElseIf TxtAccountNo.Text = CmbAccountNameTo.SelectedValue Then
            MessageBox.Show(GetMsg("SameAccN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            i = False
            Exit Function

        ElseIf GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0") = "False" Then
            MessageBox.Show(GetMsg("CustomerNotActive"), GetMsg("HeaderRepN"))
            CmbAccountNameFrom.Focus()
            i = False
            Exit Function

        ElseIf CmbType.SelectedValue = 2 Then
            If TxtCheckNo.Text = "" Then
                MessageBox.Show(GetMsg("AddCheckN"), GetMsg("HeaderRepN"))
                TxtCheckNo.Focus()
                i = False
                Exit Function
            End If
        End If
        ' Runs even after the first chain passes. The amount is rounded first, so 0.004 counts as
        ' zero and is rejected.
        If Math.Round(Val(TxtAmount.Text), 2) <= 0 Then
            MessageBox.Show(GetMsg("AddAmounDocN"), GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            i = False
            Exit Function

        ElseIf ChAddTax.Checked = True And TxtTaxNo.Text.Trim = "" Then

            MessageBox.Show(GetMsg("TaxVat15"), GetMsg("HeaderRepN"))
            TxtTaxNo.Focus()
            i = False

        ElseIf SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(GetMsg("SelectCostCenter"), GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            i = False

        End If

        Return i
    End Function

    Private Sub SUMTotal()
        ' Adds up VoucherAmount across the grid, using TxtNet.Text as the running sum. For
        ' example, rows of 100 and 250.5 give 350.5, which is rounded to two places and then
        ' passed through GetDis for display.
        TxtNet.Text = 0
        For Each DTA As DataGridViewRow In DGVINVOICE.Rows
            TxtNet.Text = Val(DTA.Cells("VoucherAmount").Value) + Val(TxtNet.Text)
        Next
        TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
        TxtNet.Text = GetDis(Val(TxtNet.Text))
    End Sub

    ''Edit 
    Function EditInvoice(ByVal ROW As Integer)
        Try

            ' Overwrites each cell of the given row with the current inputs. The row keeps its
            ' position, its S number and its ID from TxtIDDe. Errors such as an out-of-range index
            ' are swallowed.
            DGVINVOICE.Rows(ROW).Cells("ID").Value = TxtIDDe.Text
            DGVINVOICE.Rows(ROW).Cells("ToAccID").Value = TxtAccountNo.Text
            DGVINVOICE.Rows(ROW).Cells("CheckNo").Value = Val(TxtCheckNo.Text)
            DGVINVOICE.Rows(ROW).Cells("CheckDate").Value = DtCheck.Text
            DGVINVOICE.Rows(ROW).Cells("VoucherAmount").Value = Val(TxtAmount.Text)
            DGVINVOICE.Rows(ROW).Cells("VoucherDescriptions").Value = TxtNoteDescriptions.Text
            DGVINVOICE.Rows(ROW).Cells("CostCenterID").Value = CmbCostCenter.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("TypeDoc").Value = CmbType.SelectedValue

            ' The combo's index is stored here, the same form the CellClick handler reads back
            ' through SelectedIndex.
            DGVINVOICE.Rows(ROW).Cells("BankID").Value = CmbBank.SelectedIndex
            DGVINVOICE.Rows(ROW).Cells("InvoiceNo").Value = TxtInvoceNo.Text
            DGVINVOICE.Rows(ROW).Cells("PerTaxExp").Value = Val(TxtPerTax.Text)
            DGVINVOICE.Rows(ROW).Cells("TaxAmountExp").Value = Val(TxtNetTax.Text)
            DGVINVOICE.Rows(ROW).Cells("TaxNo").Value = TxtTaxNo.Text

            DGVINVOICE.Rows(ROW).Cells("PromissoryID").Value = Val(TxtPromissoryID.Text)
            DGVINVOICE.Rows(ROW).Cells("DocPromissoryID").Value = Val(TxtDocPromissoryID.Text)

            DGVINVOICE.Rows(ROW).Cells("BankCardTypeID").Value = CmbTypeCard.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("ComissCard").Value = Val(TxtCommAmount.Text)
            DGVINVOICE.Rows(ROW).Cells("ComissPerTax").Value = Val(TxtPerCommTax.Text)
            DGVINVOICE.Rows(ROW).Cells("ComissTax").Value = Val(TxtCommTax.Text)


        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Try
            If ValidationsData() = True Then
                ' DeleteROW is non-empty after a row click, so the line replaces that row. The
                ' string is converted to the Integer index that EditInvoice expects.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                Else

                    Dim ROW As DataRow = Tb.NewRow
                    ' An ID of 0 marks a line that has not been loaded from an existing record.
                    If TxtIDDe.Text = "" Then
                        ROW("ID") = 0
                    Else
                        ROW("ID") = TxtIDDe.Text
                    End If
                    ROW("ToAccID") = TxtAccountNo.Text
                    ROW("CheckNo") = Val(TxtCheckNo.Text)
                    ROW("CheckDate") = DtCheck.Text
                    ROW("VoucherAmount") = Val(TxtAmount.Text)
                    ROW("VoucherDescriptions") = TxtNoteDescriptions.Text
                    ROW("CostCenterID") = CmbCostCenter.SelectedValue
                    ROW("TypeDoc") = CmbType.SelectedValue
                    ROW("InvoiceNo") = Val(TxtInvoceNo.Text)
                    ' An empty bank combo is stored as BankID 0. Otherwise the selected index is
                    ' stored.
                    If CmbBank.Text.Trim <> "" Then
                        ROW("BankID") = CmbBank.SelectedIndex
                    Else
                        ROW("BankID") = 0
                    End If

                    ROW("PerTaxExp") = Val(TxtPerTax.Text)
                    ROW("TaxAmountExp") = Val(TxtNetTax.Text)
                    ROW("PromissoryID") = Val(TxtPromissoryID.Text)
                    ROW("DocPromissoryID") = Val(TxtDocPromissoryID.Text)
                    ROW("BankCardTypeID") = CmbTypeCard.SelectedValue
                    ROW("ComissCard") = Val(TxtCommAmount.Text)
                    ROW("ComissPerTax") = Val(TxtPerCommTax.Text)
                    ROW("ComissTax") = Val(TxtCommTax.Text)
                    ROW("TaxNo") = TxtTaxNo.Text
                    Tb.Rows.Add(ROW)
                    ' Rebinding keeps the grid showing Tb after the row is added.
                    DGVINVOICE.DataSource = Tb
                End If

                ' Once the line is applied, the inputs are cleared, the total is refreshed, edit
                ' targeting is reset and the tax checkbox is unticked, ready for the next entry.
                ClearText()
                SUMTotal()
                FillData()
                DeleteROW = ""
                ChAddTax.Checked = False
                CmbAccountNameFrom.Focus()
                PaymentBank()
                MoveRow(1)
            End If
            ' The invoice panel and its button are hidden after every click, even when validation
            ' fails.
            PInvoice.Visible = False
            BtnBrowseInvoice.Visible = False
            LblCountNo.Text = DGVINVOICE.Rows.Count

        Catch ex As Exception
        End Try

    End Sub

    ' delete all 
    Public Sub ClearText()

        ' Resets the line inputs. CmbType goes back to 1, so the check-number requirement of type
        ' 2 is not carried over to the next line.
        TxtAccountNo.Text = ""
        TxtAmount.Text = "0"
        TxtCheckNo.Text = ""
        TxtNoteDescriptions.Text = ""

        CmbType.SelectedValue = 1

        TxtInvoceNo.Text = ""
        TxtPromissoryID.Text = 0
        TxtDocPromissoryID.Text = 0
        TxtTaxNo.Text = ""

        CmbAccountNameFrom.Text = ""
        ' The value is reset after the text so the combo shows no selected account. Its
        ' SelectedIndexChanged handler copies the value into TxtAccountNo.
        CmbAccountNameFrom.SelectedValue = "0"

    End Sub

    Private Sub CmbAccountNameFrom_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountNameFrom.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter moves on to the amount only when an account name has been entered.
            Case Keys.Enter
                If CmbAccountNameFrom.Text.Trim = "" Then
                    CmbAccountNameFrom.Focus()
                    Exit Sub

                Else
                    TxtAmount.Focus()
                    Exit Sub
                End If

            Case Keys.ControlKey
                ' Ctrl opens the account search with Frm "2". A returned NOR of "0" means nothing
                ' was picked, and the current selection is kept.
                Dim F As New FrmSearchData
                F.Frm = "2"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbAccountNameFrom.SelectedValue = F.NOR
                End If
        End Select

    End Sub

    Private Sub CmbAccountNameFrom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAccountNameFrom.Leave
        ' Leaving the account field offers invoice browsing for that account and closes any open
        ' invoice panel.
        BtnBrowseInvoice.Visible = True
        PInvoice.Visible = False
    End Sub

    Private Sub CmbAccountNameFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountNameFrom.SelectedIndexChanged
        Try
            ' This is how a selection, whether typed or picked in the search form, reaches
            ' TxtAccountNo, which validation and saving read.
            TxtAccountNo.Text = CmbAccountNameFrom.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim frm3 As New FrmSearchData
        frm3.Frm = "2"
        frm3.ShowDialog()
        ' Unlike the Ctrl shortcut, this assigns NOR whatever its value.
        CmbAccountNameFrom.SelectedValue = frm3.NOR
        CmbAccountNameFrom.Focus()

    End Sub

    Private Sub BtnRepuet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRepuet.Click
        NEWRECORD1()
    End Sub
    Private Sub TxtNote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNote.TextChanged
    End Sub

    Private Sub TxtAmount_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtAmount.KeyPress, TxtPerTax.KeyPress, TxtNetTax.KeyPress
        ' Accepts digits (48–57), the period (46) and Backspace (8) and suppresses every other
        ' key. Several periods can still be typed, and Val then reads "1.2.3" as 1.2.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            'it is a number, do nothing 
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            'dont do anything 
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TxtAmount_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves on to the type combo only for a nonzero amount. Otherwise focus
                ' stays on the amount.
                If Val(TxtAmount.Text) <> 0 Then
                    CmbType.Focus()
                Else
                    TxtAmount.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmount.TextChanged
    End Sub
    Private Sub TxtCheckNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCheckNo.TextChanged

    End Sub


    Private Sub TxtNoteDescriptions_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNoteDescriptions.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
            ' Ctrl opens the description picker with Frm "VouRD". An empty Des leaves the existing
            ' text in place.
            Case Keys.ControlKey
                Dim F As New FrmDetailsDocments
                F.Frm = "VouRD"
                F.ShowDialog()
                If F.Des <> "" Then
                    TxtNoteDescriptions.Text = F.Des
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
    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged
    End Sub

    Private Sub BtmBrowseInvoice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBrowseInvoice.Click

        ' Browsing invoices is refused for an account whose status lookup returns "False", using
        ' the same check as ValidationsData.
        If GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0") = "False" Then
            MessageBox.Show(GetMsg("CustomerNotActive"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
        Else

            ' Each click toggles the panel's visibility and refills the invoice grid for the
            ' current account number.
            If PInvoice.Visible = True Then
                PInvoice.Visible = False
            Else
                PInvoice.Visible = True
            End If
            FillGridInvoice(TxtAccountNo.Text)
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
        Catch ex As Exception
        End Try
    End Sub


    Public Function LoadDispayInvoices(ByVal InvID As String)
        Try


            Dim StrSqlAverageCostPrice As String = ""
            Dim sqlConnection5 As New SqlClient.SqlConnection
            sqlConnection5.ConnectionString = SqlConstring
            sqlConnection5.Open()
            Dim Command As New SqlClient.SqlCommand
            Dim datareder As SqlClient.SqlDataReader
            Command.Connection = sqlConnection5

            Dim iID As Int16 = 0
            ' Reads the invoice with FrmValue 9 for the current branch and financial period. A
            ' null InvID is sent as an empty string, and only the first matching row is used.
            Command.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9 and InvoiceID=@InvoiceID"
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            Command.Parameters.AddWithValue("@FinancialID", FinancialID)
            Command.Parameters.AddWithValue("@InvoiceID", If(InvID, ""))
            datareder = Command.ExecuteReader
            If datareder.Read Then
                ' Fills the salesman, supplier invoice number and supplier invoice date from the
                ' matched invoice. When nothing matches, these controls keep their previous
                ' values.
                CmbNameSalesman.SelectedValue = (datareder("SalesManCode").ToString)
                TxtSalesmanNo.Text = datareder("ProvInvNo").ToString
                DTSalesman.Text = datareder("ProvInvDate").ToString
            End If

            datareder.Close()

        Catch ex As Exception
        End Try
    End Function
    Private Sub DataGridView2_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Dim i As Integer = 1

        ' Numbers column Sr from 1 in the same way as the main grid, skipping the placeholder new
        ' row.
        For Each r As DataGridViewRow In DataGridView2.Rows

            If r.IsNewRow Then
            Else
                r.Cells("Sr").Value = i
                i = i + 1
            End If

        Next
    End Sub
End Class
