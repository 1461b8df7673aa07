' Handles the menu, grid and button events of a movement entry form: it toggles the cost-center
' column, shows the balance of the selected grid account, reorders grid rows by drag and drop,
' moves one document's detail lines to another entry, and opens the archive and posting dialogs.
' Dragging depends on fields that MouseDown sets and that MouseMove and DragDrop read, so a press
' must come before any drag. Transfers run through UpdateTrnasferDoc against MoveGaidDetails and
' MoveGaid. Posting is handed to FrmPostingGaid after a confirmation.
Imports Accounting.ModAccounting
Imports System.Data.SqlClient
Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form

    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged


    End Sub

    ''' <summary>
    ''' Nothing happens when TxtEntryNo is empty or only whitespace.
    ''' </summary>
    Private Sub FrmRepGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmRepGaid.Click
        If TxtEntryNo.Text.Trim <> "" Then
            NEWRECORD1()
        End If
    End Sub

    Private Sub FrmShowCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmShowCost.Click

        ' The menu item's Checked state is flipped by hand and records whether the CostCenter
        ' column is visible; horizontal scrolling is offered only while that column shows.
        If FrmShowCost.Checked = True Then
            DGVINVOICE.ScrollBars = ScrollBars.Vertical
            DGVINVOICE.Columns("CostCenter").Visible = False
            FrmShowCost.Checked = False
        Else
            DGVINVOICE.ScrollBars = ScrollBars.Both
            DGVINVOICE.Columns("CostCenter").Visible = True
            FrmShowCost.Checked = True
        End If
    End Sub

    Private Sub FrmAddAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmAddAcc.Click
        Dim FP As New FrmChartAccount
        FP.ShowDialog()
        ' FillAccount runs after the dialog closes, so it sees whatever the chart dialog changed.
        FillAccount()
    End Sub


    ''' <summary>
    ''' Although this runs on every row repaint, it always reads the current row, so the balance box
    ''' follows the selected account. The mask is cleared first and set again only when
    ''' GetBalanceAcc returns True for that account and PermissionStringAcc. With no current row the
    ''' exception is caught and the text is not updated.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try
            TxtBalance.PasswordChar = ""
            If Clsmain.GetBalanceAcc(DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString, PermissionStringAcc) = True Then
                TxtBalance.PasswordChar = "*"
            End If
            ' Val turns a non-numeric balance into 0 before GetDis formats it.
            TxtBalance.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnBrowseCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseCenter.Click
        Dim ShowData As New BasicData.FrmSearchData
        ShowData.Frm = "1"
        ShowData.ShowDialog()
        ' Setting SelectedValue raises SelectedIndexChanged when the index changes, and that
        ' handler fills TxtCenterNo.
        CmbCostCenter.SelectedValue = ShowData.NOR
        CmbCostCenter.Focus()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try
            ' While BtnSave is disabled, TxtCenterNo keeps its value.
            If BtnSave.Enabled = True Then
                TxtCenterNo.Text = Clsmain.GetEnter4("MainData", "MDCodeID", "MDCode", CmbCostCenter.SelectedValue)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGVINVOICE.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' A drag starts only after the left button moves the pointer outside the box built in
            ' MouseDown. Rectangle.Empty marks a press that was not on a row.
            If dragBoxFromMouseDown <> Rectangle.Empty AndAlso Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
                Dim dropEffect As DragDropEffects = DGVINVOICE.DoDragDrop(DGVINVOICE.Rows(rowIndexFromMouseDown), DragDropEffects.Move)
            End If
        End If
    End Sub
    Private Sub DGVINVOICE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGVINVOICE.MouseDown
        ' HitTest returns -1 outside any row. The box is SystemInformation.DragSize centred on the
        ' press: a 4x4 size pressed at (100,50) gives a box starting at (98,48).
        rowIndexFromMouseDown = DGVINVOICE.HitTest(e.X, e.Y).RowIndex
        If rowIndexFromMouseDown <> -1 Then
            Dim dragSize As Size = SystemInformation.DragSize
            dragBoxFromMouseDown = New Rectangle(New Point(e.X - (dragSize.Width / 2), e.Y - (dragSize.Height / 2)), dragSize)
        Else
            dragBoxFromMouseDown = Rectangle.Empty
        End If
    End Sub
    Private Sub DGVINVOICE_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGVINVOICE.DragOver
        ' Accepting Move on every DragOver lets the drop land anywhere on the grid.
        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub DGVINVOICE_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DGVINVOICE.DragDrop
        Try
            ' The drag event gives screen coordinates, so they are converted to grid client
            ' coordinates before HitTest.
            Dim clientPoint As Point = DGVINVOICE.PointToClient(New Point(e.X, e.Y))
            ' Adding 1 puts the row below the target, and a drop off any row gives -1+1=0, the
            ' top. For rows A,B,C,D,E, dragging D onto A gives A,D,B,C,E. Because the index is
            ' taken before removal, dragging B onto D gives A,C,D,E,B.
            rowIndexOfItemUnderMouseToDrop = DGVINVOICE.HitTest(clientPoint.X, clientPoint.Y).RowIndex + 1
            If e.Effect = DragDropEffects.Move Then
                ' The values are copied into a new row before the source is removed, then FillData
                ' redraws the grid.
                Dim rowToMove As DataRow = Tb.NewRow
                rowToMove.ItemArray = Tb.Rows(rowIndexFromMouseDown).ItemArray
                Tb.Rows.RemoveAt(rowIndexFromMouseDown)
                Tb.Rows.InsertAt(rowToMove, rowIndexOfItemUnderMouseToDrop)
                FillData()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reassigns the detail lines of document DocNo from the entry in TxtID to entry GID and logs
    ''' both sides through SaveAllTransfer. The source header is then either deleted, when no
    ''' details still reference it, or recalculated. Errors inside the Try are caught, and the
    ''' command and connection are released after it.
    ''' </summary>
    Sub UpdateTrnasferDoc(ByVal GID As String, ByVal DocNo As String)
        Dim Conn As New SqlConnection
        Conn.ConnectionString = ModAccounting.SqlConstring
        Conn.Open()
        Dim CmdUpdateData As New SqlCommand
        CmdUpdateData.Connection = Conn
        CmdUpdateData.CommandType = CommandType.Text
        Try
            Dim n As Integer = 0
            CmdUpdateData.Parameters.AddWithValue("@GID", GID)
            CmdUpdateData.Parameters.AddWithValue("@ID", TxtID.Text)
            ' If turns Nothing into an empty string, so the parameter always carries a value.
            CmdUpdateData.Parameters.AddWithValue("@DocNo", If(DocNo, ""))
            CmdUpdateData.CommandText = "Update MoveGaidDetails Set MovementID=@GID where MovementID=@ID and DocNo=@DocNo"
            n = CmdUpdateData.ExecuteNonQuery
            ' The target is logged and UPDATERECORDGAIDDEBITORCREDIT runs for GID only when at
            ' least one row moved.
            If n > 0 Then
                n = 0
                Clsmain.SaveAllTransfer("تعديل سند قيد - نقل مستند إلية", 35, 1, GID, BranchID)
                ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(GID)
            End If

            'Delete Gaid
            CmdUpdateData.CommandText = "Delete from MoveGaid where MoveID=@ID and BranchID=" & BranchID & " and MoveID not in (Select MovementID from MoveGaidDetails)"
            ' The same command and parameters are reused. The header is deleted only when no
            ' MoveGaidDetails row still points to it, so a source that keeps other lines is logged
            ' and recalculated instead.
            n = CmdUpdateData.ExecuteNonQuery
            If n > 0 Then
                Clsmain.SaveAllTransfer("حذف سند قيد -نقل مستند منه", 35, 2, TxtID.Text, BranchID)
                ' After a deletion, the entry list is refilled so the removed code disappears from
                ' it.
                Clsmain.FILLCOMBOBOXUSER6("MoveGaid", "MoveCode", "MoveID", "BranchID", BranchID, LisNo, "", PermissionString)
            Else
                'Update Gaid 
                Clsmain.SaveAllTransfer("تعديل سند قيد - نقل مستند منه", 35, 1, TxtID.Text, BranchID)
                ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(TxtID.Text)
            End If

            ' This runs on both paths, including after the source header was deleted.
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
        End Try
        CmdUpdateData.Dispose()
        Conn.Close()
    End Sub

    Private Sub FrmTransferDocNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmTransferDocNo.Click
        Try
            ' Rows with GaneralType 16 are never transferred. The target comes from the search
            ' grid's current row once the dialog closes; if there is no row, the exception ends
            ' the handler.
            If DGVINVOICE.CurrentRow.Cells("GaneralType").Value <> "16" Then
                Dim R As New FrmReportOfSearchGaid
                R.ShowDialog()
                Dim IDGaid As String = R.DGVINVOICE.CurrentRow.Cells("MoveID").Value.ToString
                Dim Code As String = R.DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString
                If IDGaid <> "" Then
                    ' Choosing the entry already loaded is refused with the DoNotTransfer message.
                    If TxtEntryNo.Text <> Code Then
                        ' The prompt names the document type found in MainDataDefault (MDDFrmValue
                        ' 4 or 7) for the row's GaneralType, the document number, and the source
                        ' and target entry codes.
                        Dim Answer As String = MessageBox.Show(Clsmain.GetMsg("TranDoc") & Clsmain.MaxAccount("SELECT MDDName FROM MainDataDefault where MDDFrmValue in(4,7) and MDDValueNo=" & DGVINVOICE.CurrentRow.Cells("GaneralType").Value & "") & Clsmain.GetMsg("DocNo") & DGVINVOICE.CurrentRow.Cells("DocNo").Value & vbNewLine & Clsmain.GetMsg("FromGaid") & TxtEntryNo.Text & Clsmain.GetMsg("ToGaid") & Code & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                        If Answer = vbYes Then

                            UpdateTrnasferDoc(IDGaid, DGVINVOICE.CurrentRow.Cells("DocNo").Value)

                        End If
                    Else
                        MessageBox.Show(Clsmain.GetMsg("DoNotTransfer"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    ''' <summary>
    ''' FrmR = 1 and the entry number tell the scan dialog which record to archive; nothing opens
    ''' when TxtEntryNo is empty.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If TxtEntryNo.Text <> "" Then
            Dim f As New BasicData.FrmScanerDoc
            f.DocNoR = TxtEntryNo.Text
            f.FrmR = 1
            f.ShowDialog()
        End If
    End Sub
    Private Sub BtnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPost.Click
        UpdateDoneGaid()
    End Sub

    ''' <summary>
    ''' A posted entry (ChPost checked) is offered for unposting with Done "False", and an unposted
    ''' one for posting with Done "True". ListNoShow and GetDeleteOREdit run afterwards even when
    ''' the user answers No.
    ''' </summary>
    Function UpdateDoneGaid() 'Add Posting 
        Try
            If TxtID.Text <> "" Then
                If ChPost.Checked = True Then
                    Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("NoPostGaidEntry"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If Msg = vbYes Then
                        Dim Done As String = Clsmain.MaxAccount("Select Done from MoveGaid where MoveCode='" & Replace(TxtEntryNo.Text, "'", "''") & "' and BranchID=" & BranchID & "" & "")
                        Dim Fpost As New FrmPostingGaid
                        ' The stored Done string is converted to Boolean for the comparison, so
                        ' the dialog opens only when the database flag matches the checkbox. An
                        ' empty result fails the conversion and is caught.
                        If ChPost.Checked = Done Then
                            Fpost.GaidNo = TxtID.Text
                            Fpost.Done = "False"
                            Fpost.ShowDialog()
                        End If
                    End If
                Else
                    Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("PostGaidEntry"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If Msg = vbYes Then
                        Dim Done As String = Clsmain.MaxAccount("Select Done from MoveGaid where MoveCode='" & Replace(TxtEntryNo.Text, "'", "''") & "' and BranchID=" & BranchID & "" & "")
                        Dim Fpost As New FrmPostingGaid
                        If ChPost.Checked = Done Then
                            Fpost.GaidNo = TxtID.Text
                            Fpost.Done = "True"
                            Fpost.ShowDialog()
                        End If
                    End If
                End If
                ListNoShow()
                GetDeleteOREdit()
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub TxtDebitNet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDebitNet.TextChanged

    End Sub
End Class
