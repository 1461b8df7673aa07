Imports System.Drawing.Printing
Imports BarcodeLib
Imports System.Data.SqlClient
Imports BasicData.ClsMainClass
Imports CrystalDecisions.CrystalReports.Engine
Imports Classes
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Report As New ReportDocument
    Dim Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Dim b As New BarcodeLib.Barcode 'تكويد للباركود

    Dim Tb As New DataTable '     جدول السيريالات
    Dim Tb1 As New DataTable
    Dim TbW As New DataTable '     جدول الباركود ومشتقاته

    Dim TbWB As New DataTable '     جدول الرصيد الافتتاحي للفروع
    Dim TbBR As New DataTable '     جدول الفروع حسب فرعي المستخدم مع المستودعات
    Dim TbJ As New DataTable '     جدول تجميع المخازن
    Dim TbA As New DataTable '     جدول بيانات الأصناف للطباعة

    Dim ITE As String = ""
    Dim ItemAuto As String = ""
    Dim ItemGroupAuto As String = ""
    Dim TaxPer As String = ""
    ''' <summary>
    ''' ShowTax holds the text "False", not a Boolean, so compare it as a string.
    ''' </summary>
    Dim ShowTax As String = "False"

    Dim ExDayNo As String = ""
    Dim ActiveBatchNo As String = ""
    Dim SerialBatchNo As String = ""
    Dim ActiveExDate As String = ""
    Dim RequstQty As String = ""
    Dim DeleteROW As String = ""
    Dim RU As String = ""
    Dim RQ As String = ""

    ''' <summary>
    ''' InitializeComponent must run first, since the controls do not exist until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure MyBase.Dispose always runs, even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer, and
            ' components can be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
