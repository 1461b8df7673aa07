' Edits the serial numbers and note of one item line through module-level values shared with the
' calling code. On load, the "#"-separated SerialNoR is split into grid rows and NotesItemR fills
' the note box. On save, by button or F7, the rows are joined back into SerialNoR and the note is
' written to NotesItemR before the form closes. Closing by Escape or the exit button leaves both
' values untouched.
Imports Classes
Imports Inventory_Stocks.ModInventory

Public Class FrmInvoiceSerialNo

    Dim Clsmain As New ClsClasses

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnSave.Enabled = True Then
                ' F7 repeats the save button's steps, but only while BtnSave is enabled.
                NotesItemR = TxtNote.Text
                SerialNoR = SUMTXT("")
                Me.Close()
            End If
        End If
    End Function
    Private Sub FrmInvoiceSerialNo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowSearilno(ModInventory.SerialNoR)
        TxtNote.Text = ModInventory.NotesItemR
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub DGVINVOICE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Public Function ShowSearilno(ByVal s As String)
        Dim str As String()
        Dim lenstr As Integer

        ' Each "#"-separated piece becomes its own row at the same position, so "A#B" yields rows
        ' A then B, each with an empty first cell.
        str = s.ToString().Split("#")
        lenstr = str.Length - 1

        For i = 0 To lenstr
            Me.DGVINVOICE.Rows.Insert(i, New String() {("").ToString(), (str(i)).ToString()})


        Next
    End Function
    Public Function SUMTXT(ByVal T As String)
        Try
            ' The argument is ignored. Each row's SerialNo is prepended with a trailing "#", so
            ' rows A and B build "B#A#", and cutting the last "#" gives "B#A", the reverse of grid
            ' order.
            T = ""
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    T = row.Cells("SerialNo").Value & "#" & T
                End If
            Next
            If T <> "" Then
                T = T.Substring(0, T.Length - 1)
            End If
            Return T

        Catch ex As Exception
            ' On any error the function ends without a return value, so the caller receives
            ' Nothing.
            Exit Function
        End Try
    End Function
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers every data row from 1 after each addition, skipping the new-row
            ' placeholder.
            Dim RowNumber As Integer = 1

            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = (RowNumber)
                    RowNumber = RowNumber + 1
                End If
            Next
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        NotesItemR = TxtNote.Text
        SerialNoR = SUMTXT("")
        Me.Close()
    End Sub

    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub
End Class
