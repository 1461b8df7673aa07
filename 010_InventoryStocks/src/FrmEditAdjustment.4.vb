' Implements the editing screen for stock adjustment documents: the detail grid, keyboard
' shortcuts, the browse and edit button states, starting a new document, line totals, and deleting
' a saved document together with its posting entry. NEWRECORD clears the screen, assigns the next
' codes and switches to edit state through BtnEnableFalse. Grid clicks then load lines into the
' entry controls or remove them, and each removal recomputes totals through SUMTotal. DeleteRecord
' removes the document and its journal lines in one SQL transaction, then logs the deletion and
' refreshes the list. The shared field adjuR selects the document kind everywhere (FrmValue and
' GaneralType 1 or 2), and BtnSave.Enabled serves as the edit-mode flag.
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports Classes.ClsMain.ClsConnection
Imports Inventory_Stocks.ClsMainINVINTRY
Imports Inventory_Stocks.ClsINVINTRYTR
Imports Accounting.ClsPosting
Partial Public Class FrmEditAdjustment
    Inherits Form
#Region "DGVINVOICE"
    ''' <summary>
    ''' Deleting or loading a line happens only in edit mode, while the BrSer column opens the
    ''' serial dialog in both modes. DeleteROW keeps the clicked row index as text, and RemoveAt
    ''' converts it back to an integer.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString()
                If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then

                    Dim MSGRESULT As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, Windows.Forms.MessageBoxOptions.RightAlign)
                    If MSGRESULT = vbYes Then
                        ' After removal, SUMTotal recomputes the count and totals before FillData
                        ' runs. DeleteROW is then reset so that no stale index survives.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    ' Copies the clicked line back into the entry controls. The order matters: the
                    ' item is set first and its Leave handler runs to fill the unit list, then the
                    ' unit is committed. The warehouse must be set before GetBatchNo fills the
                    ' batch list for that item, branch and warehouse, so that the stored batch
                    ' value can be selected.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString()
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString()
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString()
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString()
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString()
                    ' Val yields 0 for non-numeric text, and the price is kept to 4 decimals, so
                    ' 12.345678 becomes 12.3457.
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString()), 4)
                    ' The serial and note values are held in form fields so they stay with the
                    ' line while it is being edited.
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                    TxtQty.Focus()
                End If
            End If
            ' The current row's serials and notes are placed in the shared fields before the
            ' dialog opens, and whatever the fields hold afterwards is written back to the row.
            If e.ColumnIndex = DGVINVOICE.Columns.Item("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                Dim SERFRM As New FrmInvoiceSerialNo
                ' The serial dialog is editable only while this form is in edit mode; otherwise it
                ' opens read-only with saving disabled.
                If BtnSave.Enabled = True Then
                    SERFRM.DGVINVOICE.ReadOnly = False
                    SERFRM.TxtNote.ReadOnly = False
                    SERFRM.BtnSave.Enabled = True
                    SERFRM.DGVINVOICE.AllowUserToAddRows = True
                Else
                    SERFRM.DGVINVOICE.ReadOnly = True
                    SERFRM.TxtNote.ReadOnly = True
                    SERFRM.BtnSave.Enabled = False
                    SERFRM.DGVINVOICE.AllowUserToAddRows = False
                End If
                ' ShowDialog blocks, so the write-back below sees the values as the dialog left
                ' them.
                SERFRM.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Because a handler is attached, the grid does not show its default error dialog when a cell
    ''' value fails to convert.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

#End Region
#Region "Form Editing"


    ''' <summary>
    ''' Maps F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete and Esc close. Each key
    ''' runs only when the matching button is enabled, so shortcuts follow the same state and
    ''' permission rules as the toolbar.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse state: save and undo are off, the other actions are on, the grid fills the form with
    ''' headers, and all inputs are disabled. SetThisFormPermissions runs after the buttons are
    ''' enabled so it can turn off actions the user lacks.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub

    ''' <summary>
    ''' Edit state, the reverse of browse: the grid docks at the bottom without headers to leave
    ''' room for the entry controls, and inputs are enabled.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        ' Kind "0" checks permissions 719 and 720, any other kind checks 721 and 722. The first
        ' decides whether the invoice number stays editable; the second decides whether the date
        ' picker is enabled.
        If adjuR = "0" Then
            If ClsPer.HasPermission(PermissionString, 719) = "False" Then
                TxtInvoiceNo.ReadOnly = True
            End If
            CType(DTInvoice, Control).Enabled = ClsPer.HasPermission(PermissionString, 720)

        Else
            If ClsPer.HasPermission(PermissionString, 721) = "False" Then
                TxtInvoiceNo.ReadOnly = True
            End If
            CType(DTInvoice, Control).Enabled = ClsPer.HasPermission(PermissionString, 722)
        End If
        TxtTime.Enabled = False
        ' A non-zero CostCenterPosID locks the cost center to that value. X is False only for a
        ' new record, so an existing record keeps its selected cost center.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
    End Sub
    ''' <summary>
    ''' Walks child controls depth first, so TextBoxes and ComboBoxes nested inside panels or group
    ''' boxes are disabled too. BtnBrowse is set on every recursive call.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
        BtnBrowse.Enabled = False
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it enables every nested TextBox and ComboBox and BtnBrowse.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
        BtnBrowse.Enabled = True
    End Sub
#End Region
#Region "NEWRECORD"
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' DocmentPost returns the posting number for this document number in the current branch and
    ''' financial period, with the kind passed as 1 or 2. A non-zero result puts that number in the
    ''' title and enables browsing the journal; zero shows the not-posted message. The labels keep
    ''' the posting number and the user ID for later use.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                If adjuR = 0 Then
                    Dim MaxCr As String = CStr(Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 1))
                    ' MaxCr is text compared with a number, so VB compares numerically and "0"
                    ' counts as not posted.
                    If MaxCr <> 0 Then
                        Me.Text = Clsmain.GetMsg("EditMax") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & MaxCr & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                        BtnBrowseGaid.Enabled = True
                    Else
                        Me.Text = Clsmain.GetMsg("EditMax") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                        BtnBrowseGaid.Enabled = False
                    End If
                    LblGaidNo.Text = MaxCr
                    LblUserNo.Text = UserIDR
                ElseIf adjuR = 1 Then
                    Dim MaxCr As String = CStr(Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 2))
                    If MaxCr <> 0 Then
                        Me.Text = Clsmain.GetMsg("EditMin") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & MaxCr & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                        BtnBrowseGaid.Enabled = True
                    Else
                        Me.Text = Clsmain.GetMsg("EditMin") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                        BtnBrowseGaid.Enabled = False
                    End If
                    LblGaidNo.Text = MaxCr
                    LblUserNo.Text = UserIDR
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' TxtID gets the next InvoiceCode across all invoices, while TxtInvoiceNo gets the next
    ''' InvoiceID counted only within this kind, branch and financial period. BtnEnableFalse must
    ''' run after X is set to False so that it applies the default cost center.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            ' Tb is cleared along with the controls so that no lines from the previous document
            ' remain.
            Tb.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            If adjuR = "0" Then
                TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", "1", "BranchID", BranchID, "FinancialID", FinancialID)
            ElseIf adjuR = "1" Then
                TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", "2", "BranchID", BranchID, "FinancialID", FinancialID)
            End If
            TxtInvoiceNo.ReadOnly = False
            ' Time and date are written as text in HH:mm and yyyy/MM/dd form.
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.Focus()
            ' Runs after the new document number exists, so the title reflects its posting status
            ' (normally not posted).
            PostGaid(UserLoginID)
            CmbTypeInvoice.SelectedIndex = 0
            PerPrice()
        Catch ex As Exception

        End Try
    End Sub


#End Region
#Region "CLEAR"
    ''' <summary>
    ''' Only the form's top-level TextBoxes and ComboBoxes are cleared, not those nested in
    ''' containers. The counters are reset to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblQtyUnit.Text = ""
    End Sub
    ''' <summary>
    ''' Builds the line count, the value total (sum of quantity times price) and the quantity total.
    ''' Rows (2, 5.5) and (3, 10) give 41 and 5. Intermediate sums stay as plain numbers in the text
    ''' boxes so Val can re-read them. GetDis formats the results only after the loop, once they are
    ''' rounded to 2 decimals. FillGridUnit then refreshes the per-unit view.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotal.Text = "0"
        LbLItemQty.Text = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotal.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotal.Text)
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text), 2))
        FillGridUnit()
    End Sub
    ''' <summary>
    ''' Adds up the NetDetails column rather than quantity times price, with blanks read as 0, and
    ''' rounds to 4 decimals. The return type is untyped, so callers receive an Object.
    ''' </summary>
    Public Function SUMTotalSave()
        SUMTotalSave = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            SUMTotalSave = Val(Val(row.Cells("NetDetails").Value)) + Val(SUMTotalSave)
        Next
        SUMTotalSave = Math.Round(Val(SUMTotalSave), 4)
    End Function

#End Region
#Region "SAVE OR UPDATE"
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Saving requires Validations to pass and at least one grid line; otherwise the user is told
    ''' to enter items.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

#End Region
#Region "DeleteRecord"
    ''' <summary>
    ''' Deletion needs a loaded document and a Yes answer. Users without permission 581 must also
    ''' pass the PIN dialog, where P = 0 cancels.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim MSGRESULT As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, Windows.Forms.MessageBoxOptions.RightAlign)
            If MSGRESULT = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim PASS As New Classes.FrmConfimPasswordPIN
                    CType(PASS, Form).ShowDialog()
                    If PASS.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' The posting movement ID and the GetCountGaid result are looked up before the transaction
    ''' opens, using the document number and kind 1 or 2. Together they decide what is removed from
    ''' the journal.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim MoveID As String = ""
        Dim CountGaid As String = ""

        If adjuR = "0" Then
            MoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 1).ToString()
            CountGaid = CStr(Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 1))

        ElseIf adjuR = "1" Then
            MoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 2).ToString()
            CountGaid = CStr(Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 2))

        End If
        Dim canexe As Integer
        Dim transact As SqlTransaction
        Dim sqlconn As New SqlConnection
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()
        Dim sqlcmd As New SqlCommand
        sqlcmd.Connection = sqlconn
        ' All statements share one transaction through sqlcmd.Transaction, so the document and
        ' journal deletions commit or roll back together.
        transact = sqlconn.BeginTransaction
        sqlcmd.Transaction = transact
        sqlcmd.CommandType = CommandType.StoredProcedure
        Try
            sqlcmd.Parameters.Clear()
            sqlcmd.CommandText = "Delete_AllInvioces"
            sqlcmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcmd.Parameters(0).Value = CInt(TxtID.Text)
            canexe = sqlcmd.ExecuteNonQuery

            ' An empty MoveID means no posting was found, and only the document itself is deleted.
            If MoveID <> "" Then
                ' When GetCountGaid returns 0, the whole movement is removed. Otherwise only this
                ' document's detail lines are deleted, filtered by document number and by GT set
                ' to the kind.
                If CountGaid = "0" Then
                    sqlcmd.Parameters.Clear()
                    sqlcmd.CommandText = "Delete_MoveGaid"
                    sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    sqlcmd.Parameters(0).Value = CInt(MoveID)
                    canexe = sqlcmd.ExecuteNonQuery
                Else

                    If adjuR = "0" Then
                        sqlcmd.Parameters.Clear()
                        sqlcmd.CommandText = "Delete_MoveGaidDetail"
                        sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters(0).Value = CInt(MoveID)
                        sqlcmd.Parameters(1).Value = TxtInvoiceNo.Text
                        sqlcmd.Parameters(2).Value = 1

                        canexe = sqlcmd.ExecuteNonQuery
                    ElseIf adjuR = "1" Then
                        sqlcmd.Parameters.Clear()
                        sqlcmd.CommandText = "Delete_MoveGaidDetail"
                        sqlcmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                        sqlcmd.Parameters(0).Value = CInt(MoveID)
                        sqlcmd.Parameters(1).Value = TxtInvoiceNo.Text
                        sqlcmd.Parameters(2).Value = 2

                        canexe = sqlcmd.ExecuteNonQuery
                    End If

                End If
            End If
            ' The movement update, the log entry and the list refresh run after commit, outside
            ' the transaction.
            transact.Commit()
            If MoveID <> "" Then
                If CountGaid <> "0" Then
                    ' After only detail lines were removed, the remaining movement's debit and
                    ' credit are updated.
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If
            End If


            If adjuR = "0" Then

                ' Logs the deletion with code 29 for kind "0" or 30 for kind "1", along with the
                ' document total, line count and date, then reloads the document number list for
                ' that kind into LisNo.
                Clsmain.SaveAllTransferDoc("حذف تعديل بالزياده", 29, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), CStr(0), CStr(DGVINVOICE.Rows.Count), CStr(0), DTInvoice.Text, "")
                Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "1", LisNo, "", PermissionString)

            ElseIf adjuR = "1" Then
                Clsmain.SaveAllTransferDoc("حذف تعديل بالنقصان", 30, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), CStr(0), CStr(DGVINVOICE.Rows.Count), CStr(0), DTInvoice.Text, "")
                Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "2", LisNo, "", PermissionString)
            End If

            ' Moves to the last remaining document once the list has been refreshed.
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            transact.Rollback()
        End Try
        ' Runs after both success and failure, so the command is disposed and the connection
        ' closed either way.
        sqlcmd.Dispose()
        sqlconn.Close()
    End Sub

#End Region

End Class
