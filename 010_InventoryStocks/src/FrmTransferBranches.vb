' Declares the designer-side fields of a Windows Forms form: a grid column set for line items,
' with image, combo-box and text columns, plus one button, one label and one combo box. Two
' class-level data-access fields also sit here, a SqlDataAdapter and a SqlCommandBuilder, neither
' created in this code.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BasicData.My.Resources
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets event handlers elsewhere in the class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents BrSer As DataGridViewImageColumn
    ''' <summary>
    ''' The two combo-box columns sit beside the UnitID and WarehouseID text columns.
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
    Friend WithEvents Delete As DataGridViewImageColumn
    Friend WithEvents CostPrice As DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As DataGridViewTextBoxColumn
    Friend WithEvents QtyAv As DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As DataGridViewTextBoxColumn
    Friend WithEvents BtnInventoryDevice As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents CmbCarrirGoods As ComboBox

    ''' <summary>
    ''' Dim at class level makes this field Private, and it stays Nothing until assigned.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder only builds insert, update and delete commands once it is tied to an
    ''' adapter with a select command.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
End Class
