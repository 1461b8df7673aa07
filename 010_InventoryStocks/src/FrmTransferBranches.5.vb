' Runs the branch-transfer invoice screen (form value 5) through new, save and delete. NEWRECORD
' clears the form and draws the next keys from AllInvoices. It then calls PostGaid to show in the
' title bar whether the invoice is posted. SUMTotal rebuilds the totals and profit from the grid
' rows. DeleteRecord removes the invoice and its linked MoveID rows in one SQL transaction, logs
' the deletion, reloads the invoice list and jumps to the last record.
Imports System.Data.SqlClient
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recurses through the whole control tree, so text boxes and combo boxes inside panels are
    ''' enabled too. BtnBrowse is set again on every recursive call.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then c.Enabled = True
            If TypeOf c Is ComboBox Then c.Enabled = True
        Next
        BtnBrowse.Enabled = True
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, so a failed lookup leaves the form partly reset with no message.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            TbD.Clear()
            ' TxtID takes the next InvoiceCode, which is the key DeleteRecord passes to the delete
            ' procedure. TxtInvoiceNo takes the next InvoiceID for form value 5 within the current
            ' branch and financial period.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 5, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            WareEnable()
            TxtInvoiceNo.Focus()
            GetReturnNo()
            ' PostGaid must run after TxtInvoiceNo is filled, because it does nothing while that
            ' box is empty.
            PostGaid(UserLoginID)
            CmbType.SelectedIndex = 0
            CmbCarrirGoods.SelectedValue = 0
            TxtTypeOrderNo.Enabled = False
            ' A TypePr of -1 means no default price type, so CmbPrice keeps whatever CLEARDATA
            ' left.
            If TypePr <> -1 Then
                CmbPrice.SelectedIndex = TypePr
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The result of DocmentPost drives the title and buttons. A nonzero value is shown as the
    ''' posting number and enables BtnBrowseGaid. Zero shows the not-posted caption and disables it.
    ''' The String-to-0 comparison relies on implicit conversion.
    ''' </summary>
    Sub PostGaid(UserIDR As String)

        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim GaidFrm As String
                GaidFrm = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 5)
                If GaidFrm <> 0 Then

                    Me.Text = Clsmain.GetMsg("TransferBranches") & " | " & Clsmain.GetMsg("PostInvoice") & " : " + GaidFrm + " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True

                Else

                    Me.Text = Clsmain.GetMsg("TransferBranches") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If

                LblGaidNo.Text = GaidFrm
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CLEARDATA()

        ' Only direct children of the form are visited, so controls nested in containers are not
        ' cleared by this loop.
        For Each Crt As Control In Me.Controls
            If TypeOf Crt Is TextBox Or TypeOf Crt Is ComboBox Then
                Crt.Text = ""
            End If

        Next

        LblCustomerBalance.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblReturnInNo.Text = 0
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        LblQtyUnit.Text = ""
    End Sub

    ''' <summary>
    ''' Example with two rows: qty 2, price 10, cost 7 and qty 3, price 5, cost 4. This gives a
    ''' total of 35, a quantity of 5, a cost of 26 and a profit of 9.
    ''' </summary>
    Private Sub SUMTotal()

        Dim DGVV As DataGridViewRow

        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotal.Text = "0"

        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        For Each DGVV In DGVINVOICE.Rows
            ' During the loop LblProfit holds the running cost. It becomes profit only after the
            ' loop.
            LblProfit.Text = Val(DGVV.Cells("CostPrice").Value) * Val(DGVV.Cells("Quantity").Value) + Val(LblProfit.Text)
            LbLItemQty.Text = Val(DGVV.Cells("Quantity").Value) + Val(LbLItemQty.Text)
            TxtTotal.Text = Val(DGVV.Cells("Quantity").Value) * Val(DGVV.Cells("Price").Value) + Val(TxtTotal.Text)
        Next

        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        ' Profit is taken from the unrounded total, because TxtTotal is rounded only on the next
        ' line.
        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text) - Val(LblProfit.Text), 2))
        TxtTotal.Text = Math.Round(Val(TxtTotal.Text), 2)

        ' Users without permission 337 see the profit masked; the figure is still computed first.
        If ClsPer.HasPermission(PermissionString, 337) = False Then
            LblProfit.Text = "****"
        End If

        FillGridUnit()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub


    ''' <summary>
    ''' A save needs both Validations to pass and at least one grid row. Otherwise a message is
    ''' shown and nothing is written.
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


    Private Sub DELETERECORDmESSGE()
        GetReturnNo()
        ' A delete needs BtnDelete enabled, a loaded TxtID and a Yes answer. Users lacking
        ' permission 581 must also pass the PIN dialog, where P = 0 cancels.
        If BtnDelete.Enabled = True Then
            If TxtID.Text <> "" Then


                Dim Y As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If Y = vbYes Then
                    If ClsPer.HasPermission(PermissionString, 581) = False Then
                        Dim FRMPASS As New Classes.FrmConfimPasswordPIN
                        FRMPASS.ShowDialog()
                        If FRMPASS.P = 0 Then
                            Exit Sub
                        End If
                    End If
                    DeleteRecord()
                Else
                    Exit Sub
                End If

            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    Private Sub DeleteRecord()

        ' IDMOVE and CountGaid are read before the transaction opens. An empty IDMOVE means no
        ' movement is linked. A count of "0" deletes the whole movement; any other value removes
        ' only this document's detail rows.
        Dim IDMOVE As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 5).ToString
        Dim CountGaid As String = Clsmain.GetCountGaid(IDMOVE, BranchID, FinancialID, TxtInvoiceNo.Text, 5)
        Dim Msgout As Integer

        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = Conn
        Dim TRAN As SqlTransaction

        ' The invoice delete and the movement delete share one transaction, so they succeed or
        ' fail together.
        TRAN = Conn.BeginTransaction
        CMD.Transaction = TRAN
        CMD.CommandType = CommandType.StoredProcedure

        Try

            CMD.Parameters.Clear()
            CMD.CommandText = "Delete_AllInvioces"

            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            ' CInt throws on a non-numeric TxtID. Because this is inside Try, it leads to a
            ' rollback.
            CMD.Parameters(0).Value = CInt(TxtID.Text)
            Msgout = CMD.ExecuteNonQuery

            If IDMOVE <> "" Then
                If CountGaid = "0" Then
                    CMD.Parameters.Clear()
                    CMD.CommandText = "Delete_MoveGaid"
                    CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(0).Value = CInt(IDMOVE)
                    Msgout = CMD.ExecuteNonQuery
                Else
                    CMD.Parameters.Clear()
                    CMD.CommandText = "Delete_MoveGaidDetail"

                    CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(0).Value = CInt(IDMOVE)
                    CMD.Parameters(1).Value = TxtInvoiceNo.Text
                    CMD.Parameters(2).Value = 5
                    Msgout = CMD.ExecuteNonQuery
                End If
            End If
            TRAN.Commit()
            ' This runs only after the commit and only when the movement keeps other lines,
            ' outside the transaction.
            If IDMOVE <> "" Then
                If CountGaid <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(IDMOVE)

                End If
            End If
            ' When the destination branch equals the current branch, the deletion is logged with
            ' SaveAllTransferDoc. Otherwise SaveAllTransferItemsDoc is used, which also records
            ' the destination branch. Both use values still on the form.
            If CmbBranchTo.SelectedValue = BranchID Then
                Clsmain.SaveAllTransferDoc("حذف تحويلات فروع", 27, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Else

                Clsmain.SaveAllTransferItemsDoc("حذف تحويلات فروع", 27, 2, TxtInvoiceNo.Text, BranchID, CmbBranchTo.SelectedValue, Clsmain.GetDisNo(TxtTotal.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")

            End If

            ' The invoice list is refreshed before BTNLASTRECORD, so navigation lands on a record
            ' that still exists.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "5", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()

        Catch ex As Exception

            ' A failure before the commit undoes every delete, and no message is shown to the
            ' user.
            TRAN.Rollback()

        End Try
        CMD.Dispose()
        Conn.Close()

    End Sub

End Class
