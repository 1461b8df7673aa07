' Declares the designer-owned fields of a Windows form: text boxes, labels, a combo box, tab
' pages, panels, an image list, a nullable date picker, a set of data grid columns, and two SQL
' Server data adapters, each paired with a command builder. The class is Partial, so these fields
' are shared with the other parts of the same form class, which create them and handle their
' events.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports BasicData.PublicClass
Imports PointOfSales.ClsMainSettings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOrderPurchase
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in any part of the class attach to these controls' events through
    ''' Handles clauses, and Friend makes each control reachable from other code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents TxtAddress As TextBox
    Friend WithEvents TxtMobielNo As TextBox
    Friend WithEvents TxtCardNo As TextBox
    Friend WithEvents TxtTaxNo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtRefNo As TextBox
    Friend WithEvents LabelCostCenter As Label
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents TxtContractNo As TextBox
    Friend WithEvents BtnAddContract As Button
    Friend WithEvents TxtContractDetail As TextBox
    Friend WithEvents DTEndDate As Classes.NullableDateTimePicker1
    Friend WithEvents Label15 As Label
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Panel3 As Panel
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label22 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label23 As Label
    Friend WithEvents TxtBefNet As TextBox
    Friend WithEvents TxtTaxCode As TextBox
    Friend WithEvents TxtCostPrice As TextBox
    Friend WithEvents Label2 As Label
    ''' <summary>
    ''' Holding the grid columns as fields lets code reach cells by column object instead of by
    ''' index, so reordering columns does not change which value is read.
    ''' </summary>
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As DataGridViewTextBoxColumn
    Friend WithEvents S As DataGridViewTextBoxColumn
    Friend WithEvents ItemID As DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As DataGridViewTextBoxColumn
    Friend WithEvents BrSer As DataGridViewImageColumn
    ''' <summary>
    ''' A combo box column accepts only cell values found in its items or data source; any other
    ''' value raises the grid's DataError event.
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
    Friend WithEvents TaxDetails As DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As DataGridViewTextBoxColumn
    Friend WithEvents Delete As DataGridViewImageColumn
    Friend WithEvents OfferItem As DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As DataGridViewTextBoxColumn
    Friend WithEvents TaxCode As DataGridViewTextBoxColumn
    Friend WithEvents AmountVan As DataGridViewTextBoxColumn
    Friend WithEvents ItemTaxCode As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes these fields private to the form.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder builds insert, update and delete commands from its adapter's select
    ''' command, which must return a key or unique column for these to be generated.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder

End Class
