' Declares the controls of a Windows Forms form: header text boxes and combo boxes, an item-entry
' row, a grid with typed columns, command buttons, and two SQL Server data fields. Each control is
' Friend WithEvents, so any method in the class can handle its events through a Handles clause.
' Assigning a new instance to one of these fields moves those handlers to the new control. The
' data adapter and command builder are form-level fields, so they last beyond any single method
' call.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtIDDe As TextBox
    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents CmbItemName As ComboBox
    Friend WithEvents TxtQty As TextBox
    Friend WithEvents BtnAddItem As Button
    Friend WithEvents CmbUnitName As ComboBox
    Friend WithEvents CmbWarehoseName As ComboBox
    Friend WithEvents TxtPrice As TextBox
    Friend WithEvents TxtID As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TxtInvoiceNo As TextBox
    Friend WithEvents TxtTotal As TextBox
    Friend WithEvents BtnFind As Button
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnUndo As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnNew As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents CmbItemNo As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TxtTime As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CmbPrice As ComboBox
    Friend WithEvents CmbNameSalesman As ComboBox
    Friend WithEvents TxtNote As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents Label3 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label18 As Label
    ''' <summary>
    ''' TxtQtyFill is declared as a Label, so it only displays a value and takes no typing from the
    ''' user.
    ''' </summary>
    Friend WithEvents TxtQtyFill As Label
    Friend WithEvents TxtNetItems As TextBox
    ''' <summary>
    ''' The date picker is a type from the project's own Classes namespace, not a standard Windows
    ''' Forms picker.
    ''' </summary>
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents LabelCostCenter As Label
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents CmbAccountName As ComboBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RbCostCenter As RadioButton
    ''' <summary>
    ''' These are the grid's column fields. Each row of the grid holds one value per column.
    ''' </summary>
    Friend WithEvents InvoiceCode As DataGridViewTextBoxColumn
    Friend WithEvents S As DataGridViewTextBoxColumn
    Friend WithEvents ItemID As DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As DataGridViewTextBoxColumn
    Friend WithEvents BrSer As DataGridViewImageColumn
    ''' <summary>
    ''' These combo box columns let each row pick a unit and a warehouse from a list. A cell value
    ''' that is not among the column's items raises the grid's DataError event.
    ''' </summary>
    Friend WithEvents CmbUnitD As DataGridViewComboBoxColumn
    Friend WithEvents CmbWare As DataGridViewComboBoxColumn
    Friend WithEvents UnitID As DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As DataGridViewTextBoxColumn
    Friend WithEvents Quantity As DataGridViewTextBoxColumn
    Friend WithEvents QuantityBouns As DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As DataGridViewTextBoxColumn
    Friend WithEvents Price As DataGridViewTextBoxColumn
    Friend WithEvents TotalDetails As DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetails As DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column only shows a picture in each cell. Clicking it does nothing unless a grid
    ''' event handler acts on the click.
    ''' </summary>
    Friend WithEvents Delete As DataGridViewImageColumn
    Friend WithEvents rowguid As DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private, so these fields are shared by all of the form's methods and
    ''' hidden from other classes.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' cmd holds a SqlCommandBuilder, not a command. It generates insert, update and delete
    ''' commands from the adapter's select command. That select must return a key column, or no
    ''' update or delete command can be generated.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
End Class
