' Edits or shows a list of contract-detail lines for an invoice, passed in and out through ContAll
' as one '#'-joined string. The caller sets ContAll and TypeSave before showing the form. Load
' splits ContAll into grid rows, and saving (button or F7) joins the non-blank rows back into
' ContAll and closes. When TypeSave is false the grid is read-only and saving is off; otherwise
' the grid is padded to twenty rows, and the row buttons clear a line or fill it from a
' FrmContractDetails dialog.
Imports System.ComponentModel
Imports BasicData
Imports Classes

Public Class FrmInvoiceContract

    Dim Clsmain As New ClsClasses 'استدعاء كلاس الدوال

    Public FrmValue As String = ""
    Public InvoiceID As String = ""
    Public TypeSave As String = "" 'متغير لمعرفة ان كانت الشاشة للتعديل او العرض فقط
    Public ContAll As String = ""

    ''' <summary>
    ''' Escape and F7 act only when their buttons are enabled, so F7 cannot save in view-only mode.
    ''' The function returns the default False, so the keys are still passed on.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then Me.Close()
        End If

        If keyData = Keys.F7 Then
            If BtnSave.Enabled = True Then

                ContAll = SUMTXT("")
                Me.Close()
            End If
        End If

    End Function

    ''' <summary>
    ''' The argument is overwritten, so only the grid decides the result. Blank rows, such as
    ''' padding rows, are skipped: rows "A", "", "B" give "A#B". On an error, such as a row whose
    ''' value is Nothing, it returns Nothing.
    ''' </summary>
    Function SUMTXT(ByVal T As String)
        Try
            T = ""
            For Each RW As DataGridViewRow In DGVINVOICE.Rows
                If Not RW.IsNewRow() Then
                    If Not RW.Cells("ContractDetails").Value.ToString.Trim = "" Then

                        If T = "" Then
                            T = RW.Cells("ContractDetails").Value.ToString
                        Else
                            T = T & "#" & RW.Cells("ContractDetails").Value.ToString
                        End If
                    End If
                End If
            Next
            Return T
        Catch ex As Exception

        End Try
    End Function

    Private Sub FrmInvoiceContract_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim words As String() = ContAll.ToString.Split(New Char() {"#"c})

        Dim wordcount = words.Length

        ' Splitting an empty string gives one empty element, so the count is forced to 0 to avoid
        ' loading a blank row.
        If ContAll = "" Then wordcount = 0

        For i = 0 To wordcount - 1
            DGVINVOICE.Rows.Insert(i, "", words(i))
        Next

        If TypeSave = False Then
            DGVINVOICE.Columns("ContractDetails").ReadOnly = True
            BtnSave.Enabled = False
        Else
            DGVINVOICE.Columns("ContractDetails").ReadOnly = False

            ' Pads up to row index 19. With 3 loaded lines, rows 3 to 19 are added, giving 17
            ' blank rows; with 20 or more, none are added.
            For i = wordcount To 19
                DGVINVOICE.Rows.Insert(i, "", "")
            Next

            ' Puts the cursor on the first blank row, or the last row if there is none. The Tab
            ' then moves it one cell right, off the first column.
            DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, Math.Min(wordcount, DGVINVOICE.Rows.Count - 1))
            Call SendKeys.Send("{Tab}")
            BtnSave.Enabled = True

        End If

    End Sub

    Private Sub DGVINVOICE_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Suppressing Enter keeps the grid from jumping to the next row while a line is being
            ' typed.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers every real row from 1 on each insert, so Sr stays sequential after
            ' padding.
            Dim NO% = 1

            For Each RW As DataGridViewRow In DGVINVOICE.Rows
                If Not RW.IsNewRow Then
                    RW.Cells("Sr").Value = NO
                    NO += 1
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ContAll = SUMTXT("")
        Me.Close()
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try

            ' The clear and add buttons work only in edit mode. The dialog's ContractRow replaces
            ' the current line only when it is not empty.
            If BtnSave.Enabled = True Then
                If e.ColumnIndex = DGVINVOICE.Columns("BtnDe").Index.ToString Then
                        DGVINVOICE.CurrentRow.Cells("ContractDetails").Value = ""

                    ElseIf e.ColumnIndex = DGVINVOICE.Columns("BtnAdd").Index.ToString Then
                        Dim Search As New FrmContractDetails
                        Search.Frm = "0"

                        Search.ShowDialog()
                        If Not Search.ContractRow = "" Then
                            DGVINVOICE.CurrentRow.Cells("ContractDetails").Value = Search.ContractRow
                        End If
                    End If
                End If

        Catch ex As Exception

        End Try
    End Sub



    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub DGVINVOICE_GotFocus(sender As Object, e As EventArgs) Handles DGVINVOICE.GotFocus
        ' Switches the keyboard layout to match the current interface language while the grid has
        ' focus.
        If ModPurchasesvb.currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf ModPurchasesvb.currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub


    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


End Class
