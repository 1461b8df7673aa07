' Deletes the current stock-issue invoice together with its linked accounting movement. Before the
' transaction opens, the movement ID is looked up and CountGaid is fetched for it. The invoice
' delete and the movement delete then run on one connection under one transaction. After a commit,
' the debit/credit update runs only when detail rows were removed. The form then logs the
' deletion, refills the invoice list and moves to the last record.
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    Private Sub DeleteRecord()
        ' An empty result skips both movement deletes and the later debit/credit update.
        Dim SelectMain As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID _
                                             , "FinancialID", FinancialID _
                                               , "GaneralType", 4).ToString()

        ' A value of "0" deletes the whole movement; any other value deletes only this document's
        ' detail rows.
        Dim CountGaid As String = Clsmain.GetCountGaid(SelectMain, BranchID, FinancialID, TxtInvoiceNo.Text, 4)

        Dim i As Integer

        Dim tr As SqlTransaction
        Dim cnn As New SqlConnection
        Dim cmd As SqlCommand
        'open connection

        cnn.ConnectionString = SqlConstring
        cnn.Open()

        'create command and set properties
        cmd = New SqlCommand
        cmd.Connection = cnn

        'start transaction 
        tr = cnn.BeginTransaction()
        ' Sharing the transaction means the invoice and movement deletes commit or roll back
        ' together.
        cmd.Transaction = tr

        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete_AllInvioces"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CInt throws on non-numeric text, which lands in the Catch and rolls back.
            cmd.Parameters(0).Value = CInt(TxtID.Text)
            i = cmd.ExecuteNonQuery()
            If SelectMain <> "" Then
                If CountGaid = "0" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaid"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(SelectMain)
                    i = cmd.ExecuteNonQuery()
                Else
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaidDetail"

                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input


                    cmd.Parameters(0).Value = CInt(SelectMain)
                    cmd.Parameters(1).Value = TxtInvoiceNo.Text
                    ' 4 matches the GaneralType used in the lookup above.
                    cmd.Parameters(2).Value = 4

                    i = cmd.ExecuteNonQuery()
                End If

            End If
            tr.Commit()
            If SelectMain <> "" Then
                If CountGaid <> "0" Then ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(SelectMain)
            End If

            'Save Logs........... 
            Clsmain.SaveAllTransferDoc("حذف أمر صرف مخزني", 31, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            'End Save Logs....

            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "4", LisNo, "", PermissionString)

            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' The exception is not rethrown or shown, so the form stays on the current record.
            tr.Rollback()
        End Try
        cmd.Dispose()
        cnn.Close()
    End Sub


End Class
