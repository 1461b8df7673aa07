' Declares the designer-generated part of a Windows Forms options form, which exposes its combo
' boxes, check boxes and grid columns with events and gives each form instance its own ClsClasses
' object.
Imports Classes
Imports BasicData
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOptionsSystem
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbTypePayCash As ComboBox
    Friend WithEvents Label11 As Label
    ''' <summary>
    ''' These are grid columns: PostAuto holds check boxes, and the four columns before it hold
    ''' text.
    ''' </summary>
    Friend WithEvents MDDValueNo As DataGridViewTextBoxColumn
    Friend WithEvents MDDCode As DataGridViewTextBoxColumn
    Friend WithEvents MDDName As DataGridViewTextBoxColumn
    Friend WithEvents MDDNameEng As DataGridViewTextBoxColumn
    Friend WithEvents PostAuto As DataGridViewCheckBoxColumn
    Friend WithEvents ChCostCenter As CheckBox
    Friend WithEvents CmbTypeApprovedTax As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ChkZacatApproved As CheckBox

    Dim X As Boolean, t As Integer
    ''' <summary>
    ''' Because the declaration uses New, the object is created each time the form is constructed.
    ''' </summary>
    Dim Clsmain As New ClsClasses
End Class
