''' <summary>
''' A grid column for dates kept as text in the program's "yyyy/MM/dd" form: the cell is edited in a
''' MaskedTextBox with the mask 0000/00/00 and keeps the text as shown, prompt characters and
''' literals included (an untouched cell reads "____/__/__", which the forms clear).
''' </summary>
Public Class GridDateControl
    Inherits DataGridViewColumn

    Public Sub New()
        ' Gives the column a GridDateCell as its template, so every cell added to this column is
        ' of that type and edits through GridDateEditingControl.
        MyBase.New(New GridDateCell())
    End Sub
End Class

Public Class GridDateCell
    Inherits DataGridViewTextBoxCell

    Public Overrides ReadOnly Property EditType As Type
        Get
            ' The grid creates or reuses a control of this type when a cell of this column enters
            ' edit mode.
            Return GetType(GridDateEditingControl)
        End Get
    End Property

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The base call has already placed the edit control in the grid, so EditingControl is the
        ' GridDateEditingControl named by EditType and the cast holds.
        Dim ctl As GridDateEditingControl = CType(DataGridView.EditingControl, GridDateEditingControl)
        ' Copies the cell's shown text into the mask. A null value becomes "", which the mask
        ' shows as its prompt "____/__/__".
        ctl.Text = If(initialFormattedValue Is Nothing, "", initialFormattedValue.ToString)
    End Sub
End Class

Public Class GridDateEditingControl
    Inherits MaskedTextBox
    Implements IDataGridViewEditingControl

    Public Sub New()
        Mask = "0000/00/00"
        ' With prompts and literals included, Text keeps the slashes and any underscores, and so
        ' does the value written back to the cell. A half-typed entry is stored as, for example,
        ' "12__/__/__".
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
            Text = If(value Is Nothing, "", value.ToString)
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Text
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Font = dataGridViewCellStyle.Font
        ForeColor = dataGridViewCellStyle.ForeColor
        BackColor = dataGridViewCellStyle.BackColor
    End Sub

    Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Left, Right, Home, End, Delete and Backspace stay in the mask for moving and erasing.
        ' Any other key goes to the grid when the grid wants it, so keys such as Tab or Up still
        ' move between cells.
        Select Case keyData And Keys.KeyCode
            Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Delete, Keys.Back
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        If selectAll Then Me.SelectAll()
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        ' Marks the cell dirty on each change, so the grid commits the typed text when the cell is
        ' left.
        EditingControlValueChanged = True
        If EditingControlDataGridView IsNot Nothing Then EditingControlDataGridView.NotifyCurrentCellDirty(True)
    End Sub
End Class
