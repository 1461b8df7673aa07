' Recalculates the stored available quantity of each item, warehouse and batch in the current
' branch from invoice movements, then writes back only the figures that differ. On load the form
' asks for confirmation when Ty is "0" and otherwise starts at once. A background worker then runs
' FillGridSearch, which fills the shared dataset Tb and computes QtyC through SumQty, followed by
' UPDATARECORDBALANCECARDACCOUNT, which reads Tb. A timer polls the worker and closes the form
' once it has finished.
Imports System.Data.SqlClient

Public Class FrmEditMovementItems
    ''' <summary>
    ''' Tb is shared between the query step and the update step, so both must run in order on the
    ''' same form instance.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' "0" asks the user before running; any other value runs without asking.
    ''' </summary>
    Public Ty As String = "0"
    Private Sub FillGridSearch()
        Try
            ' QtyAv is the currently stored figure, and QuantityIn is read as OtyO as the starting
            ' amount. QtyIn and QtyOut are correlated subqueries built by GetSum, and QtyC is a
            ' 0.00 placeholder that SumQty fills in. Items whose TypeItems is 1 or 6 are excluded.
            Ad = New SqlDataAdapter("Select WareHouseID,ItemID,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0) as OtyO," + _
            "isnull(Round( " + GetSum("I") + ",3),0)  as QtyIn,isnull(Round( " + GetSum("O") + ",3),0)  as QtyOut,0.00 as QtyC from Quantity Where ItemID in (Select ItemID from Items where TypeItems not in (1,6)) " + _
            " and BranchID=" + BranchID + " ORDER BY ItemID", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "EViewMovementItems")
            ' If the query throws, this step is skipped. The table may then be missing, and the
            ' update step changes nothing.
            SumQty()
        Catch ex As Exception
        End Try
    End Sub
    Sub SumQty()
        For i As Int32 = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
            ' QtyC = OtyO + QtyIn - QtyOut, rounded to three places; for example 10 + 5.25 - 3.1
            ' gives 12.15.
            Tb.Tables("EViewMovementItems").Rows(i)("QtyC") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(i)("OtyO")) + Val(Tb.Tables("EViewMovementItems").Rows(i)("QtyIn")) - Val(Tb.Tables("EViewMovementItems").Rows(i)("QtyOut")), 3)
        Next
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number; only "I" and "O" produce a query. Each part sums (Quantity +
    ''' QuantityBouns) * QuantityFull over detail lines that match the outer Quantity row's item,
    ''' warehouse and batch, limited to invoices of the current branch and financial period with the
    ''' listed FrmValue codes. Codes 25, 26 and 28 appear in both lists and are split by whether
    ''' ProductItem is zero.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        If NoR = "I" Then
            ' For FrmValue 7 only the difference counts. A line with Quantity 4 and QuantityBouns
            ' 10 adds 6 incoming, while the reverse adds 6 outgoing in the "O" branch.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" + BranchID + " and FinancialID=" + FinancialID + " and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " + _
                " and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" + BranchID + " and FinancialID=" + FinancialID + " and  FrmValue =7))"
        End If

        If NoR = "O" Then
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" + BranchID + " and FinancialID=" + FinancialID + " and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') " + _
                " and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " + _
 " and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') " + _
 " and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" + BranchID + "  and FinancialID=" + FinancialID + " and  FrmValue =7))"

        End If
    End Function
    Public Sub UPDATARECORDBALANCECARDACCOUNT()
        Try
            Dim Accounttran As New SqlConnection
            Accounttran.ConnectionString = SqlConstring
            If Accounttran.State = ConnectionState.Closed Then Accounttran.Open()
            Dim sqlcomm As New SqlCommand
            sqlcomm.Connection = Accounttran
            sqlcomm.CommandType = CommandType.Text
            sqlcomm.Parameters.Clear()
            Dim BCounter As Int64 = 0
            For BCounter = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                ' Rows whose stored QtyAv already equals QtyC are skipped, so only changed
                ' balances are written.
                If Val(Tb.Tables("EViewMovementItems").Rows(BCounter)("QtyAv").ToString) <> Val(Tb.Tables("EViewMovementItems").Rows(BCounter)("QtyC").ToString) Then
                    sqlcomm.CommandText = "Update  Quantity  Set [QuantityAv]=@QtyC  Where ItemID= @ItemID" & _
                    " and WareHouseID=@WareHouseID  and BranchID=@BranchID and BatchNo=@BatchNo"
                    ' One command object is reused for every row, so its parameters are cleared
                    ' before each row's values are added.
                    sqlcomm.Parameters.Clear()
                    sqlcomm.Parameters.AddWithValue("@QtyC", Val(Tb.Tables("EViewMovementItems").Rows(BCounter)("QtyC").ToString))
                    sqlcomm.Parameters.AddWithValue("@ItemID", Tb.Tables("EViewMovementItems").Rows(BCounter)("ItemID").ToString)
                    sqlcomm.Parameters.AddWithValue("@WareHouseID", Tb.Tables("EViewMovementItems").Rows(BCounter)("WareHouseID").ToString)
                    sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)
                    sqlcomm.Parameters.AddWithValue("@BatchNo", Tb.Tables("EViewMovementItems").Rows(BCounter)("BatchNo").ToString)
                    ' Each row is updated on its own with no transaction, so rows written before
                    ' an exception stay written.
                    sqlcomm.ExecuteNonQuery()
                End If
            Next
            sqlcomm.Dispose()
            Accounttran.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The update must come second because it reads the QtyC values the fill step computes.
        Call FillGridSearch()
        Call UPDATARECORDBALANCECARDACCOUNT()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer keeps ticking while the worker is busy. Both start from Load on the UI thread,
        ' so no tick can run before RunWorkerAsync has been called.
        If BackgroundWorker1.IsBusy = True Then
            Exit Sub
        End If
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub FrmEditMovementItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Ty = "0" Then
            Dim Mss As String = MessageBox.Show(Clsmain.GetMsg("EditQtyN") + vbNewLine + Clsmain.GetMsg("MantAccBalancePeriod") + vbNewLine + Clsmain.GetMsg("MantAccBalanceWait"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Any answer other than Yes closes the form without touching the data.
            If Mss = vbYes Then
                Timer1.Start()
                BackgroundWorker1.RunWorkerAsync()
            Else
                Me.Close()
            End If
        Else
            Timer1.Start()
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
End Class
