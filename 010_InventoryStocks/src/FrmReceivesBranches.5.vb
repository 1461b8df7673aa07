' Deletes the branch-receipt document shown on the form and removes or trims its linked movement
' entry. The delete button calls the confirmation routine, which calls DeleteRecord only when the
' user answers Yes and either holds permission 165 or passes the PIN dialog. DeleteRecord looks up
' the movement ID and a count before opening the transaction. It then deletes the invoice and its
' movement rows, commits, and refreshes the entry, the transfer log, the document list and the
' displayed record.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmReceivesBranches
    Inherits System.Windows.Forms.Form

    Private Sub DELETERECORDmESSGE()
        ' An empty TxtID means no saved document is loaded, so the user is asked to select one
        ' instead.
        If Not TxtID.Text = "" Then
            Dim MgsReport As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            Select Case MgsReport
                Case MsgBoxResult.Yes
                    '-----------  صلاحية--
                    If Not ClsPer.HasPermission(PermissionString, 165) Then
                        Dim FrmConfermBytyp = New FrmConfimPasswordPIN
                        FrmConfermBytyp.ShowDialog()
                        ' A P value of zero means the PIN was not confirmed, so nothing is
                        ' deleted.
                        If FrmConfermBytyp.P = 0 Then
                            Exit Sub
                        End If
                    End If
                    DeleteRecord()
                Case Else
                    Exit Sub

            End Select

        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
        Exit Sub

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        ' An empty MoveID means the document has no movement entry, so only the invoice is
        ' deleted.
        Dim MoveID As String = (Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 6)).ToString
        Dim Contgaid As String = Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 6)
        Dim InvID, ID As Integer
        Dim objTrans As SqlTransaction
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        ' The transaction is opened before Try, so any failing delete below rolls back the invoice
        ' delete as well.
        objTrans = cn.BeginTransaction
        cmd.Transaction = objTrans
        cmd.CommandType = CommandType.StoredProcedure
        Try

            cmd.Parameters.Clear()
            cmd.CommandText = "Delete_AllInvioces"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = CInt(TxtID.Text)

            InvID = cmd.ExecuteNonQuery()
            If Not MoveID = "" Then
                ' A count of "0" deletes the whole movement. Otherwise only the detail rows for
                ' this document number and type 6 are removed.
                If Contgaid = "0" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaid"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(MoveID)
                    ID = cmd.ExecuteNonQuery()
                Else
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaidDetail"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(MoveID)
                    cmd.Parameters(1).Value = TxtInvoiceNo.Text
                    cmd.Parameters(2).Value = 6
                    ID = cmd.ExecuteNonQuery()
                End If
            End If
            objTrans.Commit()
            If Not MoveID = "" Then
                If Not Contgaid = "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If
            End If
            Clsmain.SaveAllTransferDoc("حذف إستلامات فروع", 28, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "6", LisNo, "", PermissionString)

            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' After the rollback the exception is dropped without a message, and the form keeps
            ' showing the same record.
            objTrans.Rollback()
        End Try

        ' These lines run after both commit and rollback, releasing the command and connection.
        cmd.Dispose()
        cn.Close()
    End Sub
End Class
