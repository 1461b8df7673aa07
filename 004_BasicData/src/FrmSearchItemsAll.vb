' Declares the controls and data-access fields of one partial form class for the class's other
' code to use: combo boxes and labels, many grid column fields, and three SqlDataAdapter and
' SqlCommandBuilder pairs. Every control field is WithEvents, so handlers in the class can bind to
' these controls through Handles clauses. Each adapter is paired with a builder that has the same
' suffix (none, U, I). Because the pairs are class-level fields, a table filled in one method can
' be saved through the same adapter's Update in another method.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSearchItemsAll
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields can be reached from anywhere in the assembly. Assigning a new
    ''' control to one of these fields detaches its Handles-bound handlers from the old control and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbWarehouse As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These fields hold DataGridViewTextBoxColumn objects, not grids. A column's Name and
    ''' DataPropertyName decide which data field it shows, not this field name.
    ''' </summary>
    Friend WithEvents SB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BranchName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyIn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyAv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WareHouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Units As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityAv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Location As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountVan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sr1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitBarcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCostOpen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitWholePrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitMinSalesPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSalesPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSalesPriceTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SS As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ItemIDA, CmbItemNameAlter and the other Cmb-named fields are text box columns, not combo box
    ''' columns. Their cells hold plain text, not a drop-down list.
    ''' </summary>
    Friend WithEvents ItemIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameAlter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseNameS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlterNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtySper As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WareHouseIDS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountVanR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SI As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The I-suffixed columns, ItemIDI through AmountVanI, form one parallel set. The J-suffixed
    ''' columns below form another.
    ''' </summary>
    Friend WithEvents ItemIDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitsI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WareHouseIDI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseNameI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountVanI As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' De is the only image column here, so its cells hold an image value rather than text.
    ''' </summary>
    Friend WithEvents De As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitIDJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoJ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HidePriceJoin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HidePriceMain As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' CmbQtyBalance and Label8 come after the grid columns but are ordinary form controls, like
    ''' CmbWarehouse and CmbType.
    ''' </summary>
    Friend WithEvents CmbQtyBalance As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these private fields that every method of the class shares. Each
    ''' SqlCommandBuilder builds the insert, update and delete commands for its adapter from that
    ''' adapter's SelectCommand. That query must return a primary key or unique column before Update
    ''' can generate commands to change or remove rows.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' The U pair works the same way for its own query, so its changes stay separate from Ad.
    ''' </summary>
    Dim AdU As SqlDataAdapter
    Dim cmdU As SqlCommandBuilder
    Dim AdI As SqlDataAdapter
    Dim cmdI As SqlCommandBuilder

End Class
