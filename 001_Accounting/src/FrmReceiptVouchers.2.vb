' Holds the form's helper objects, working tables, flags and report document, builds the designer
' controls on construction, and releases them before the base form on disposal.
Imports Classes
Imports BasicData
Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsPoAcc As New ClsPostingAcc
    Dim ClsCom As New ClsCompanyInfo
    Dim Tb As New DataTable
    Dim Tb1 As New DataTable
    Dim X As Boolean = True, adjuR As String = "", g As New UserControl2
    Dim DeleteROW As String = ""
    ''' <summary>
    ''' Public, so code outside the form can read or set these IDs; each starts empty.
    ''' </summary>
    Public PromID As String = "", DocPromID As String = "", InvPromID As String = ""
    Dim NameComPrint As String = ""
    Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument

    ''' <summary>
    ''' Kept as the text "False", not a Boolean, so checks must compare strings.
    ''' </summary>
    Dim PrintBranch As String = "False"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
