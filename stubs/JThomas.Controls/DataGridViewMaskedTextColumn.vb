' Replacement for JThomas.Controls.DataGridViewMaskedTextColumn (a grid column control that no package
' registry serves), with only the members that the program uses: a text column whose cells are
' edited in a MaskedTextBox with the column's Mask. The cell keeps the text as shown, prompt
' characters and literals included (an untouched "00:00:00" cell reads "__:__:__").
Imports System.Windows.Forms

Public Class DataGridViewMaskedTextColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New DataGridViewMaskedTextCell())
    End Sub

    Public Property Mask As String = ""

    Public Overrides Function Clone() As Object
        Dim copy = CType(MyBase.Clone(), DataGridViewMaskedTextColumn)
        copy.Mask = Mask
        Return copy
    End Function
End Class

Public Class DataGridViewMaskedTextCell
    Inherits DataGridViewTextBoxCell

    Public Overrides ReadOnly Property EditType As Type
        Get
            Return GetType(MaskedTextEditingControl)
        End Get
    End Property

    Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim box = CType(DataGridView.EditingControl, MaskedTextEditingControl)
        Dim column = TryCast(OwningColumn, DataGridViewMaskedTextColumn)
        box.Mask = If(column Is Nothing, "", column.Mask)
        box.Text = If(initialFormattedValue Is Nothing, "", initialFormattedValue.ToString())
    End Sub
End Class

Public Class MaskedTextEditingControl
    Inherits MaskedTextBox
    Implements IDataGridViewEditingControl

    Public Sub New()
        TextMaskFormat = MaskFormat.IncludePromptAndLiterals
    End Sub

    Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
    Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
    Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged

    Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Text
        End Get
        Set(value As Object)
            Text = If(value Is Nothing, "", value.ToString())
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return Cursors.IBeam
        End Get
    End Property

    Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public Sub ApplyCellStyleToEditingControl(style As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Font = style.Font
        ForeColor = style.ForeColor
        BackColor = style.BackColor
    End Sub

    Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        Select Case keyData And Keys.KeyCode
            Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Delete, Keys.Back
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Text
    End Function

    Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        If selectAll Then Me.SelectAll()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        EditingControlValueChanged = True
        If EditingControlDataGridView IsNot Nothing Then EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnTextChanged(e)
    End Sub
End Class
