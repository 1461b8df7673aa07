' Declares part of a Windows form: the helper objects and state fields it keeps for its whole
' lifetime, a constructor that builds the designer controls, and a Dispose that releases the
' designer's components before the base form.
Imports Classes

Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsPoAcc As New ClsPostingAcc
    Dim ClsItem As New ClsItemsUnitPrice
    Dim Tb As New DataTable
    Dim X As Boolean = True
    Dim adjuR As String = ""
    Public ReturnInvoiceID As String = ""
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, and only when the
            ' designer created a components container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
