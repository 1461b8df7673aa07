' Declares the controls of a Windows Forms form: a cost-center label and combo box, text boxes, a
' menu with several items and separators, four navigation buttons, a list box, post and archive
' controls, and typed data grid columns. It also holds a SQL data adapter and a command builder,
' plus three fields whose names point to dragging grid rows with the mouse. Every control is a
' WithEvents field, so methods of this class can bind to its events with Handles clauses.
Imports Classes.ClsMain.ClsTranslateDetail
Imports Classes.ClsMain.ClsTranslateMessage
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields are visible to the whole assembly, and assigning a new control to
    ''' one moves any Handles-bound handlers onto that control.
    ''' </summary>
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents TxtGT As System.Windows.Forms.TextBox
    Friend WithEvents TxtNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtDifBalance As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents BtnOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmRepGaid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmShowCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmAddAcc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    ''' <summary>
    ''' The four navigation buttons are ordinary Button fields; nothing here ties them to a data
    ''' source or a position.
    ''' </summary>
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents FrmTransferDocNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnArchive As System.Windows.Forms.Button
    Friend WithEvents BtnPost As System.Windows.Forms.Button
    Friend WithEvents ChPost As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These thirteen numbered text columns and DataGridViewImageColumn2 are declared separately
    ''' from the named grid columns further down.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblPost As System.Windows.Forms.Label
    Friend WithEvents LblBrCode As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' AccID sits next to the AccountName combo column, and CostCenterID next to the CostCenter
    ''' combo column, so each of those rows can carry both a text value and a value picked from a
    ''' list.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MovementID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccountName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DocNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitLocal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditLocal As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Delete and T are image columns, so their cells show pictures rather than editable text.
    ''' </summary>
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents T As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents GaneralType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateHi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rowguid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCenterID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCenter As System.Windows.Forms.DataGridViewComboBoxColumn

    ''' <summary>
    ''' Dim at class level makes the field Private, so only this form can reach the adapter.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder attached to an adapter derives INSERT, UPDATE and DELETE commands from
    ''' the adapter's SELECT command, which must return a primary key or unique column for those
    ''' commands to be built.
    ''' </summary>
    Dim cmd As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' These three fields are class-level rather than local, so values set while handling one mouse
    ''' event are still there when the next one is handled.
    ''' </summary>
    Dim dragBoxFromMouseDown As Rectangle
    Dim rowIndexFromMouseDown As Integer
    Dim rowIndexOfItemUnderMouseToDrop As Integer

End Class
