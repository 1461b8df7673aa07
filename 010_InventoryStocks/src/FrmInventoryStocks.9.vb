' Handles user actions on the inventory stocks form. It opens an item's details from the invoice
' grid, runs a barcode search dialog whose returned SQL fills the barcode grid, and lets the user
' pick a cost center through a search dialog. Each dialog's result is read only after ShowDialog
' returns.
Imports System.Data.SqlClient
Imports Classes.clsclasses
Imports BasicData.ModBasicData
Imports PointOfSales.ModPointOfSales
Imports Inventory_Stocks.ModInventory
Imports Classes

Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Item details open only while BtnSave is disabled and the permission check with code 22
        ' passes; the item number comes from the ItemID cell of the current row.
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim FrmNewItem As New BasicData.FrmItems
                FrmNewItem.MdiParent = Me.MdiParent
                FrmNewItem.GetItemNo(Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                FrmNewItem.Show()
            End If
        End If
    End Sub

    Private Sub BtnInventoryBarcodeNo_Click(sender As Object, e As EventArgs) Handles BtnInventoryBarcodeNo.Click
        Dim FrmSearchMaster As New FrmInventorySearchPages()
        FrmSearchMaster.ShowDialog()
        ' An empty Sql means the search dialog returned no query, so the barcode grid is left as
        ' it was.
        If FrmSearchMaster.Sql <> "" Then
            FillGridInventoryBarcode(FrmSearchMaster.Sql)
        End If
    End Sub

    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                ' A NOR of "0" from the search dialog leaves the current cost center selection
                ' unchanged.
                If Frm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
