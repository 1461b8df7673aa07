' Declares a partial Windows Forms class with a ClsClasses instance, three datasets and public
' fields defaulting to empty strings or zero, plus a constructor that builds the designer controls
' and a Dispose that releases them.
Imports Classes
Partial Public Class FrmSearchItemsAll
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' With As New, each name gets its own DataSet, so Tb and TbU are separate instances.
    ''' </summary>
    Dim Tb, TbU As New DataSet
    Public TbI As New DataSet

    Public ItemSearchName As String = ""
    Public ItemSearchNo As String = ""
    Public WareSearchNo As String = ""
    Public ItemTax As String = ""
    Public BacthSearchNo As String = ""
    Public ItemType As Integer = 0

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
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
