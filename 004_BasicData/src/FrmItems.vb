' Declares the fields of a Windows Forms item-editing screen: input controls, grid columns for
' per-unit prices and barcodes, per-warehouse stock, joined items and alternative items, seven SQL
' data adapters each paired with a command builder, and a GDI copy routine with a bitmap and print
' document for printing. WithEvents on the controls and on the print document lets handler methods
' attach to their events through Handles clauses. Friend access makes the controls reachable from
' any code in the same assembly, not only from this form.
Imports System.IO.File
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports Accounting
Imports BarcodeLib.Barcode
Imports Classes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared outside the designer-managed block, so these controls and columns still have to be
    ''' created and added to the form elsewhere before use.
    ''' </summary>
    Friend WithEvents CmbCurrency As ComboBox
    Friend WithEvents DtExpireData As MaskedTextBox
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents DataGridViewTextBoxColumn29 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As DataGridViewTextBoxColumn
    Friend WithEvents PBFav As PictureBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents ChFav As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents DataGridViewImageColumn4 As DataGridViewImageColumn
    Friend WithEvents SS As DataGridViewTextBoxColumn
    Friend WithEvents ItemIDA As DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameAlter As DataGridViewTextBoxColumn
    Friend WithEvents AlterNotes As DataGridViewTextBoxColumn
    Friend WithEvents DeleteAlter As DataGridViewImageColumn
    Friend WithEvents S As DataGridViewTextBoxColumn
    Friend WithEvents ItemIDJ As DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As DataGridViewTextBoxColumn
    Friend WithEvents UnitIDJ As DataGridViewTextBoxColumn
    Friend WithEvents CmbUnitD As DataGridViewTextBoxColumn
    Friend WithEvents BatchNoJ As DataGridViewTextBoxColumn
    Friend WithEvents Quantity As DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As DataGridViewTextBoxColumn
    Friend WithEvents Delete As DataGridViewImageColumn
    Friend WithEvents HidePriceJoin As DataGridViewTextBoxColumn
    Friend WithEvents HidePriceMain As DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ChActiveItems As CheckBox
    Friend WithEvents Label33 As Label
    ''' <summary>
    ''' Unit grid columns: each row pairs a unit ID with its quantity, several price kinds, a
    ''' barcode and a default-unit check box.
    ''' </summary>
    Friend WithEvents UnitID As DataGridViewTextBoxColumn
    Friend WithEvents CmbUnit As DataGridViewTextBoxColumn
    Friend WithEvents Qty As DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCostOpen As DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceCost As DataGridViewTextBoxColumn
    Friend WithEvents UnitPriceAverage As DataGridViewTextBoxColumn
    Friend WithEvents UnitSalesPrice As DataGridViewTextBoxColumn
    Friend WithEvents UnitMinSalesPrice As DataGridViewTextBoxColumn
    Friend WithEvents UnitWholePrice As DataGridViewTextBoxColumn
    Friend WithEvents UnitBarcode As DataGridViewTextBoxColumn
    Friend WithEvents UnitDefaut As DataGridViewCheckBoxColumn
    Friend WithEvents DeleteU As DataGridViewImageColumn
    Friend WithEvents BtnStopItems As Button
    ''' <summary>
    ''' Warehouse grid columns: each row pairs a warehouse ID with stock and reorder figures, size,
    ''' colour, batch, expiry and an active check box.
    ''' </summary>
    Friend WithEvents WareHouseID As DataGridViewTextBoxColumn
    Friend WithEvents CmbWarehouse As DataGridViewTextBoxColumn
    Friend WithEvents QuantityInW As DataGridViewTextBoxColumn
    Friend WithEvents QuantityAvW As DataGridViewTextBoxColumn
    Friend WithEvents RequestPoint As DataGridViewTextBoxColumn
    Friend WithEvents RequestQuantity As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Size and colour are the only combo-box columns here; their IDs sit in separate plain text
    ''' columns declared below.
    ''' </summary>
    Friend WithEvents SizeName As DataGridViewComboBoxColumn
    Friend WithEvents ColorName As DataGridViewComboBoxColumn
    Friend WithEvents BatchNo As DataGridViewTextBoxColumn
    Friend WithEvents ExpireDate As DataGridViewTextBoxColumn
    Friend WithEvents ExpireDayNo As DataGridViewTextBoxColumn
    Friend WithEvents ColorID As DataGridViewTextBoxColumn
    Friend WithEvents SizeID As DataGridViewTextBoxColumn
    Friend WithEvents StatusItem As DataGridViewCheckBoxColumn
    Friend WithEvents DeleteW As DataGridViewImageColumn
    Friend WithEvents CmbTaxExempReason As ComboBox

    ''' <summary>
    ''' A SqlCommandBuilder attached to an adapter generates that adapter's insert, update and
    ''' delete commands from its single-table select query, so each builder field is declared beside
    ''' the adapter it belongs to.
    ''' </summary>
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    Private Ad1 As SqlClient.SqlDataAdapter
    Private cmd1 As SqlClient.SqlCommandBuilder
    Private AdW As SqlClient.SqlDataAdapter
    Private cmdW As SqlClient.SqlCommandBuilder
    Private AdWB As SqlClient.SqlDataAdapter
    Private cmdWB As SqlClient.SqlCommandBuilder
    Private AdBR As SqlClient.SqlDataAdapter
    Private cmdBR As SqlClient.SqlCommandBuilder
    Private AdJ As SqlClient.SqlDataAdapter
    Private cmdJ As SqlClient.SqlCommandBuilder
    Private AdA As SqlClient.SqlDataAdapter
    Private cmdA As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Copies a rectangle of pixels from one device context to another; Auto lets the runtime pick
    ''' the ANSI or Unicode entry point, and False means the copy failed.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (
ByVal hdcDest As IntPtr,
ByVal nXDest As Int32,
ByVal nYDest As Int32,
ByVal nWidth As Int32,
ByVal nHeight As Int32,
ByVal hdcSrc As IntPtr,
ByVal nXSrc As Int32,
ByVal nYSrc As Int32,
ByVal dwRop As Int32
) As Boolean
    ''' <summary>
    ''' The GDI raster-operation code that copies source pixels straight to the destination without
    ''' blending.
    ''' </summary>
    Private Const SRCCOPY As Int32 = &HCC0020
    Private m_PrintBitmap As Bitmap ' The images to print.
    ''' <summary>
    ''' WithEvents lets PrintPage and related handlers attach to this document, and those handlers
    ''' can draw the stored bitmap.
    ''' </summary>
    Private WithEvents m_PrintDocument As PrintDocument 'The print document.


End Class
