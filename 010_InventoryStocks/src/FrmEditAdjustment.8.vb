' Drives keyboard navigation and lookup on the adjustment editing form. Enter moves focus from
' field to field: cost center to item number, then unit, warehouse, batch and quantity. The batch
' field is shown only when its list holds more than one entry. That list is reloaded whenever a
' warehouse is committed. Ctrl or the browse button opens a search dialog that sets the cost
' center. Grid price cells are masked whenever the price box is masked, and LblQtyUnit gets a
' per-unit summary of the quantities in the grid.
Imports System.Data.SqlClient
Imports BasicData
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the warehouse combo is disabled, Enter skips it. With a batch list of exactly one
    ''' entry, the batch field is hidden and focus goes straight to quantity, so a user with one
    ''' batch never has to pick it.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    If CmbBatchNo.Items.Count = 1 Then
                        LblBatchNo.Visible = False
                        CmbBatchNo.Visible = False
                        TxtQty.Focus()
                    Else
                        LblBatchNo.Visible = True
                        CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            ' Ctrl toggles the batch field; focus moves to it only when it becomes visible.
            Case Keys.ControlKey
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub

    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim sh As New FrmSearchData
                sh.Frm = "1"
                sh.ShowDialog()
                ' A result of "0" leaves the current cost center untouched.
                If (sh.NOR <> "0") Then
                    CmbCostCenter.SelectedValue = sh.NOR
                End If
        End Select
    End Sub
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim sh As New FrmSearchData
        sh.Frm = "1"
        sh.ShowDialog()
        If (sh.NOR <> "0") Then
            CmbCostCenter.SelectedValue = sh.NOR
            CmbCostCenter.Focus()
        End If
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Masking copies the text's length, so a price of 125.5 shows as five asterisks. Only
            ' the display value changes, not the cell's data. Errors are ignored so that
            ' formatting never interrupts painting.
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*", e.Value.ToString.Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' The Enter handlers above read CmbBatchNo.Items.Count, so their show-or-hide decision
        ' depends on this reload having run for the current item, branch and warehouse.
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Adds the Quantity cells of every grid row whose UnitID matches ID, using Val so blank or
    ''' non-numeric cells count as 0. For example, two rows of unit 3 with quantities 2 and 5 give
    ''' 7. An exception stops the loop, and the total so far is returned.
    ''' </summary>
    Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("UnitID").Value = ID Then
                    SumUnit = Val(Row.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    Private Sub FillGridUnit()
        Try
            Dim Tb As New DataTable
            ' Reads every unit code and name; each unit's total comes from SumUnit over the grid.
            Dim Ad = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            Dim cmd = New SqlCommandBuilder(Ad)
            Dim TxtTotal As String = ""
            Dim SumUnit As String = ""
            Tb.Clear()
            Ad.Fill(Tb)
            For i As Int32 = 0 To Tb.Rows.Count - 1
                ' Me. is needed because the local string SumUnit hides the function of the same
                ' name.
                SumUnit = Me.SumUnit(Tb.Rows(i)("MDCode").ToString)
                ' Units whose total is zero or negative are left out of the summary.
                If Val(SumUnit) > 0 Then
                    If TxtTotal = "" Then
                        TxtTotal = SumUnit + " " + Tb.Rows(i)("MName").ToString
                    Else
                        ' New entries are put in front, so lines appear in reverse query order:
                        ' unit A with 4 then unit B with 2 gives "2 B" above "4 A".
                        TxtTotal = SumUnit + " " + Tb.Rows(i)("MName").ToString + vbNewLine + TxtTotal
                    End If
                End If
            Next
            LblQtyUnit.Text = TxtTotal
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        ' The browse button behaves exactly like clicking the label.
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub

End Class
