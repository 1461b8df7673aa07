' Holds the payment voucher form's shared fields and its construction and disposal; the
' constructor builds the designer controls, and disposal frees the component container before the
' base form cleans up.
Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsPoAcc As New Classes.ClsPostingAcc
    Dim Tb As New DataTable
    Dim Tb1 As New DataTable
    Dim adjuR As String = ""
    Dim g As New Classes.UserControl2
    Dim X As Boolean = True
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, and only if a container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is still disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
