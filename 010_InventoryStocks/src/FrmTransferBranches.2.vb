' Declares form-level state (helper objects, two DataTables, a Crystal Reports document and flag
' fields), a constructor that builds the designer controls, and a Dispose override that releases
' them.
Imports Accounting.ClsDocuments
Imports BasicData

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsPoAcc As New Classes.ClsPostingAcc
    Dim ClsItem As New Classes.ClsItemsUnitPrice
    Dim Tb As New DataTable
    Dim TbD As New DataTable
    Dim X As Boolean = True
    Dim adjuR As String = ""
    Dim TypePr As Short = 0
    Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
    Dim PrintBranch As String = "False"
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer created no components, so the check avoids a
            ' null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
