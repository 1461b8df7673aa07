' Handles the journal-entry form: starting a new entry, totalling the debit and credit grid,
' validating, saving, editing, undoing and deleting. A save goes through BTNSAVEANDUPDATERECORD,
' then Validations, then SaveRecord. SaveRecord writes the header and then each grid line through
' stored procedures, all inside one SQL transaction. The flag X is shared by these methods:
' NEWRECORD1 and BTNUNDORECORD set it to False (new entry), and BTNEDITRECORD sets it to True
' (edit). BTNEDITRECORD also stores the date, debit total and row count before the edit, and
' SaveRecord uses them when it logs the change. TxtEntryNo.ReadOnly is further state: SaveRecord
' and Validations check it to decide whether the entry number is fixed or typed by the user.
Imports System.Data.SqlClient
Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form


    Private Sub NEWRECORD1()
        Try
            X = False
            ' The next free header ID comes from MoveGaid. When GaidSerialNo is "True", the entry
            ' number is counted from the view, restricted to GaneralType 16 as well as to the
            ' branch and financial year. Otherwise it is counted over MoveGaid for the branch and
            ' year only. Any exception in this setup is ignored.
            TxtID.Text = Clsmain.MaxRecord2("MoveGaid", "MoveID")
            If GaidSerialNo = "True" Then
                TxtEntryNo.Text = Clsmain.MaxRecord8("ViewMovementsEntry", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", "16")
            Else
                TxtEntryNo.Text = Clsmain.MaxRecord6("MoveGaid", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID)
            End If

            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            ' The entry number is left editable here, so Validations will run its duplicate-number
            ' check when this entry is saved.
            TxtEntryNo.ReadOnly = False
            BtnEnableFalse()
            CmbAccountName.Text = ""
            CmbAccountName.SelectedValue = "0"
            TxtEntryNo.Focus()
            TxtEntryNo.SelectAll()
            CmbCostCenter.SelectedValue = 0
            TxtCenterNo.Text = 0
            TxtGT.Text = 16

            ChPost.Checked = True
            ' Every grid row is stamped with the same type value 16 that TxtGT receives.
            TypeGaidRepet()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub TypeGaidRepet()
        Try

            For Each Row1 As DataGridViewRow In DGVINVOICE.Rows

                ' This overwrites the type of each row, including rows loaded earlier, so all
                ' detail lines are saved with type 16.
                Row1.Cells("GaneralType").Value = 16

            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CLEARDATA()
        ' Me.Controls lists only the form's direct children, so text boxes or combo boxes inside
        ' panels or other containers are not cleared by this loop. The three controls below are
        ' cleared explicitly either way.
        For Each ct As Control In Me.Controls
            If TypeOf (ct) Is TextBox Or TypeOf (ct) Is ComboBox Then
                ct.Text = ""

            End If
        Next

        CmbAccountName.Text = ""
        TxtAccountNo.Text = ""
        TxtCenterNo.Text = ""
    End Sub
    Private Sub SUMTotal()
        TxtDebitNet.Text = 0
        TxtCreditNet.Text = 0
        ' Each cell goes through Val, so empty or non-numeric cells count as 0.
        For Each Row1 As DataGridViewRow In DGVINVOICE.Rows
            TxtDebitNet.Text = Val(Row1.Cells("DebitLocal").Value) + Val(TxtDebitNet.Text)
            TxtCreditNet.Text = Val(Row1.Cells("CreditLocal").Value) + Val(TxtCreditNet.Text)
        Next

        ' The difference is taken from the raw sums before they are reformatted by GetDis.
        ' Example: debits 100.5 and 50 against one credit of 150 give 150.5 and 150, so the
        ' difference is 0.5.
        TxtDifBalance.Text = Math.Round(Val(TxtDebitNet.Text) - Val(TxtCreditNet.Text), 3)
        TxtDebitNet.Text = Clsmain.GetDis(Val(TxtDebitNet.Text))
        TxtCreditNet.Text = Clsmain.GetDis(Val(TxtCreditNet.Text))

        TxtDifBalance.Text = Clsmain.GetDis(Val(TxtDifBalance.Text))
        TxtNo.Text = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' This overload sums any numeric column by name and rounds the total to 4 decimals.
    ''' Validations uses it to compare the debit and credit columns.
    ''' </summary>
    Public Function SUMTotal(ByVal T As String) As Object

        Dim SUMT As Object = 0

        For Each Row1 As DataGridViewRow In DGVINVOICE.Rows
            SUMT = Val(Row1.Cells(T).Value) + Val(SUMT)
        Next
        SUMT = Math.Round(Val(SUMT), 4)
        Return SUMT
    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            ' Saving happens only when validation passes and the grid has at least one row; with
            ' an empty grid a message is shown instead.
            If DGVINVOICE.Rows.Count > 0 Then
                Call SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("AccLessNoN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()

        ' An empty TxtID means no entry is loaded, so the user only gets a message.
        If TxtID.Text <> "" Then

            Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If Msg = DialogResult.Yes Then
                ' A user without permission code 581 must pass the PIN dialog; a result of P = 0
                ' cancels the delete.
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim f As New Classes.FrmConfimPasswordPIN
                    f.ShowDialog()
                    If f.P = 0 Then
                        Exit Sub
                    End If
                End If
                Call DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("GaidDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        End If

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        Dim I As Integer
        Dim SqlCon As New SqlClient.SqlConnection()
        SqlCon.ConnectionString = SqlConstring
        If SqlCon.State = ConnectionState.Closed Then
            SqlCon.Open()
        End If

        Dim SqlTra As SqlClient.SqlTransaction
        Dim Com As New SqlClient.SqlCommand
        Com.Connection = SqlCon
        SqlTra = SqlCon.BeginTransaction
        Com.Transaction = SqlTra
        Com.CommandType = CommandType.Text
        Try

            Com.Parameters.Clear()

            ' The detail lines are deleted one by one, using the ID cell of each grid row, before
            ' the header row is deleted. All of these deletes run in the same transaction, so a
            ' failure on any line rolls back all of them.
            Com.CommandText = "Delete from MoveGaidDetails    Where  ID=@ID"
            Com.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    Com.Parameters(0).Value = Row.Cells("ID").Value.ToString
                    I = Com.ExecuteNonQuery
                End If
            Next
            Com.Parameters.Clear()
            Com.CommandText = "Delete from MoveGaid   Where  MoveID=@MoveID"
            Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(0).Value = TxtID.Text
            I = Com.ExecuteNonQuery
            SqlTra.Commit()
            ' The deletion is logged only after the commit, with the entry number, debit total,
            ' row count and date. The list is then refilled and the form moves to the last record.
            Clsmain.SaveAllTransferDoc("حذف سند قيد", 35, 2, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(TxtDebitNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER6("MoveGaid", "MoveCode", "MoveID", "BranchID", BranchID, LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            SqlTra.Rollback()
        End Try
        Com.Dispose()
        SqlCon.Close()
    End Sub
    Public Sub SaveRecord()
        Dim I As Integer
        Dim SqlCon As New SqlClient.SqlConnection()
        SqlCon.ConnectionString = SqlConstring
        If SqlCon.State = ConnectionState.Closed Then
            SqlCon.Open()
        End If

        Dim SqlTra As SqlClient.SqlTransaction
        Dim Com As New SqlClient.SqlCommand
        Com.Connection = SqlCon
        SqlTra = SqlCon.BeginTransaction

        Com.Transaction = SqlTra
        Com.CommandType = CommandType.StoredProcedure
        Try
            ' In edit mode the stored header is removed through Delete_MoveGaid first. Control
            ' then jumps past the ID lookup, so the entry is inserted again under the same TxtID
            ' and entry number.
            If X = True Then
                Com.Parameters.Clear()
                Com.CommandText = "Delete_MoveGaid"
                Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                Com.Parameters(0).Value = TxtID.Text
                I = Com.ExecuteNonQuery()
                GoTo InsertGaid

            Else

            End If


Savee:
            ' Reached only for new entries, either directly or through the retry below. A fresh ID
            ' is fetched each time, and the entry number is recomputed only when it is read-only.
            TxtID.Text = Clsmain.MaxRecord2("MoveGaid", "MoveID")
            If TxtEntryNo.ReadOnly = True Then
                TxtEntryNo.Text = Clsmain.MaxRecord6("MoveGaid", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID)
            End If
InsertGaid:
            Com.Parameters.Clear()
            Com.CommandText = "Insert_MoveGaid"
            Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(0).Value = TxtID.Text
            Com.Parameters.Add("@MoveCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(1).Value = TxtEntryNo.Text
            Com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(2).Value = BranchID
            Com.Parameters.Add("@TimeGa", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(3).Value = TxtTime.Text
            Com.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(4).Value = DTInvoice.Text
            Com.Parameters.Add("@MoveGaidType", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(5).Value = CmbGaidType.SelectedValue
            Com.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(6).Value = False

            'UserID Form Massage
            Com.Parameters.Add("@UserID ", System.Data.SqlDbType.Int).Direction = System.Data.ParameterDirection.Input
            If X = False Then
                Com.Parameters(7).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Com.Parameters(7).Value = UserOldNo
                Else
                    Com.Parameters(7).Value = UserLoginID
                End If
            End If

            Com.Parameters.Add("@DebitGaid", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(8).Value = Clsmain.GetDisNo(TxtDebitNet.Text)
            Com.Parameters.Add("@CreditGaid", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(9).Value = Clsmain.GetDisNo(TxtCreditNet.Text)

            Com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(10).Value = FinancialID
            Com.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' CalnderID picks which conversion fills @DateHi: with 0 it is ConvertDateCalendarH,
            ' with any other value ConvertDateCalendarG.
            If CalnderID = 0 Then
                Com.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Com.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            I = Com.ExecuteNonQuery()

            ' If the header insert affects no rows on a new entry, the save retries from Savee
            ' when the entry number is read-only, picking up a fresh ID and number. If the number
            ' was typed by the user, the method returns.
            If I <= 0 Then
                If Not X Then
                    If TxtEntryNo.ReadOnly = True Then GoTo Savee
                    Exit Sub
                End If
            End If
            ' Each non-placeholder grid row becomes one detail record linked to the header through
            ' TxtID. The parameter list is rebuilt on every pass, in the same order as the index
            ' assignments that follow.
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    Com.Parameters.Clear()
                    Com.CommandText = "Insert_MoveGaidDetail"
                    Com.Parameters.Add("@MovementID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                    Com.Parameters.Add("@DocNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@Details", SqlDbType.NText).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@DebitLocal", SqlDbType.Money).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@CreditLocal", SqlDbType.Money).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@GaneralType", SqlDbType.Int).Direction = ParameterDirection.Input

                    Com.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                    Com.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters(0).Value = TxtID.Text
                    Com.Parameters(1).Value = Row.Cells("AccID").Value.ToString
                    Com.Parameters(2).Value = Row.Cells("DocNo").Value.ToString
                    Com.Parameters(3).Value = Row.Cells("DateGr").Value.ToString
                    Com.Parameters(4).Value = Row.Cells("Details").Value.ToString
                    Com.Parameters(5).Value = Val(Row.Cells("DebitLocal").Value.ToString)
                    Com.Parameters(6).Value = Val(Row.Cells("CreditLocal").Value.ToString)
                    Com.Parameters(7).Value = Val(Row.Cells("GaneralType").Value.ToString)

                    If CalnderID = 0 Then
                        Com.Parameters(8).Value = Clsmain.ConvertDateCalendarH(Row.Cells("DateGr").Value.ToString)
                    Else
                        Com.Parameters(8).Value = Clsmain.ConvertDateCalendarG(Row.Cells("DateGr").Value.ToString)
                    End If

                    Com.Parameters(9).Value = Row.Cells("CostCenterID").Value.ToString

                    I = Com.ExecuteNonQuery
                End If
            Next

            SqlTra.Commit()

            If I > 0 Then
                BtnNew.Focus()
                TxtEntryNo.ReadOnly = True
                BTNENABLEDTRUE()
                If X = False Then
                    ' A new entry is logged as an addition, the list is refilled with the new
                    ' entry number, and the form moves to the last record.
                    Clsmain.SaveAllTransfer("إضافة سند قيد", 35, 0, TxtEntryNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER6("MoveGaid", "MoveCode", "MoveID", "BranchID", BranchID, LisNo, TxtEntryNo.Text, PermissionString)
                    BTNLASTRECORD()
                Else

                    ' An edit is logged with the amount, row count and date stored before the edit
                    ' next to the new values, and then the edited entry is reloaded.
                    Clsmain.SaveAllTransferDoc("تعديل سند قيد", 35, 1, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtDebitNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    ListNoShow()
                    GetDeleteOREdit()
                End If
                UpdateDoneGaid()
                Beep()
            End If
        Catch ex As Exception
            SqlTra.Rollback()
        End Try
        Com.Dispose()
        SqlCon.Close()
    End Sub
    ''' <summary>
    ''' Reloads the entry named in LisNo and then refreshes the record count.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()

    End Sub
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("GaidEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' Editing has the same permission-code 581 and PIN gate as deleting.
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim f As New Classes.FrmConfimPasswordPIN
            f.ShowDialog()
            If f.P = 0 Then
                Exit Sub
            End If
        End If

        ' Setting X switches SaveRecord into delete-and-reinsert mode. The date, debit total and
        ' row count saved on the next lines are used for the edit log.
        X = True
        BtnEnableFalse()

        DGVINVOICE.Dock = DockStyle.Bottom
        DateBefer = DTInvoice.Text
        AmountBefer = TxtDebitNet.Text
        RecordBefer = DGVINVOICE.Rows.Count
        ClearText()

    End Sub
    Function Validations() As Boolean
        ' The result starts as True. Each failed check sets it to False, and the date checks also
        ' end the function early.
        Validations = True


        If IsNumeric(TxtEntryNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("GaidNoN"), Clsmain.GetMsg("HeaderRepN"))

            TxtEntryNo.Focus()
            Validations = False
        Else

        End If

        ' A debit total that differs from the credit total after 4-decimal rounding fails
        ' validation, but the remaining checks still run.
        If Val(SUMTotal("DebitLocal")) <> Val(SUMTotal("CreditLocal")) Then
            MessageBox.Show(Clsmain.GetMsg("DebitNotCreditN"), Clsmain.GetMsg("HeaderRepN"))

            Validations = False
        End If

        If IsDate(DTInvoice.Text) = False Then
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' The date text, in yyyy/MM/dd form when set by NEWRECORD1, is compared against the
        ' financial year's start and end values for FinancialID. A date outside that range fails
        ' validation.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", ModAccounting.FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", ModAccounting.FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))

            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' The duplicate check applies only while the entry number is editable. A count other than
        ' "0" for this branch, year and number means it is already taken.
        If TxtEntryNo.ReadOnly = False Then
            If Clsmain.GetCount7("MoveGaid", "BranchID", ModAccounting.BranchID, "FinancialID", ModAccounting.FinancialID, "MoveCode", TxtEntryNo.Text) = "0" Then


            Else
                MessageBox.Show(Clsmain.GetMsg("GaidFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtEntryNo.Focus()
                Validations = False

            End If
        End If
    End Function
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

        If Msg = DialogResult.Yes Then

            ' Undo leaves edit mode without saving: X is cleared, the buttons are re-enabled, and
            ' the last record is reloaded over the unsaved changes.
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
            Exit Sub
        End If

    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Sub ClearText()
        TxtCredit.Text = ""
        TxtDebit.Text = ""

        TxtGT.Text = 16
        ' When RepDis is True, the document number, note and cost center stay filled, so they
        ' carry over to the next line; the amounts and account are always cleared.
        If RepDis = False Then

            TxtDocNo.Text = ""
            TxtNote.Text = ""
            CmbCostCenter.SelectedValue = 0

        End If

        CmbAccountName.Text = ""
        CmbAccountName.SelectedValue = "0"
    End Sub
    Private Sub FillData()

        ' The stored account and cost-center IDs are copied into the display columns of each real
        ' row, so those columns show the values that match the loaded IDs.
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("AccountName").Value = row.Cells("AccID").Value
                row.Cells("CostCenter").Value = row.Cells("CostCenterID").Value

            End If
        Next
    End Sub


End Class
