' Holds the form's helper objects and working tables as fields, builds its controls in the
' constructor, and releases designer components when disposed.
Imports Classes
Partial Public Class FrmOrderShortagesBranches
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim CLsYear As New ClsFinancialYear
    Dim ClsItem As New ClsItemsUnitPrice
    Dim Tb2 As New DataTable
    ''' <summary>
    ''' The numeric 1 converts to True, so this flag starts set.
    ''' </summary>
    Dim X As Boolean = 1
    Dim adjuR As String = ""
    Dim TbD As New DataTable
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally disposes the base form even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
