' Handles line entry for a movement voucher: the user picks an account, enters an amount on either
' the debit or credit side, and adds a note and a cost center. BtnAddItem_Click runs
' ValidationsData. It then either writes the values into the grid row indexed by DeleteROW through
' EditInvoice, or appends a new DataRow to the table Tb bound to DGVINVOICE, before clearing the
' inputs and refreshing the totals. The debit and credit boxes are kept mutually exclusive on
' leave, and on focus each is prefilled with the amount that would balance TxtDebitNet against
' TxtCreditNet. Key handlers filter input and move focus on Enter, and separate buttons print the
' current movement or open the search form.
Imports Classes
Imports Reports

Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a message, focuses
    ''' the offending control and returns False.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        Try

            ValidationsData = True


            ' A Nothing SelectedValue means no list item is selected for the account.
            If CmbAccountName.SelectedValue Is Nothing Then
                MessageBox.Show(Clsmain.GetMsg("NotAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                ValidationsData = False
                Exit Function
            End If

            ' The typed name is looked up in TreeAccount through the name column for the current
            ' UI language: AccName for "ar-Sa" and AccNameEng for "en-Us". An empty result rejects
            ' the entry, and any other language value skips this check.
            If currentLanguage = "ar-Sa" Then
                If Clsmain.GetEnter4("TreeAccount", "AccID", "AccName", CmbAccountName.Text) = "" Then
                    MessageBox.Show(Clsmain.GetMsg("NotAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbAccountName.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetEnter4("TreeAccount", "AccID", "AccNameEng", CmbAccountName.Text) = "" Then
                    MessageBox.Show(Clsmain.GetMsg("NotAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbAccountName.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If

            If CmbAccountName.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                ValidationsData = False
                Exit Function
            End If



            ' Val yields 0 for blank or non-numeric text, so "" and "abc" both count as zero, and
            ' a line needs at least one non-zero side.
            If Val(TxtDebit.Text) = 0 And Val(TxtCredit.Text) = 0 Then

                MessageBox.Show(Clsmain.GetMsg("DebitCreditAmountN"), Clsmain.GetMsg("HeaderRepN"))
                TxtCredit.Focus()
                ValidationsData = False
                Exit Function
            End If


            ' The date text is compared as a string against the EndingFYGr and BeginingFYGr values
            ' read for FinancialID, so the check depends on both sides sharing one sortable text
            ' format.
            If DTDocNo.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTDocNo.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                DTDocNo.Focus()
                ValidationsData = False
                Exit Function
            End If


            ' حصر على حسب رصيد الحساب
            If Clsmain.GetBalanceAcc(CmbAccountName.SelectedValue, PermissionStringAcc) = True Then

                ' The message appends the blocked account as "ID=name" under the localized
                ' AccountBlock text.
                MessageBox.Show(Clsmain.GetMsg("AccountBlock") & vbNewLine & CmbAccountName.SelectedValue & "=" & CmbAccountName.Text, Clsmain.GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                ValidationsData = False
                Exit Function
            End If


            ' Only when the SelectCostCenterID setting is the string "True" must a cost center be
            ' chosen; a SelectedValue of "0" counts as none chosen.
            If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
                CmbCostCenter.Focus()
                ValidationsData = False
                Exit Function
            End If

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Overwrites the cells of grid row ROW in place, using the same field mapping BtnAddItem_Click
    ''' uses for a new DataRow, so both must change together when a column is added. Val stores
    ''' non-numeric DocNo, amounts or GaneralType as 0.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ID").Value = TxtIDDe.Text
            DGVINVOICE.Rows(ROW).Cells("AccID").Value = CmbAccountName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("DocNo").Value = Val(TxtDocNo.Text)

            DGVINVOICE.Rows(ROW).Cells("DateGr").Value = DTDocNo.Text

            DGVINVOICE.Rows(ROW).Cells("DebitLocal").Value = Val(TxtDebit.Text)
            DGVINVOICE.Rows(ROW).Cells("CreditLocal").Value = Val(TxtCredit.Text)
            DGVINVOICE.Rows(ROW).Cells("Details").Value = TxtNote.Text

            DGVINVOICE.Rows(ROW).Cells("CostCenterID").Value = CmbCostCenter.SelectedValue

            DGVINVOICE.Rows(ROW).Cells("GaneralType").Value = Val(TxtGT.Text)

        Catch ex As Exception

        End Try
    End Function


    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim ROWID As Integer = 0
        Try
            If ValidationsData() = False Then Exit Sub

            ' A non-empty DeleteROW holds the grid index of a row picked for editing, so the click
            ' updates that row instead of appending a new one.
            If DeleteROW <> "" Then
                EditInvoice(DeleteROW)
            Else
                Dim RowTest As DataRow = Tb.NewRow

                ' A blank detail ID becomes 0, so the ID column always receives a number.
                If TxtIDDe.Text = "" Then RowTest.Item("ID") = 0 Else RowTest.Item("ID") = TxtIDDe.Text
                RowTest.Item("AccID") = CmbAccountName.SelectedValue
                RowTest.Item("DocNo") = Val(TxtDocNo.Text)

                RowTest.Item("DateGr") = DTDocNo.Text

                RowTest.Item("DebitLocal") = Val(TxtDebit.Text)
                RowTest.Item("CreditLocal") = Val(TxtCredit.Text)
                RowTest.Item("Details") = TxtNote.Text
                RowTest.Item("CostCenterID") = CmbCostCenter.SelectedValue

                RowTest.Item("GaneralType") = Val(TxtGT.Text)

                Tb.Rows.Add(RowTest)
                ' Rebinding after each append keeps the grid showing the current contents of Tb.
                DGVINVOICE.DataSource = Tb

            End If

            ' The inputs are cleared before SUMTotal recomputes the totals and FillData runs, and
            ' the new or edited line is then made the current row.
            ClearText()
            SUMTotal()
            FillData()
            ' DeleteROW is reset only after a successful add or edit, so the next click appends a
            ' new line.
            DeleteROW = ""
            CmbAccountName.Focus()
            MoveRow(1)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects the first cell of the last grid row so the latest line is current; an empty grid is
    ''' left untouched.
    ''' </summary>
    Private Sub MoveRow(i As Integer)
        Dim ROWID As Integer
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ROWID = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, ROWID)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 over every row except the new-row placeholder whenever rows are
    ''' added; after a third line is added, S reads 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim k As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not (r.IsNewRow) Then
                    r.Cells("S").Value = k
                    k += 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The parent is copied to the search form before this form closes.
    ''' </summary>
    Public Sub BTNFINDRECORD()

        Dim frm As New FrmReportOfMovementsGaid
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click

        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The query selects ViewMovementsEntry rows for the current MoveID in ID order, and TxtID
    ''' becomes 0 when blank. It exposes EntNo as MoveCode and prints DocNo when GaneralType is 16,
    ''' otherwise EntDocNo. The report file in the startup folder is chosen by UI language.
    ''' </summary>
    Public Sub BTNPRINTED()
        Try
            Dim Str = ""
            Dim R As New Reports.DSReport
            Str = "Select EntNo as MoveCode,Case When GaneralType=16 then DocNo  else  EntDocNo End as DocNo,* from ViewMovementsEntry where MoveID=" & Val(TxtID.Text) & " Order By ID"
            Dim Rpt As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpt = Application.StartupPath & "\MovementGaid.rpt"

            ElseIf currentLanguage = "en-Us" Then
                Rpt = Application.StartupPath & "\MovementGaidEng.rpt"
            End If

            Dim ObjRpt As New ClsReport
            ObjRpt.SetvaluesForReport(Str, R, Rpt, "ViewMovementsEntry")
            Dim frm As New Reports.FrmMainReport
            frm.Show()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Suppressing Enter blocks its KeyPress, but the KeyUp handlers still receive it to move
    ''' focus.
    ''' </summary>
    Private Sub TxtEntryNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Private Sub TxtDocNo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDocNo.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Lets digits, Enter (13), backspace (8) and character code 0 through, and drops every other
    ''' key.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtDocNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Only while saving is enabled and both amounts are zero does debit receive the balancing gap.
    ''' For example, debit net 100 and credit net 250 give 150, rounded to 2 places.
    ''' </summary>
    Private Sub TxtDebit_GotFocus(sender As Object, e As EventArgs) Handles TxtDebit.GotFocus
        If BtnSave.Enabled = True Then

            If Val(TxtCredit.Text) = 0 And Val(TxtDebit.Text) = 0 Then
                If Val(Clsmain.GetDisNo(TxtDebitNet.Text)) < Val(Clsmain.GetDisNo(TxtCreditNet.Text)) Then TxtDebit.Text = Math.Round(Val(Clsmain.GetDisNo(TxtCreditNet.Text)) - Clsmain.GetDisNo(TxtDebitNet.Text), 2)
            End If

        End If
    End Sub

    Private Sub TxtDebit_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDebit.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' This mirrors the debit prefill: when debit net is at least credit net, credit receives the
    ''' difference rounded to 3 places. Nets of 250 and 100 give 150, and equal nets give 0.
    ''' </summary>
    Private Sub TxtCredit_GotFocus(sender As Object, e As EventArgs) Handles TxtCredit.GotFocus
        If BtnSave.Enabled = True Then
            If Val(TxtCredit.Text) = 0 And Val(TxtDebit.Text) = 0 Then
                If Val(Clsmain.GetDisNo(TxtDebitNet.Text)) >= Val(Clsmain.GetDisNo(TxtCreditNet.Text)) Then TxtCredit.Text = Math.Round(Val(Clsmain.GetDisNo(TxtDebitNet.Text)) - Val(Clsmain.GetDisNo(TxtCreditNet.Text)), 3)
            End If
        End If
    End Sub

    Private Sub TxtCredit_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCredit.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Only digits (48 to 57), the period (46) and backspace (8) reach the amount boxes.
    ''' </summary>
    Private Sub TxtDebit_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCredit.KeyPress, TxtDebit.KeyPress

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtDebit_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDebit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtCredit.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Rounding happens on leave, so 10.456 becomes 10.46. A non-zero debit forces credit to 0,
    ''' keeping each line on one side.
    ''' </summary>
    Private Sub TxtDebit_Leave(sender As Object, e As EventArgs) Handles TxtDebit.Leave
        TxtDebit.Text = Math.Round(Val(TxtDebit.Text), 2)
        If Val(TxtDebit.Text) <> 0 Then
            TxtCredit.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the debit leave: a non-zero credit forces debit to 0.
    ''' </summary>
    Private Sub TxtCredit_Leave(sender As Object, e As EventArgs) Handles TxtCredit.Leave
        TxtCredit.Text = Math.Round(Val(TxtCredit.Text), 2)
        If Val(TxtCredit.Text) <> 0 Then
            TxtDebit.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Enter keeps focus on credit while both amounts are zero; otherwise it moves on to the note.
    ''' </summary>
    Private Sub TxtCredit_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtCredit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtDebit.Text) = 0 And Val(TxtCredit.Text) = 0 Then
                    TxtCredit.Focus()
                Else
                    TxtNote.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtCredit_TextChanged(sender As Object, e As EventArgs) Handles TxtCredit.TextChanged

    End Sub

    ''' <summary>
    ''' After the modal search dialog closes, Frm.NOR is assigned as the account SelectedValue.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim Frm As New BasicData.FrmSearchData
        Frm.Frm = "2"
        Frm.ShowDialog()
        CmbAccountName.SelectedValue = Frm.NOR
        CmbAccountName.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the document number moves focus to the date picker.
    ''' </summary>
    Private Sub TxtDocNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDocNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DTDocNo.Focus()
        End Select
    End Sub

End Class
