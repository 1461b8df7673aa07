' Totals grid quantities per unit, finds an item's grid row, and routes cost-center and item
' choices from lookup dialogs into the entry controls. SumUnit scans DGVINVOICE and FillGridUnit
' joins its totals with unit names read from MainData to build a label. IsValis gives the row
' index that SearchAutoItem uses to move the current cell. PBS_Click either adds each item picked
' in the search dialog or, when saving is off, only jumps to the matching row. Most handlers
' swallow errors silently.
Imports System.Data.SqlClient

Partial Public Class FrmReceivesBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds Quantity over every row whose UnitID equals ID, using Val so blank or non-numeric cells
    ''' count as 0. For example, rows holding 3 and 2 for the same unit give 5. An empty grid gives
    ''' 0, and an exception keeps the sum reached so far.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.Cells("UnitID").Value = ID Then
                    SumUnit = Val(row.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    Private Sub FillGridUnit()
        Try
            Dim Dt As New DataTable
            Dim DaT As SqlDataAdapter
            Dim DbT As SqlCommandBuilder
            Dim Txt As String = ""
            Dim Qty As String = ""
            ' Only rows with MFrmValue = 1 are read, and each MDCode is passed to SumUnit as a
            ' unit ID.
            DaT = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", ModInventory.SqlConstring)
            DbT = New SqlCommandBuilder(DaT)
            Dt.Clear()
            DaT.Fill(Dt)
            For i As Integer = 0 To Dt.Rows.Count - 1
                Qty = SumUnit(Dt.Rows(i)("MDCode").ToString())
                ' Units whose total is not positive are left out of the label.
                If Val(Qty) > 0 Then
                    If Txt = "" Then
                        Txt = Qty & " " & Dt.Rows(i)("MName").ToString()
                    Else
                        ' Each new entry goes on top, so the label lists units in reverse query
                        ' order. Units A then B with totals 4 and 2 show "2 B" above "4 A".
                        Txt = Qty & " " & Dt.Rows(i)("MName").ToString() & vbNewLine & Txt
                    End If
                End If
            Next
            ' Gets an empty string when no unit has a quantity, which clears the label.
            LblQtyUnit.Text = Txt
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtTransferNo_TextChanged(sender As Object, e As EventArgs) Handles TxtTransferNo.TextChanged

    End Sub

    Private Sub BtnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim FRO As New BasicData.FrmSearchData
        FRO.Frm = "1"
        FRO.ShowDialog()
        ' A result of "0" means nothing was chosen, so the current selection is kept.
        If FRO.NOR <> "0" Then Me.CmbCostCenter.SelectedValue = FRO.NOR
        Me.CmbCostCenter.Focus()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.CmbBranchFrom.Focus()
            ' Ctrl opens the same search as BtnBrowse but leaves focus where it is.
            Case Keys.ControlKey
                Dim FRO As New BasicData.FrmSearchData
                FRO.Frm = "1"
                FRO.ShowDialog()
                If FRO.NOR <> "0" Then Me.CmbCostCenter.SelectedValue = FRO.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Returns the row index, as a string, of the first row whose ItemID matches, or "" when none
    ''' match.
    ''' </summary>
    Public Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.Cells("ItemID").Value = It Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString()
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    Private Sub PBS_Click(sender As System.Object, e As System.EventArgs) Handles PBS.Click
        Try
            Dim FRmSearch As New BasicData.FrmSearchItemsAll
            FRmSearch.GETITEMSNO("", CmbItemNo.Text)
            ' The dialog's add-only button follows whether this form can save.
            FRmSearch.BInAddOnly.Enabled = Me.BtnSave.Enabled
            FRmSearch.ShowDialog()
            If Me.BtnSave.Enabled = True Then
                If FRmSearch.TbI.Tables("T").Rows.Count > 0 Then
                    For i As Integer = 0 To FRmSearch.TbI.Tables("T").Rows.Count - 1
                        Me.CmbItemNo.Text = FRmSearch.TbI.Tables("T").Rows(i).Item("ItemIDI").ToString()
                        ' CmbItemNo_Leave runs before the unit, warehouse, batch and quantity are
                        ' set, so these values are applied after it. BtnAddItem_Click then adds
                        ' one line for each selected row.
                        CmbItemNo_Leave(sender, e)
                        Me.CmbUnitName.SelectedValue = FRmSearch.TbI.Tables("T").Rows(i).Item("UnitIDI").ToString()
                        Me.CmbWarehoseName.SelectedValue = FRmSearch.TbI.Tables("T").Rows(i).Item("WarehouseIDI").ToString()
                        Me.CmbBatchNo.Text = FRmSearch.TbI.Tables("T").Rows(i).Item("BatchNoI").ToString()
                        Me.TxtQty.Text = Val(FRmSearch.TbI.Tables("T").Rows(i).Item("QtyI").ToString())
                        Call BtnAddItem_Click(sender, e)
                    Next
                Else
                    If FRmSearch.ItemSearchNo.Trim = "" Then
                        Me.CmbItemNo.Focus()
                    Else
                        Me.CmbItemNo.Text = FRmSearch.ItemSearchNo
                        Me.CmbItemName.Text = FRmSearch.ItemSearchName
                        Me.CmbItemNo.Focus()
                        Me.CmbUnitName.Focus()
                        Me.CmbWarehoseName.SelectedValue = FRmSearch.WareSearchNo
                        Me.CmbBatchNo.SelectedValue = FRmSearch.BacthSearchNo
                    End If
                End If
            Else
                ' With saving disabled, the search only moves to the found item, and the item box
                ' is cleared again.
                Me.CmbItemNo.Text = FRmSearch.ItemSearchNo
                Call SearchAutoItem()
                Me.CmbItemNo.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SearchAutoItem()
        Try
            ' Only acts while DeleteROW is empty.
            If DeleteROW = "" Then
                If Me.CmbItemNo.Text.Trim <> "" Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        ' If the item is not in the grid, IsValis returns "" and CInt throws. The
                        ' catch then leaves the current cell unchanged.
                        DGVINVOICE.CurrentCell = DGVINVOICE.Item(1, CInt(IsValis(Me.CmbItemNo.Text)))
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCarrirGoods_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCarrirGoods.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter moves focus from CmbCarrirGoods to BtnSave, the last step of the TxtNote
            ' chain.
            Case Keys.Enter : Me.BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtNote_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : Me.CmbCarrirGoods.Focus()
        End Select
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub
End Class
