' Rebuilds the trial balance and account balances for the current branch and financial period once
' the user confirms. A background worker runs three steps in a fixed order. First it reads posted
' movements (Done='True') from ViewMovementsEntry into a dataset. Next it deletes TrialBal rows,
' zeroes AccountBalance, and clears the Done flag on invoices, vouchers and fixed assets that no
' movement refers to. Last it replays each row it read through ClsPosAcc.UpdateTrail, and in
' detail mode it sets Done back to True on each row's source document. A timer polls the worker
' and closes the form when it finishes; FillGridSearch, UpdateAndDelete and UpdateAndInsert each
' swallow any exception.
Imports System.Windows.Forms
Imports Classes.ClsMain
Imports System.Data.SqlClient
Imports Classes

Public Class FrmReportMentenChartAccount
    Dim Clsmain As New ClsClasses
    Dim ClsPosAcc As New ClsPostingAcc
    ''' <summary>
    ''' Shared between FillGridSearch, which fills table "M", and InsertTrans, which reads it. The
    ''' dataset lives as long as the form, so a rerun reuses the same table.
    ''' </summary>
    Dim Tb As DataSet = New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Chooses the query shape: "0" gives per-account sums grouped by date and cost center, and "1"
    ''' gives one row per movement with its document references. Callers must set it before the form
    ''' loads, because the background work reads it.
    ''' </summary>
    Public TyM As String = "0"
    Private Sub FillGridSearch()
        Try
            If TyM = "0" Then
                ' Summary mode. Two posted movements on the same account, date and cost center
                ' with debits 100 and 50 come back as one row with Debit 150. This query has no
                ' DocNo or GaneralType columns, so InsertTrans must not call UpdateAndInsert in
                ' this mode.
                Ad = New SqlClient.SqlDataAdapter("Select AccID,DateGrD as DateGr,Sum(DebitLocal) as Debit,Sum(CreditLocal) as Credit,CostCenterID from dbo.ViewMovementsEntry where  FinancialID= @FinancialID And BranchID  =@BranchID and Done='True' Group By AccID,DateGrD,CostCenterID,BranchID Order By DateGrD", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ElseIf TyM = "1" Then
                ' Detail mode. Rows are ordered by MoveID, and each carries DocNo and GaneralType,
                ' which InsertTrans passes to UpdateAndInsert to mark the source document as done
                ' again.
                Ad = New SqlClient.SqlDataAdapter("Select AccID,DocNo,MoveID,DateGrD as DateGr,Details,DebitLocal as Debit,CreditLocal as Credit,GaneralType,CostCenterID from dbo.ViewMovementsEntry where  FinancialID= @FinancialID And BranchID  =@BranchID and Done='True' Order By MoveID", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Empties the existing rows so that a refill does not append to data from an earlier
            ' run.
            Tb.Clear()
            ' The table name "M" is the name that InsertTrans looks up.
            Ad.Fill(Tb, "M")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Order matters. The snapshot of posted movements is read before UpdateAndDelete wipes
        ' TrialBal and resets the Done flags, and InsertTrans then rebuilds from that snapshot.
        ' Running InsertTrans before UpdateAndDelete would let the delete and zeroing erase what
        ' it had just posted.
        FillGridSearch()
        UpdateAndDelete()
        InsertTrans()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Tick runs on the UI thread, so the form is closed from there rather than from the worker
        ' thread. It keeps polling until the worker is no longer busy.
        If BackgroundWorker1.IsBusy Then
        Else
            Timer1.Stop()
            Me.Close()
        End If
    End Sub
    Sub InsertTrans()
        For X As Integer = 0 To Tb.Tables("M").Rows.Count - 1
            ' Rows without a date are skipped. The GoTo jumps to the label on Next, so the loop
            ' carries on with the following row.
            If IsDBNull(Tb.Tables("M").Rows(X).Item("DateGr")) Then GoTo xE
            ' Val turns the text form of each amount into a number. A null amount gives empty
            ' text, and Val returns 0 for it. Text such as "150.5" gives 150.5.
            ClsPosAcc.UpdateTrail(Tb.Tables("M").Rows(X).Item("AccID").ToString, Tb.Tables("M").Rows(X).Item("DateGr").ToString, Val(Tb.Tables("M").Rows(X).Item("Debit").ToString), Val(Tb.Tables("M").Rows(X).Item("Credit").ToString), Tb.Tables("M").Rows(X).Item("CostCenterID").ToString)
            If TyM = "1" Then
                ' Only in detail mode, since only the detail query returns GaneralType and DocNo.
                ' Each call opens its own connection, so there is one round trip per movement row.
                UpdateAndInsert(Tb.Tables("M").Rows(X).Item("GaneralType").ToString, Tb.Tables("M").Rows(X).Item("DocNo").ToString)
            End If
xE:     Next
    End Sub
    Sub UpdateAndDelete()
        ' The statements below run one after another without a transaction. If one throws, the
        ' later ones are skipped, the earlier ones stay applied, and the Catch hides the error.
        Dim sqlConnection1 As New SqlClient.SqlConnection
        Try
            sqlConnection1.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = sqlConnection1
            sqlConnection1.Open()
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)

            ' Removes every trial balance row for this branch and period, so that InsertTrans can
            ' rebuild it from scratch.
            cmd.CommandText = "Delete from TrialBal where BranchID=@BranchID and FinancialID=@FinancialID "
            cmd.ExecuteNonQuery()

            ' Resets the stored balances to zero before the movements are replayed.
            cmd.CommandText = "Update  AccountBalance set  BalanceDebit=0,BalanceCredit=0 where BranchID=@BranchID and FinancialID=@FinancialID"
            cmd.ExecuteNonQuery()

            ' Each invoice kind FrmValue n is paired with movements of GaneralType n. An invoice
            ' loses its done flag unless some movement of that type in the branch has its
            ' InvoiceID as DocNo. For example, FrmValue 3 invoice 120 stays done only if a
            ' GaneralType 3 movement with DocNo 120 exists. The subquery filters on neither
            ' FinancialID nor Done.
            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=1 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=1 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=2 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=2 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=3 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=3 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=4 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=4 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=5 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=5 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=6 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=6 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=7 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=7 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=9 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=10 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=10 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=12 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=12 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=13 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=13 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()


            ' The same invoice pairing, continued for kinds 23, 24, 28, 30 and 31.
            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=23 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=23 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=24 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=24 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=28 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=28 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=30 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=30 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllInvoices set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=31 and InvoiceID Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=31 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()


            '-----Vouchers
            cmd.CommandText = "Update  AllVouchers set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=0 and VoucherCode Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=14 and BranchID=@BranchID)"
            ' Voucher kinds use a different mapping. FrmValueVoucher 0, 1, 2 and 4 pair with
            ' GaneralType 14, 15, 17 and 37, the same pairs that UpdateAndInsert uses in reverse.
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllVouchers set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=1 and VoucherCode Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=15 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllVouchers set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=2 and VoucherCode Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=17 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "Update  AllVouchers set  Done='False' where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=4 and VoucherCode Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=37 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()

            ' Fixed-asset tables carry no FinancialID condition, so the reset covers every period
            ' of the branch. Asset details pair with GaneralType 21 and assets with 22, both
            ' matched on AssetNo.
            cmd.CommandText = "Update  FxiedAssetsDetails set  Done='False' where BranchID=@BranchID and AssetNo Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=21 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "Update  FxiedAssets set  Done='False' where BranchID=@BranchID and  AssetNo Not IN (Select DocNo From ViewMovementsEntry Where GaneralType=22 and BranchID=@BranchID)"
            cmd.ExecuteNonQuery()


            cmd.Dispose()
            sqlConnection1.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets Done='True' on the single document that one movement row points to. TyFrm is the row's
    ''' GaneralType and DocNo is its document number; the mapping mirrors the pairs that
    ''' UpdateAndDelete resets.
    ''' </summary>
    Sub UpdateAndInsert(ByVal TyFrm As String, ByVal DocNo As String)
        Dim sqlConnection1 As New SqlClient.SqlConnection
        Try
            sqlConnection1.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = sqlConnection1
            sqlConnection1.Open()
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@DocNo", DocNo)

            ' TyFrm is a string compared with numbers, so it is converted for the comparison: "14"
            ' matches 14. Empty or non-numeric text makes the conversion throw, and the Catch
            ' swallows it.
            If TyFrm = 1 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=1"
            ElseIf TyFrm = 2 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=2"
            ElseIf TyFrm = 3 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=3"
            ElseIf TyFrm = 4 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=4"
            ElseIf TyFrm = 5 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=5"
            ElseIf TyFrm = 6 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=6"
            ElseIf TyFrm = 7 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=7"

            ElseIf TyFrm = 9 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=9"
            ElseIf TyFrm = 10 Then
                cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=10"

                ElseIf TyFrm = 12 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=12"
                ElseIf TyFrm = 13 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=13"

                ElseIf TyFrm = 14 Then
                    cmd.CommandText = "Update  AllVouchers set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and VoucherCode=@DocNo and FrmValueVoucher=0"
            ElseIf TyFrm = 15 Then
                cmd.CommandText = "Update  AllVouchers set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and VoucherCode=@DocNo and FrmValueVoucher=1"
            ElseIf TyFrm = 17 Then
                cmd.CommandText = "Update  AllVouchers set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and VoucherCode=@DocNo and FrmValueVoucher=2"
            ElseIf TyFrm = 37 Then
                cmd.CommandText = "Update  AllVouchers set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and VoucherCode=@DocNo and FrmValueVoucher=4"

                ElseIf TyFrm = 23 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=23"
                ElseIf TyFrm = 24 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=24"
                ElseIf TyFrm = 28 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=28"
                ElseIf TyFrm = 21 Then
                    ' Fixed-asset updates ignore FinancialID. Kind 22 matches on AssetCode,
                    ' whereas the reset in UpdateAndDelete matches FxiedAssets on AssetNo.
                    cmd.CommandText = "Update  FxiedAssetsDetails set  Done='True' where BranchID=@BranchID  and AssetNo=@DocNo"
                ElseIf TyFrm = 22 Then
                    cmd.CommandText = "Update  FxiedAssets set  Done='True' where BranchID=@BranchID  and AssetCode=@DocNo"
                ElseIf TyFrm = 30 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=30"
                ElseIf TyFrm = 31 Then
                    cmd.CommandText = "Update  AllInvoices set  Done='True' where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID=@DocNo and FrmValue=31"
                End If

            ' If no branch matched (for example a type of 8), CommandText is still empty.
            ' ExecuteNonQuery then throws, the Catch hides it, and nothing is updated.
            cmd.ExecuteNonQuery()

            cmd.Dispose()
            sqlConnection1.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmReportMentenChartAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The DialogResult is stored as its numeric text and compared with vbYes, which has the
        ' same numeric value, so the check works despite the String type.
        Dim TyF As String = MessageBox.Show(Clsmain.GetMsg("MantAccBalance") & vbCrLf & Clsmain.GetMsg("MantAccBalancePeriod") & vbCrLf & Clsmain.GetMsg("MantAccBalanceWait"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If TyF = vbYes Then
            ' The timer is started before the worker, but Tick runs on the UI thread and cannot
            ' fire until this handler returns. By then the worker is already busy, so the first
            ' poll does not close the form early.
            Timer1.Start()
            Me.BackgroundWorker1.RunWorkerAsync()
        Else
            ' Answering No closes the form without touching any data.
            Me.Close()
        End If
    End Sub
End Class
