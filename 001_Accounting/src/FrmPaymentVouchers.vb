' Declares the designer half of a Windows Forms form: its controls, the helper objects and
' data-access state the rest of the class works with, its constructor and its disposal. Controls
' are declared WithEvents, so any method with a Handles clause on one of them is attached when
' that field is assigned. The constructor's call to InitializeComponent creates and assigns those
' controls, so no control field can be used before it returns. Two DataTable, SqlDataAdapter and
' SqlCommandBuilder sets and a Crystal Reports document are per-instance state shared by every
' method of the class.
Imports Classes

Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmPaymentVouchers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field here stays Nothing until InitializeComponent assigns it. Assigning a
    ''' WithEvents field detaches handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents CmbType As ComboBox
    Friend WithEvents TxtNet As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents LblLetterAmount As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TxtBalanceFrom As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtNote As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents CmbAccountName As ComboBox
    Friend WithEvents TxtTime As TextBox
    Friend WithEvents BtnFind As Button
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnUndo As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnNew As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TxtEntryNo As TextBox
    Friend WithEvents TxtID As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents TxtCheckNo As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents CmbBank As ComboBox
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TxtIDDe As TextBox
    Friend WithEvents RECORDSLABEL As Label
    Friend WithEvents BtnFirst As Button
    Friend WithEvents BtnLast As Button
    Friend WithEvents BtnPrevious As Button
    Friend WithEvents BtnNext As Button
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents DtCheck As Classes.NullableDateTimePicker1
    Friend WithEvents TxtAccountNo As Classes.UserControl2
    Friend WithEvents LabelCostCenter As Label
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnBrowseAcc As Button
    Friend WithEvents BtnArchive As Button
    Friend WithEvents TxtNetTax As TextBox
    Friend WithEvents TxtPerTax As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ChAddTax As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents BtnBrowse As Button
    Friend WithEvents TxtInvoceNo As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents DTSalesman As Classes.NullableDateTimePicker1
    Friend WithEvents Label18 As Label
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents TxtTaxNo As TextBox
    Friend WithEvents LblTaxNo As Label
    Friend WithEvents Panel5 As Panel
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
    Friend WithEvents LblCountNo As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As DataGridViewTextBoxColumn
    Friend WithEvents DateGr As DataGridViewTextBoxColumn
    Friend WithEvents PCName As DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseGaid As Button
    Friend WithEvents CmbAccountNameD As ComboBox
    Friend WithEvents LblBrCode As Label

    ''' <summary>
    ''' Field initializers run before the constructor body, so each form instance has its own helper
    ''' objects before InitializeComponent runs.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsPoAcc As New Classes.ClsPostingAcc
    Dim ClsCom As New Classes.ClsCompanyInfo
    ''' <summary>
    ''' Table and adapter are kept as a pair so that changes in the table can later be written back
    ''' through the same adapter. A SqlCommandBuilder bound to an adapter derives its insert, update
    ''' and delete commands from that adapter's select command.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' A second, independent table, adapter and builder set, so loading or saving one set does not
    ''' disturb the other's rows or commands.
    ''' </summary>
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim adjuR As String = ""
    Dim g As New UserControl2
    Dim X As Boolean = True
    Dim NameComPrint As String = ""
    ''' <summary>
    ''' Created eagerly with the form, so each form instance owns exactly one report document object
    ''' from construction onward.
    ''' </summary>
    Dim Report As New ReportDocument()
    Dim PrintBranch As String = "False"
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' The public parameterless constructor must call InitializeComponent first, so the control
    ''' fields are assigned before any other code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form disposal still runs even if disposing the component
        ' container throws.
        Try
            ' disposing is True only on an explicit Dispose call; on the finalizer path managed
            ' objects must be left alone. The Nothing check guards against a container that was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both paths and releases the form's window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
