' Deletes a purchase-return invoice after the user confirms it and passes a permission or PIN
' check. DeleteRecord first looks up the journal movement for the invoice number under type 13,
' then removes the invoice and its journal entries inside one SQL transaction. Once committed, it
' rebalances any movement that still has other lines, writes an audit entry, refills the invoice
' list and moves to the last record.
Imports System.Data.SqlClient

Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    Private Sub DELETERECORDmESSGE()
        ' An empty TxtID means no invoice is loaded, so the user is asked to select one.
        If TxtID.Text <> "" Then
            Dim value As String
            value = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If value = vbYes Then
                ' Without permission 581 the delete needs a PIN; a P of 0 from that dialog cancels
                ' it.
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim FrmConfimPasswordPIN As New Classes.FrmConfimPasswordPIN()
                    FrmConfimPasswordPIN.ShowDialog()
                    If FrmConfimPasswordPIN.P = 0 Then
                        Return
                    End If
                End If
                DeleteRecord()
            Else
                Return
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        ' Both lookups run before the transaction opens, so they see the movement as it is before
        ' anything is deleted.
        Dim MoveID As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 13).ToString()
        Dim Count As String
        Count = Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 13)
        Dim Row1 As Integer
        Dim myTrans11 As SqlTransaction
        ' Start a local transaction
        Dim sqlConnection1 As New SqlConnection
        sqlConnection1.ConnectionString = SqlConstring
        sqlConnection1.Open()
        Dim CMD As New SqlCommand()
        CMD.Connection = sqlConnection1
        ' All commands share this transaction, so the invoice and its journal entries are
        ' committed or rolled back together.
        myTrans11 = sqlConnection1.BeginTransaction()
        ' Must assign both transaction object and connection
        ' to Command object for a pending local transaction
        CMD.Transaction = myTrans11
        CMD.CommandType = CommandType.StoredProcedure
        Try
            '============Delete_AllInvioces===========================
            CMD.Parameters.Clear()
            CMD.CommandText = "Delete_AllInvioces"
            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            ' CInt throws on a non-numeric ID, which lands in the Catch and rolls back.
            CMD.Parameters(0).Value = CInt(TxtID.Text)
            Row1 = CMD.ExecuteNonQuery()

            ' An empty MoveID means no movement was found, so only the invoice row is removed.
            If MoveID <> "" Then
                '// حذف ترحيل محدد المستند والنوع
                If Count = "0" Then
                    ' When GetCountGaid returns "0", the whole movement is deleted by its ID.
                    CMD.Parameters.Clear()
                    CMD.CommandText = "Delete_MoveGaid"
                    CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input

                    CMD.Parameters(0).Value = CInt(MoveID)

                    Row1 = CMD.ExecuteNonQuery()

                Else

                    ' Otherwise, only the detail lines for this document number and type 13 are
                    ' removed, and the rest of the movement is kept.
                    CMD.Parameters.Clear()
                    CMD.CommandText = "Delete_MoveGaidDetail"

                    CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(0).Value = CInt(MoveID)
                    CMD.Parameters(1).Value = TxtInvoiceNo.Text
                    CMD.Parameters(2).Value = 13

                    Row1 = CMD.ExecuteNonQuery()

                End If
            End If

            myTrans11.Commit()

            If MoveID <> "" Then
                If Count <> "0" Then
                    ' Runs after the commit, and only when the movement still has other lines to
                    ' rebalance.
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If

            End If

            Clsmain.SaveAllTransferDoc("حذف فاتوره مردود مشتريات", 19, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")

            ' Refills LisNo so the deleted invoice code no longer appears.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", 13, LisNo, "", ModPurchasesvb.PermissionString)

            BTNLASTRECORD()
            Beep()

        Catch ex As Exception
            myTrans11.Rollback()
        End Try
        ' Reached after either commit or rollback, because the Catch does not rethrow.
        CMD.Dispose()
        sqlConnection1.Close()
    End Sub

End Class
