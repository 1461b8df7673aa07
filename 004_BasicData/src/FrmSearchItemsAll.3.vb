' Case-insensitive text comparison applies to this file. On load, the form reads settings and the
' user's permission string, fills the group and warehouse lists, presets the type, item number,
' name and quantity filter from shared values, then runs the search.
Option Compare Text
Imports BasicData.ClsReportMain
Imports Accounting.ClsClosingTrans

Partial Public Class FrmSearchItemsAll
    Inherits System.Windows.Forms.Form

    Public WithEvents BInAddOnly As System.Windows.Forms.Button

    Private Sub FrmSearchItemsAll_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSetting()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call FillCombox()
        CmbType.SelectedIndex = ItemType

        TxtItemNo.Text = ItemSearchNo
        TxtItemName.Text = ItemSearchName
        CmbQtyBalance.SelectedIndex = 0 'كل المواد

        ' A nonzero ItemType fixes the type to the caller's choice.
        If ItemType <> 0 Then CmbType.Enabled = False
        ' Runs last, so the search sees every preset filter.
        Call FillGridSearchIN()
    End Sub
    Sub FillCombox()
        'fill Groups
        Dim sql As String
        Dim ds As New DataSet


        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, sql, "1")
        CmbGroups.SelectedValue = 0
        'fill WareHouse
        sql = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, ds, sql, "1")
        CmbWarehouse.SelectedValue = 0
        ' A set WarehousePosID locks the warehouse list to that warehouse.
        If WarehousePosID <> "0" Then
            CmbWarehouse.Enabled = False
            CmbWarehouse.SelectedValue = WarehousePosID
        End If

    End Sub
End Class
