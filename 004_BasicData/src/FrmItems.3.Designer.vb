Partial Class FrmItems
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmbGruopName As ComboBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents CmbWarehouseNAme As ComboBox
    Friend WithEvents BtnAddWare As Button
    Friend WithEvents TxtQtyAv As TextBox
    Friend WithEvents TxtQtyOpen As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DataGridViewImageColumn2 As DataGridViewImageColumn
    Friend WithEvents BtnPrintBar As Button
    Friend WithEvents CmbCompany As ComboBox
    Friend WithEvents Label2 As Label

    Private WithEvents cbLabelLocation As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents CmbType As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents CmbStats As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents TxtUBarcode As TextBox
    Friend WithEvents TxtUWohPrice As TextBox
    Friend WithEvents TxtUminPrice As TextBox
    Friend WithEvents TxtUPrice As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents CmbUnitName As ComboBox
    Friend WithEvents BtnTreeAcc As Button
    Friend WithEvents BtnPrintMBar As Button
    Friend WithEvents BtnStandBarcode As Button
    Friend WithEvents BtnCamrItems As Button
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents TxtUWohPriceP As TextBox
    Friend WithEvents TxtUminPriceP As TextBox
    Friend WithEvents TxtUPriceP As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents DGVINVOICEJ As DataGridView
    Friend WithEvents UnitNameJ As ComboBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ChMainItem As CheckBox
End Class
