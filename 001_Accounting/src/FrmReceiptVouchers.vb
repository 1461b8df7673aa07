' Declares the form's controls as fields, together with two data-adapter and command-builder pairs
' that are kept at form level so they stay alive between calls. The controls are declared
' WithEvents, so event handlers can bind to them with Handles clauses. Friend makes the controls
' reachable from any code in the same assembly.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control here is a Friend WithEvents field, so reassigning one of them moves its
    ''' Handles-bound event handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtInvoceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnBrowseAcc As System.Windows.Forms.Button
    Friend WithEvents BtnArchive As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNetTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtPerTax As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' These five grid text columns are declared like the other controls, and nothing here ties
    ''' them to a particular grid.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ChAddTax As CheckBox
    Friend WithEvents TxtTaxNo As TextBox
    Friend WithEvents LblTaxNo As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents TxtCommAmount As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents CmbTypeCard As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TxtPromissoryID As TextBox
    Friend WithEvents TxtDocPromissoryID As TextBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents LblCountNo As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents LblSecurityInNo As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents LblCopyNo As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents LblID As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents LblBalance As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents LblUserNo As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents LblGaidNo As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents LisNo As ListBox
    ''' <summary>
    ''' These five columns use descriptive names but are otherwise declared the same way as the
    ''' numbered ones above.
    ''' </summary>
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As DataGridViewTextBoxColumn
    Friend WithEvents DateGr As DataGridViewTextBoxColumn
    Friend WithEvents PCName As DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseGaid As Button
    Friend WithEvents CmbAccountNameD As ComboBox
    Friend WithEvents LblBrCode As Label
    Friend WithEvents TxtPerCommTax As TextBox
    Friend WithEvents TxtCommTax As TextBox

    ''' <summary>
    ''' Dim at class level makes these fields Private. A SqlCommandBuilder creates insert, update
    ''' and delete commands from its adapter's SelectCommand. That select needs to return a primary
    ''' key or unique column, or the builder cannot produce update or delete commands.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' This second adapter and builder pair is kept apart from the first, so each builder creates
    ''' its commands only from its own adapter's select.
    ''' </summary>
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder


End Class
