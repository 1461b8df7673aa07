Imports Classes
Partial Public Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsPoAcc As New ClsPostingAcc
    Dim Tb As New DataTable
    Dim X As Boolean = True
    Dim adjuR As String = ""
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, never from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal runs in Finally so the form's own resources are still released even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
