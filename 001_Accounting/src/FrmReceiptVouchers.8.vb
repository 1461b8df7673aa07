' Drives keyboard navigation on the receipt voucher form and computes its tax and card-commission
' fields. Pressing Enter in most fields moves focus onward, choosing the next control by whether
' the optional tax-number, net-tax and cost-center controls are visible. While BtnSave is enabled,
' the tax contained in the net amount is recalculated from the tax percent. The card commission is
' read from the ComissionBank table by card type, branch and account, and is recomputed whenever
' either the card type or the account selection is committed. Other handlers open the search
' dialog to pick a cost center, or the scanner dialog for the current entry number.
Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves on to CmbType; the Ctrl key opens the search dialog and copies its NOR value
    ''' into the combo, and On Error Resume Next silently drops any failure in that assignment.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.ControlKey
                Dim Dlg = New BasicData.FrmSearchData
                Dlg.Frm = "1"
                Dlg.ShowDialog()
                CmbCostCenter.SelectedValue = Dlg.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Opens the same search dialog as Ctrl in CmbCostCenter, without error suppression, then
    ''' returns focus to the combo.
    ''' </summary>
    Private Sub BtnBrowseAcc_Click(sender As Object, e As System.EventArgs) Handles BtnBrowseAcc.Click
        Dim Dlg = New BasicData.FrmSearchData
        Dlg.Frm = "1"
        Dlg.ShowDialog()
        CmbCostCenter.SelectedValue = Dlg.NOR
        CmbCostCenter.Focus()
    End Sub

    Private Sub TxtNetTax_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNetTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPerTax.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Despite its name, this runs on changes to TxtNet and TxtPerTax, not TxtNetTax. Resetting a
    ''' percent above 100 to 0 raises TextChanged again, so the tax is then recomputed with 0.
    ''' </summary>
    Private Sub TxtNetTax_TextChanged(sender As Object, e As EventArgs) Handles TxtNet.TextChanged, TxtPerTax.TextChanged
        If BtnSave.Enabled Then
            If Val(TxtPerTax.Text) > 100 Then
                TxtPerTax.Text = 0
                TxtPerTax.Focus()
            End If
            ' Extracts the tax already included in a gross amount, net / (100 + p) * p: with net
            ' 115 and p 15 this gives 115 / 115 * 15 = 15, which the next line rounds to two
            ' places.
            Dim YY As String = Val(TxtNet.Text) / (100 + Val(TxtPerTax.Text)) * Val(TxtPerTax.Text)
            TxtNetTax.Text = System.Math.Round(Val(YY), 2)
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to TxtTaxNo if it is visible, otherwise to CmbCostCenter if that is visible,
    ''' otherwise to CmbType.
    ''' </summary>
    Private Sub TxtPerTax_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPerTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtTaxNo.Visible Then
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

    Private Sub TxtTaxNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCostCenter.Visible = False Then
                    CmbType.Focus()
                Else
                    CmbCostCenter.Focus()
                End If
        End Select
    End Sub

    Private Sub BtnArchive_Click(sender As Object, e As EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    ''' <summary>
    ''' Public, so it can also be called from outside the form. It does nothing while the entry
    ''' number is empty; otherwise it opens the scanner dialog modally with that number and FrmR 3.
    ''' </summary>
    Public Sub BTNARCHIVERECORED()
        If Not TxtEntryNo.Text = "" Then
            Dim Ar = New BasicData.FrmScanerDoc
            Ar.DocNoR = TxtEntryNo.Text
            Ar.FrmR = 3
            Ar.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Enter goes to TxtNetTax when it is visible, otherwise to CmbCostCenter or TxtNote by the
    ''' cost center's visibility.
    ''' </summary>
    Private Sub ChAddTax_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChAddTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNetTax.Visible Then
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

    Private Sub CmbTypeCard_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeCard.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()
        End Select
    End Sub
    Private Sub CmbTypeCard_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbTypeCard.SelectionChangeCommitted
        ShowComm()
    End Sub
    Public Sub ShowComm()
        ' Any exception, such as a failed connection, is swallowed, leaving the three commission
        ' fields as they were.
        Try
            ' A card type value of "0" means no card, so all three commission fields are cleared.
            If CmbTypeCard.SelectedValue <> "0" Then
                Dim AA = "0" : Dim BBB = "0" : Dim CCC = "0"
                Dim sqlCon = New SqlClient.SqlConnection
                sqlCon.ConnectionString = SqlConstring
                Dim SqlCmd = New SqlClient.SqlCommand
                SqlCmd.Connection = sqlCon
                sqlCon.Open()
                SqlCmd.CommandText = "Select * from ComissionBank where TypeCash =@TypeCash and BranchID=@BranchID and AccID=@AccID"
                SqlCmd.Parameters.AddWithValue("@TypeCash", CmbTypeCard.SelectedValue)
                SqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
                SqlCmd.Parameters.AddWithValue("@AccID", CStr(CmbAccountName.SelectedValue))
                Dim Reader As SqlClient.SqlDataReader
                Reader = SqlCmd.ExecuteReader
                ' When no row matches, AA, BBB and CCC stay "0", so the commission and its tax
                ' both come out as 0.
                If Reader.Read Then
                    AA = Math.Round(Val(Reader("ToAmount").ToString), 2)
                    BBB = Math.Round(Val(Reader("Comiss").ToString), 2)
                    CCC = Val(Reader("PerTax").ToString)
                End If
                Reader.Close()
                sqlCon.Close()
                ' The commission percent applies to the net amount only up to the ToAmount cap.
                ' For example, ToAmount 1000, Comiss 2 and net 1500 give 1000 * 2 * 0.01 = 20;
                ' with PerTax 15 the tax is 20 * 15 * 0.01 = 3.
                If Val(TxtNet.Text) <= Val(AA) Then
                    TxtCommAmount.Text = Math.Round(Val(TxtNet.Text) * Val(BBB) * 0.01, 4)
                Else
                    TxtCommAmount.Text = Math.Round((Val(AA)) * Val(BBB) * 0.01, 4)
                End If
                TxtPerCommTax.Text = Val(CCC)
                TxtCommTax.Text = Math.Round((Val(TxtCommAmount.Text) * Val(CCC) * 0.01), 4)
            Else
                TxtCommAmount.Text = 0
                TxtPerCommTax.Text = 0
                TxtCommTax.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCommAmount_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtCommAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' The account is part of the commission lookup key, so changing it re-runs the calculation.
    ''' </summary>
    Private Sub CmbAccountName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbAccountName.SelectionChangeCommitted
        ShowComm()
    End Sub

    Private Sub CmbType_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbAccountName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reuses the gaid number label's click handler.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub


    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub TxtTaxNo_TextChanged(sender As Object, e As EventArgs) Handles TxtTaxNo.TextChanged

    End Sub

    Private Sub TxtInvoceNo_TextChanged(sender As Object, e As EventArgs) Handles TxtInvoceNo.TextChanged

    End Sub

    Private Sub TxtSalesmanNo_TextChanged(sender As Object, e As EventArgs) Handles TxtSalesmanNo.TextChanged

    End Sub


    Private Sub CmbTypeCard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeCard.SelectedIndexChanged

    End Sub

End Class
