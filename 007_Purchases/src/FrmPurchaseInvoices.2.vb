' Declares the form's helper class instances, working DataTables and flag fields, builds its
' controls in the constructor and releases designer components when the form is disposed.
Imports Classes
Imports Classes.ClsMain
Imports BasicData.ClsMainData
Imports Classes.ClsFinancialYear
Imports Classes.ClsPostingAcc
Imports Classes.ClsUserPerm
Imports Classes.ClsPermissions
Imports Classes.ClsCusVen
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim ClsPer As New ClsPermissions
    Dim Clsmain As New ClsClasses
    Dim ClsCust As New ClsCustomerData
    Dim ClsItem As New ClsItemsUnitPrice
    Dim CLsYear As New ClsFinancialYear
    Dim ClsUser As New ClsUserPerm
    Dim ClsPoAcc As New ClsPostingAcc
    Dim Report As New ReportDocument
    Dim TbD As New DataTable
    Dim Tb2 As New DataTable
    Dim TbU As New DataTable
    Dim adjuR As String = ""
    Dim X As Boolean = True
    Dim TypeIn As Short = 0
    ''' <summary>
    ''' These flags are held as strings such as "False" or "0" rather than as Boolean or numeric
    ''' types.
    ''' </summary>
    Dim UpdatePr As String = "False"
    Dim ProTax As String = "1"
    Dim DeleteROW As String = ""
    Dim TaxPerOld As Decimal = 0
    Dim PK As Short = 0
    Dim PrintBranch As String = "False"
    Dim T0 As String = "0"
    Dim T1 As String = "0"

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before any other
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' components throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
