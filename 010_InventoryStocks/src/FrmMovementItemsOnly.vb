' Builds a stock movement report for one item over a date range and shows it in DGVINVOICE: an
' opening-balance row, one row per matching invoice detail line, a running balance, then a
' separator and incoming and outgoing total rows. FillGridAccountFirst drives each load. It
' computes the opening quantity, seeds the ItemMovementOnly table with one Items row, then calls
' FillGridAccount to append movements and totals before SumTN walks the rows. The Tb dataset is
' shared by these steps, the printed report and the row double-click. The shared currentLanguage,
' BranchID and FinancialID values shape every query.
Imports Classes
Imports System.Data.SqlClient

Public Class FrmMovementItemsOnly
    ''' <summary>
    ''' Shared helper used for messages, lookups, combo filling, cost center trees and saved form
    ''' widths throughout the form.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the ItemMovementOnly table; it is cleared and rebuilt on each load, then read by the
    ''' grid, the totals helpers and the printed report.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Adapter whose placeholder SELECT defines the ItemMovementOnly columns, so every column that
    ''' FillGridAccount and ADDTotal write must appear in that SELECT.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Built over Ad in FillGridAccountFirst; inside FillGridAccount a local variable of the same
    ''' name hides this field.
    ''' </summary>
    Dim cmd As SqlCommandBuilder

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs from the Show button, F7 and the auto-load in Load. Order matters: the opening row must
    ''' be row 0 before FillGridAccount appends movements, because SumTN seeds the running balance
    ''' from row 0 and the summary rows must come last. Any exception inside the Try ends the load,
    ''' but the wait form is still closed.
    ''' </summary>
    Private Sub FillGridAccountFirst()
        Dim FrmW As New FrmPleaseWait
        FrmW.Show()
        ' DoEvents lets the wait form paint before the blocking queries start.
        Application.DoEvents()
        Try
            Dim Srt As String = ""
            ' An empty item number aborts with a message; the wait form is closed here because
            ' Exit Sub skips the close at the end of the method.
            If CmbItemNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
                CmbItemNo.Focus()
                FrmW.Close()
                Exit Sub
            End If
            ' The Srt built here feeds only the opening-quantity query below; quotes are doubled
            ' because item and batch are concatenated into the SQL text.
            If Not CmbItemNo.Text.Trim = "" Then
                Srt = Srt & " And ItemID = N'" & CmbItemNo.Text.Replace("'", "''") & "' "
            End If

            ' A SelectedValue of "0" means no filter; the same convention holds for branch,
            ' warehouse, unit, cost center and salesman throughout the form.
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Srt = Srt & " and  BranchID=" & CmbBranchName.SelectedValue & ""
            End If

            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Srt = Srt & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If Not TxtBatchNo.Text.Trim = "" Then
                Srt = Srt & "  And BatchNo=N'" & TxtBatchNo.Text.Replace("'", "''") & "'"
            End If
            ' Opening quantity: QuantityIn summed over ViewItems rows with TypeItems other than 1
            ' and 6, for the item, branch, warehouse and batch, plus the net movement before
            ' DTFrom from GetTotalPeriod. Example: a ViewItems sum of 100 and a prior movement of
            ' -30 give FD = 70. Val turns an empty sum into 0.
            Dim FD As String = Val(Clsmain.MaxAccount("Select sum (QuantityIn) from ViewItems where  TypeItems not in (1,6) " & Srt & "")) + GetTotalPeriod()
            Dim NameCol As String = ""
            ' Only ar-Sa and en-Us are handled; any other currentLanguage leaves NameCol empty.
            If currentLanguage = "ar-Sa" Then
                NameCol = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                NameCol = "ItemNameEng"
            End If
            ' Loads the one Items row for the item with constant placeholders. TypeDes carries the
            ' PorBal message and InvoiceID is empty, which keeps this row out of SUMTotalQty and
            ' SUMTotalNet. Its FrmValue of 0 matches no case of the double-click handler.
            Ad = New SqlDataAdapter("SELECT  '' as InvoiceCode,  ItemID, " & NameCol & " as ItemName, '' as InvoiceID, '' as DateGr," & "N'" & Clsmain.GetMsg("PorBal") & "' as TypeDes,'' as Unit, 0 as QuantityFull,0.00 as CostPrice,0.00 as Price,0.00 as NetDetails, 0.00 as QtyIn, 0.00  as QtyOut,0.00 as QtyBalance,0 as FrmValue, '0' as ProductItem,'' as PCName,0 as BraID,'' as BranchName FROM Items where ID <>0 and ItemID=@ItemID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties every table of Tb but keeps the columns, so repeated loads refill the
            ' same schema.
            Tb.Clear()
            Ad.Fill(Tb, "ItemMovementOnly")
            ' The sign of FD picks the column: 70 goes to QtyIn with QtyOut 0, while -20 leaves
            ' QtyIn 0 and stores -20 itself in QtyOut. QtyBalance always takes FD, and SumTN reads
            ' the opening balance from there. If the item has no Items row, Rows(0) throws and the
            ' catch skips the rest of the load.
            If Val(FD) >= 0 Then
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyIn") = Val(FD)
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyOut") = 0
            ElseIf Val(FD) < 0 Then
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyIn") = 0
                Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyOut") = Val(FD)
            End If

            ' Price and NetDetails are nulled so the opening row shows no amounts; SUMTotalNet
            ' also skips null cells.
            Tb.Tables("ItemMovementOnly").Rows(0).Item("Price") = DBNull.Value
            Tb.Tables("ItemMovementOnly").Rows(0).Item("NetDetails") = DBNull.Value
            Tb.Tables("ItemMovementOnly").Rows(0).Item("QtyBalance") = Val(FD)
            FillGridAccount()
            SumTN()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs whether or not the load succeeded, before the wait form closes.
        Clsmain.DBOperation()
        FrmW.Close()
    End Sub
    ''' <summary>
    ''' Selects the InvoiceID cell of the last grid row, which after a load is the outgoing-totals
    ''' row, so the grid scrolls to the end; errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Numbers rows by their zero-based grid index, so the opening row gets 0 and the first
    ''' movement row gets 1.
    ''' </summary>
    Public Sub SerialNo()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("Sr").Value = row.Index
        Next
    End Sub
    ''' <summary>
    ''' Recomputes QtyBalance as a running total over table rows in their current order. Row 0 seeds
    ''' the total with its stored balance; every later row adds QtyIn minus QtyOut, rounded to two
    ''' places. Example: opening 70, a row with QtyIn 24 gives 94, then a row with QtyOut 10 gives
    ''' 84. Returns the last balance reached.
    ''' </summary>
    Function SumTN()
        Dim TotalBalance As Object = 0
        For i = 0 To Tb.Tables("ItemMovementOnly").Rows.Count - 1
            ' This literal must stay identical to the separator TypeDes set in ADDTotal; the walk
            ' stops there, so the total rows get no balance.
            If Tb.Tables("ItemMovementOnly").Rows(i).Item("TypeDes") = "============" Then
                Tb.Tables("ItemMovementOnly").Rows(i).Item("QtyBalance") = DBNull.Value
                Exit For
            Else
                If i = 0 Then
                    TotalBalance = Tb.Tables("ItemMovementOnly").Rows(i).Item("QtyBalance")
                Else
                    TotalBalance = Val(Tb.Tables("ItemMovementOnly").Rows(i).Item("QtyIn")) - Val(Tb.Tables("ItemMovementOnly").Rows(i).Item("QtyOut")) + Val(TotalBalance)
                    Tb.Tables("ItemMovementOnly").Rows(i).Item("QtyBalance") = Math.Round(Val(TotalBalance), 2)
                End If
            End If
        Next
        Return TotalBalance
    End Function
    ''' <summary>
    ''' Appends one row per matching invoice detail line to ItemMovementOnly, binds the grid,
    ''' numbers the rows and adds the totals. Dates, item and batch go in as parameters; the other
    ''' filters are concatenated as numbers. The ORDER BY is appended last because Srt ends the
    ''' query text.
    ''' </summary>
    Private Sub FillGridAccount()
        Try
            ' Passed to dbo.DesInvoice as 0 for ar-Sa and 1 for en-Us to choose the language of
            ' the row description.
            Dim NameColDes As String = 0
            Dim Srt As String = ""
            Srt = Srt & " And DateGr  BETWEEN @DateFrom AND @DateTo"
            If currentLanguage = "ar-Sa" Then
                NameColDes = 0
            ElseIf currentLanguage = "en-Us" Then
                NameColDes = 1
            End If
            If Not CmbItemNo.Text.Trim = "" Then
                Srt = Srt & " And ItemID = @ItemID "
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Srt = Srt & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If Not TxtBatchNo.Text.Trim = "" Then
                Srt = Srt & "  And BatchNo=@BatchNo"
            End If
            ' CmbOrderDoc index 0 adds no document filter; indexes 1 to 18 each restrict the rows
            ' to one FrmValue. GetTotalPeriod repeats this same mapping, so the opening balance
            ' honours the same document filter.
            If CmbOrderDoc.SelectedIndex = 1 Then
                Srt = Srt & " and  FrmValue=9"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Srt = Srt & " and  FrmValue=12"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                Srt = Srt & " and  FrmValue=5"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                Srt = Srt & " and  FrmValue=6"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                Srt = Srt & " and  FrmValue=10"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                Srt = Srt & " and  FrmValue=13"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                Srt = Srt & " and  FrmValue=4"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                Srt = Srt & " and  FrmValue=3"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                Srt = Srt & " and  FrmValue=23"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                Srt = Srt & " and  FrmValue=24"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                Srt = Srt & " and  FrmValue=1"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                Srt = Srt & " and  FrmValue=2"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                Srt = Srt & " and  FrmValue=7"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                Srt = Srt & " and  FrmValue=25"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                Srt = Srt & " and  FrmValue=26"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                Srt = Srt & " and  FrmValue=28"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                Srt = Srt & " and  FrmValue=30"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                Srt = Srt & " and  FrmValue=31"

            End If
            ' LoadTreeCostCenter returns the list placed in the IN clause for the selected cost
            ' center.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim DD As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim StrInvoices As String = " And CostCenterID  in (" & DD & ") "
                Srt = Srt & StrInvoices
            End If
            If CmbNameSalesman.SelectedValue <> "0" Then
                Srt = Srt & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Srt = Srt & " And  BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            ' When checked, rows with WarehouseID 0 are dropped.
            If ChKAddSalesInvoice.Checked = True Then
                Srt = Srt & " and WarehouseID<>0"
            End If

            If CmbUnit.SelectedValue = "0" Then
            Else
                Srt = Srt & " and  UnitID=" & CmbUnit.SelectedValue & ""
            End If
            ' This sort is the order SumTN accumulates in, so it changes the intermediate balances
            ' but not the final one.
            If DUOrder.SelectedIndex = 0 Then
                Srt = Srt & " Order by Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 1 Then
                Srt = Srt & " Order by DateGr"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Srt = Srt & " Order by QtyIn "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Srt = Srt & " Order by QtyOut "
            End If
            Dim NameCol As String = ""
            Dim NameColForDes As String = ""
            Dim NameColItemBra As String = ""
            Dim M As String = ""
            ' CmbOption index 2 labels each row with the cost center name from MainData, joined on
            ' CostCenterID; other options use the branch name from BranchsAndWarehouse.
            If currentLanguage = "ar-Sa" Then
                NameCol = "ItemName"
                NameColItemBra = "MName"
                NameColForDes = "PCName"
                If CmbOption.SelectedIndex = 2 Then
                    M = "dbo.MainData.MName"
                Else
                    M = "dbo.BranchsAndWarehouse.BWBrWaName"
                End If
            ElseIf currentLanguage = "en-Us" Then
                NameCol = "ItemNameEng"
                NameColItemBra = "MNameEng"
                NameColForDes = "PCNameEng"
                If CmbOption.SelectedIndex = 2 Then
                    M = "dbo.MainData.MNameEng"
                Else
                    M = "dbo.BranchsAndWarehouse.BWBrWaNameEng"
                End If
            End If

            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            ' Item and batch parameters are added even when their conditions were not appended to
            ' Srt.
            cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            cmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BatchNo", TxtBatchNo.Text)
            cn.Open()
            ' InvoiceID is built as the branch code, a dash and the invoice number, and that text
            ' is what the double-click passes to GetInvoiceRef. For FrmValue 7 the quantity is
            ' negated before QuantityIn0rOut splits it into the in (0) and out (1) columns.
            ' FrmValue 23 keeps only ProductItem lines and takes NetDetails from TotalDetails; 30
            ' and 31 keep only OfferItem lines. The listed FrmValues are excluded and only the
            ' current FinancialID is read. PCName is CustomerName when PrCuID is 0, else the
            ' provider or customer name from the same branch.
            cmd.CommandText = "SELECT " & M & " as BranchName, dbo.AllInvoices.BranchID as BraID,dbo.AllInvoices.InvoiceCode, dbo.AllInvoicesDetails.ItemID,(Select " & NameCol & " from Items where Items.ItemID=dbo.AllInvoicesDetails.ItemID) as ItemName, CAST(BranchsAndWarehouse.BwCodeID AS Nvarchar) + N'-' + CAST(dbo.AllInvoices.InvoiceID AS Nvarchar) As InvoiceID, dbo.AllInvoices.DateGr,dbo.DesInvoice(dbo.AllInvoices.FrmValue," & NameColDes & ") as TypeDes,(Select " & NameColItemBra & " from  MainData where  MainData.MDCode=dbo.AllInvoicesDetails.UnitID) as Unit, dbo.AllInvoicesDetails.QuantityFull,dbo.AllInvoicesDetails.CostPrice,dbo.AllInvoicesDetails.Price, case When dbo.AllInvoices.FrmValue=23 then   dbo.AllInvoicesDetails.TotalDetails else dbo.AllInvoicesDetails.NetDetails End As NetDetails,Case when dbo.AllInvoices.FrmValue<>7 then dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) end as QtyIn, case when dbo.AllInvoices.FrmValue<>7 then  dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) end  as QtyOut,0.00 as QtyBalance,dbo.AllInvoices.FrmValue, isnull(dbo.AllInvoicesDetails.ProductItem,0) as ProductItem, CASE WHEN dbo.AllInvoices.PrCuID = 0 THEN dbo.AllInvoices.CustomerName ELSE (SELECT " & NameColForDes & " FROM ProviderCustomers WHERE ProviderCustomers.ProviderCustomerID = dbo.AllInvoices.PrCuID AND ProviderCustomers.BranchID = dbo.AllInvoices.BranchID) END as PCName FROM  dbo.AllInvoices INNER JOIN  dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode LEFT OUTER JOIN  dbo.BranchsAndWarehouse ON dbo.AllInvoices.BranchID = dbo.BranchsAndWarehouse.BWCode LEFT OUTER JOIN  dbo.MainData ON dbo.AllInvoices.CostCenterID = MDCode AND dbo.AllInvoices.BranchID = MBranchID where   AllInvoices.FrmValue  not in (8,11,20,21,27,29,36,38) and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and  AllInvoices.FinancialID=" & FinancialID & Srt & ""
            Dim drd As SqlDataReader = cmd.ExecuteReader
            While drd.Read
                Dim R As DataRow = Tb.Tables("ItemMovementOnly").NewRow
                R("BraID") = drd("BraID").ToString
                R("InvoiceCode") = drd("InvoiceCode").ToString
                R("ItemID") = drd("ItemID").ToString
                R("ItemName") = drd("ItemName").ToString
                R("InvoiceID") = drd("InvoiceID").ToString
                R("DateGr") = drd("DateGr").ToString
                R("TypeDes") = drd("TypeDes").ToString
                R("Unit") = drd("Unit").ToString
                ' Values pass through ToString and Val, so null numeric fields become 0.
                R("QuantityFull") = Val(drd("QuantityFull").ToString)
                R("Price") = Val(drd("Price").ToString)
                R("CostPrice") = Val(drd("CostPrice").ToString)
                R("NetDetails") = Val(drd("NetDetails").ToString)
                ' Quantities are multiplied by QuantityFull. For FrmValue 25, 26 and 28 lines with
                ' ProductItem 0 the direction is swapped: 25 shows its out amount as QtyIn, while
                ' 26 and 28 show their in amount as QtyOut.
                If Val(drd("FrmValue").ToString) = 25 And drd("ProductItem").ToString = "0" Then
                    R("QtyIn") = Val(drd("QtyOut").ToString) * Val(drd("QuantityFull").ToString)
                    R("QtyOut") = 0
                ElseIf Val(drd("FrmValue").ToString) = 26 And drd("ProductItem").ToString = "0" Then
                    R("QtyIn") = 0
                    R("QtyOut") = Val(drd("QtyIn").ToString) * Val(drd("QuantityFull").ToString)
                ElseIf Val(drd("FrmValue").ToString) = 28 And drd("ProductItem").ToString = "0" Then
                    R("QtyIn") = 0
                    R("QtyOut") = Val(drd("QtyIn").ToString) * Val(drd("QuantityFull").ToString)
                Else
                    R("QtyIn") = Val(drd("QtyIn").ToString) * Val(drd("QuantityFull").ToString)
                    R("QtyOut") = Val(drd("QtyOut").ToString) * Val(drd("QuantityFull").ToString)
                End If
                ' Price becomes a per-unit value: NetDetails rounded to three places divided by
                ' the converted quantity. Example: NetDetails 120 with QtyIn 2 and QuantityFull 12
                ' gives 24 units and a Price of 5. If both quantities are 0, the Price read from
                ' the query stays.
                If Val(R("QtyIn")) > 0 Then
                    R("Price") = Math.Round(Val(drd("NetDetails").ToString), 3) / Val(R("QtyIn"))
                ElseIf Val(R("QtyOut")) > 0 Then
                    R("Price") = Math.Round(Val(drd("NetDetails").ToString), 3) / Val(R("QtyOut"))
                End If
                ' The query always returns 0 here; SumTN fills the real balance later.
                R("QtyBalance") = Val(drd("QtyBalance").ToString)
                R("ProductItem") = drd("ProductItem").ToString
                R("PCName") = drd("PCName").ToString
                R("BranchName") = drd("BranchName").ToString
                R("FrmValue") = drd("FrmValue").ToString

                Tb.Tables("ItemMovementOnly").Rows.Add(R)
            End While
            cmd.Dispose()
            drd.Close()
            cn.Close()
            ' The grid must be bound before ADDTotal, because the SUMTotal helpers read grid
            ' cells, not the table.
            DGVINVOICE.DataSource = Tb.Tables("ItemMovementOnly")
            SerialNo()
            ADDTotal()
            ' Clearing the shared ItemNo means a later Load of this form auto-loads only if
            ' GetItem sets it again.
            ItemNo = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums column TN over grid rows with a non-empty InvoiceID, which leaves out the opening row
    ''' and any summary rows already added. Null cells are skipped and the result is rounded to two
    ''' places.
    ''' </summary>
    Function SUMTotalQty(ByVal TN As String) As Object
        Dim total As Object = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("InvoiceID").Value <> "" Then
                If IsDBNull(row.Cells(TN & "").Value) Then
                Else
                    total = Val(row.Cells(TN & "").Value) + Val(total)
                End If
            End If
        Next
        total = Math.Round(Val(total), 2)
        Return total
    End Function
    ''' <summary>
    ''' Like SUMTotalQty, but counts TN only on rows where column TQ is positive, which splits
    ''' NetDetails into incoming and outgoing value. Example: a row with QtyIn 5 and NetDetails 50
    ''' plus a row with QtyOut 3 and NetDetails 36 give 50 for QtyIn and 36 for QtyOut.
    ''' </summary>
    Function SUMTotalNet(ByVal TN As String, ByVal TQ As String) As Object
        Dim total As Object = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("InvoiceID").Value <> "" Then
                If IsDBNull(row.Cells(TN & "").Value) Then
                ElseIf Val(row.Cells(TQ & "").Value) > 0 Then
                    total = Val(row.Cells(TN & "").Value) + Val(total)
                End If
            End If
        Next
        total = Math.Round(Val(total), 2)
        Return total
    End Function
    ''' <summary>
    ''' Adds three rows after the movements: a separator whose TypeDes SumTN stops at, then the
    ''' incoming totals, then the outgoing totals. Each added row has an empty InvoiceID, which
    ''' keeps it out of the sums computed after it.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim R As DataRow = Tb.Tables("ItemMovementOnly").NewRow
            R("InvoiceID") = ""
            R("DateGr") = "======"
            R("TypeDes") = "============"
            R("ItemName") = "=============="
            R("NetDetails") = 0
            R("QuantityFull") = 0
            R("QtyIn") = 0
            R("QtyOut") = 0
            Tb.Tables("ItemMovementOnly").Rows.Add(R)
            R = Tb.Tables("ItemMovementOnly").NewRow
            R("InvoiceID") = ""
            R("TypeDes") = Clsmain.GetMsg("QtyInPer")

            R("QtyIn") = SUMTotalQty("QtyIn")
            R("QtyOut") = 0
            R("NetDetails") = SUMTotalNet("NetDetails", "QtyIn")
            Tb.Tables("ItemMovementOnly").Rows.Add(R)
            R = Tb.Tables("ItemMovementOnly").NewRow
            R("InvoiceID") = ""
            R("TypeDes") = Clsmain.GetMsg("QtyOutPer")
            R("QtyIn") = 0
            R("QtyOut") = SUMTotalQty("QtyOut")
            R("NetDetails") = SUMTotalNet("NetDetails", "QtyOut")
            Tb.Tables("ItemMovementOnly").Rows.Add(R)

        Catch ex As Exception
        End Try
    End Sub
    Function SumNet()
        Try
            Dim QtyInAll As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyIn)", "FrmValue=12").ToString), 2)
            Dim QtyOutAll As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyOut)", "FrmValue=13").ToString), 2)
            Dim NetQtyInAll As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=12").ToString), 2)
            Dim NetQtyOutAll As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=13").ToString), 2)
            If Val(QtyInAll) - Val(QtyOutAll) = 0 Then
                SumNet = 0
            Else
                SumNet = (Val(NetQtyInAll) - Val(NetQtyOutAll)) / (Val(QtyInAll) - Val(QtyOutAll))
            End If

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Opens the source document of the double-clicked row only when its BraID equals the current
    ''' BranchID; summary rows have no BraID and stop here. Each case picks the form by FrmValue and
    ''' applies a saved width when GetSizeWForm returns other than "0". It passes the InvoiceID text
    ''' through GetInvoiceRef and shows the form under this form's MDI parent. Any error is
    ''' swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
            Else
                Exit Sub
            End If
            If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then
                Dim FrmSalesInvoices As New PointOfSales.FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmSalesInvoices.Width = Clsmain.GetSizeWForm("Sales")
                End If
                FrmSalesInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmSalesInvoices.MdiParent = Me.MdiParent
                FrmSalesInvoices.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then
                Dim FrmReturnSalesInvoices As New PointOfSales.FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmReturnSalesInvoices.Width = Clsmain.GetSizeWForm("Sales")
                End If
                FrmReturnSalesInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmReturnSalesInvoices.MdiParent = Me.MdiParent
                FrmReturnSalesInvoices.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 12 Then
                Dim FrmBuyingInvoices As New Purchases.FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    FrmBuyingInvoices.Width = Clsmain.GetSizeWForm("Purch")
                End If
                FrmBuyingInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmBuyingInvoices.MdiParent = Me.MdiParent
                FrmBuyingInvoices.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 13 Then
                Dim FrmReButingInvoices As New Purchases.FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                    FrmReButingInvoices.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                FrmReButingInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmReButingInvoices.MdiParent = Me.MdiParent
                FrmReButingInvoices.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 5 Then
                Dim FrmTransferBranches As New FrmTransferBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmTransferBranches.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmTransferBranches.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmTransferBranches.MdiParent = Me.MdiParent
                FrmTransferBranches.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 6 Then
                Dim FrmReceivesBranches As New FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmReceivesBranches.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmReceivesBranches.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmReceivesBranches.MdiParent = Me.MdiParent
                FrmReceivesBranches.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 3 Then
                Dim FrmSalemanOutStocks As New FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmSalemanOutStocks.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                ' FrmValue 3 passes 1 as the first GetTypeAddj argument while 4 passes 0; FrmValue
                ' 1 and 2 likewise share FrmEditAdjustment with 0 and 1.
                FrmSalemanOutStocks.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmSalemanOutStocks.MdiParent = Me.MdiParent
                FrmSalemanOutStocks.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 4 Then
                Dim FrmSalemanIncomingStocks As New FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    FrmSalemanIncomingStocks.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FrmSalemanIncomingStocks.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmSalemanIncomingStocks.MdiParent = Me.MdiParent
                FrmSalemanIncomingStocks.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 1 Then
                Dim FrmEditAdjustment As New FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    FrmEditAdjustment.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                FrmEditAdjustment.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmEditAdjustment.MdiParent = Me.MdiParent
                FrmEditAdjustment.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 2 Then
                Dim FrmEditAdjustment As New FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    FrmEditAdjustment.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                FrmEditAdjustment.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmEditAdjustment.MdiParent = Me.MdiParent
                FrmEditAdjustment.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 7 Then
                Dim FrmInventoryStocks As New FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    FrmInventoryStocks.Width = Clsmain.GetSizeWForm("Dif")
                End If
                FrmInventoryStocks.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmInventoryStocks.MdiParent = Me.MdiParent
                FrmInventoryStocks.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 30 Then
                Dim FrmSalesJobOrderInvoices As New PointOfSales.FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    FrmSalesJobOrderInvoices.Width = Clsmain.GetSizeWForm("Book")
                End If
                FrmSalesJobOrderInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmSalesJobOrderInvoices.MdiParent = Me.MdiParent
                FrmSalesJobOrderInvoices.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 31 Then
                Dim FrmReturnSalesJobOrderInvoices As New PointOfSales.FrmReturnInvoiceJobOrder
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    FrmReturnSalesJobOrderInvoices.Width = Clsmain.GetSizeWForm("RBook")
                End If
                FrmReturnSalesJobOrderInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmReturnSalesJobOrderInvoices.MdiParent = Me.MdiParent
                FrmReturnSalesJobOrderInvoices.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the net quantity moved before DTFrom under the filters of FillGridAccount, without
    ''' the sort. The value starts as "0"; if a later step throws, the catch falls through and the
    ''' function returns whatever had been summed so far.
    ''' </summary>
    Function GetTotalPeriod()
        Try
            GetTotalPeriod = "0"
            Dim Srt As String = ""
            Srt = Srt & " And DateGr  < @DateFrom"
            If Not CmbItemNo.Text.Trim = "" Then
                Srt = Srt & " And ItemID = @ItemID "
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Srt = Srt & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Srt = Srt & " And  BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                Srt = Srt & " and  UnitID=" & CmbUnit.SelectedValue & ""
            End If
            If Not TxtBatchNo.Text.Trim = "" Then
                Srt = Srt & "  And BatchNo=@BatchNo"
            End If
            If CmbOrderDoc.SelectedIndex = 1 Then
                Srt = Srt & " and  FrmValue=9"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Srt = Srt & " and  FrmValue=12"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                Srt = Srt & " and  FrmValue=5"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                Srt = Srt & " and  FrmValue=6"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                Srt = Srt & " and  FrmValue=10"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                Srt = Srt & " and  FrmValue=13"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                Srt = Srt & " and  FrmValue=4"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                Srt = Srt & " and  FrmValue=3"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                Srt = Srt & " and  FrmValue=23"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                Srt = Srt & " and  FrmValue=24"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                Srt = Srt & " and  FrmValue=1"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                Srt = Srt & " and  FrmValue=2"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                Srt = Srt & " and  FrmValue=7"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                Srt = Srt & " and  FrmValue=25"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                Srt = Srt & " and  FrmValue=26"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                Srt = Srt & " and  FrmValue=28"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                Srt = Srt & " and  FrmValue=30"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                Srt = Srt & " and  FrmValue=31"

            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim DD As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim StrInvoices As String = " And CostCenterID  in (" & DD & ") "
                Srt = Srt & StrInvoices
            End If
            If CmbNameSalesman.SelectedValue <> "0" Then
                Srt = Srt & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If ChKAddSalesInvoice.Checked = True Then
                Srt = Srt & " and WarehouseID<>0"
            End If

            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BatchNo", TxtBatchNo.Text)
            cn.Open()
            cmd.CommandText = "SELECT dbo.AllInvoices.BranchID as BraID, dbo.AllInvoicesDetails.QuantityFull,Case when dbo.AllInvoices.FrmValue<>7 then dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) end as QtyIn, case when dbo.AllInvoices.FrmValue<>7 then  dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) end  as QtyOut,dbo.AllInvoices.FrmValue, isnull(dbo.AllInvoicesDetails.ProductItem,0) as ProductItem FROM         dbo.AllInvoices INNER JOIN         dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode  where    AllInvoices.FrmValue  not in (8,11,20,21,27,29,36,38) and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and  AllInvoices.FinancialID=" & FinancialID & Srt & ""
            Dim drd As SqlDataReader = cmd.ExecuteReader
            While drd.Read
                ' Each line adds or subtracts its quantity times QuantityFull. For ProductItem 0
                ' lines, FrmValue 25 subtracts its out amount, and 26 and 28 add their in amount.
                ' Other lines count one side only: a positive QtyIn is added, otherwise a positive
                ' QtyOut is subtracted. Example: QtyIn 2 with QuantityFull 6 adds 12.
                If Val(drd("FrmValue").ToString) = 25 And drd("ProductItem").ToString = "0" Then
                    GetTotalPeriod = Val(GetTotalPeriod) - Val(drd("QtyOut").ToString) * Val(drd("QuantityFull").ToString)
                ElseIf Val(drd("FrmValue").ToString) = 26 And drd("ProductItem").ToString = "0" Then
                    GetTotalPeriod = Val(GetTotalPeriod) + Val(drd("QtyIn").ToString) * Val(drd("QuantityFull").ToString)
                ElseIf Val(drd("FrmValue").ToString) = 28 And drd("ProductItem").ToString = "0" Then
                    GetTotalPeriod = Val(GetTotalPeriod) + Val(drd("QtyIn").ToString) * Val(drd("QuantityFull").ToString)
                Else
                    If Val(drd("QtyIn").ToString) > 0 Then
                        GetTotalPeriod = Val(GetTotalPeriod) + Val(drd("QtyIn").ToString) * Val(drd("QuantityFull").ToString)
                    ElseIf Val(drd("QtyOut").ToString) > 0 Then
                        GetTotalPeriod = Val(GetTotalPeriod) - Val(drd("QtyOut").ToString) * Val(drd("QuantityFull").ToString)
                    End If
                End If
            End While
            cmd.Dispose()
            drd.Close()
            cn.Close()
            Return GetTotalPeriod
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Combo defaults are set first. FillComboBoxes must run before FillDataBranch, because
    ''' FillDataBranch reads the branch selection that FillComboBoxes sets. A non-empty shared
    ''' ItemNo, set through GetItem, loads that item at once.
    ''' </summary>
    Private Sub FrmMovementItemsOnly_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbOrderDoc.SelectedIndex = 0
        DUOrder.SelectedIndex = 1
        CmbOption.SelectedIndex = 0
        FillComboBoxes()
        FillDataBranch()
        If Not ItemNo = "" Then
            CmbItemNo.Text = ItemNo
            FillGridAccountFirst()
        End If
    End Sub
    ''' <summary>
    ''' The item name box switches the keyboard to the UI language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Item number and batch entry always switch to the English keyboard.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus, TxtBatchNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog and copies the picked number and name back. On
    ''' Error Resume Next carries on past any failure in between.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemNo.Text = FrmSearch.NOR
                CmbItemName.Text = FrmSearch.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemNo.Text = FrmSearch.NOR
                CmbItemName.Text = FrmSearch.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Stores the item in the shared ItemNo, which Load reads, so call it before the form is shown.
    ''' Returns no value.
    ''' </summary>
    Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' Fills the item autocomplete pair, the unit list and the branch list. The branch combo starts
    ''' at the current BranchID, which FillDataBranch and the permission lookup in Shown then read.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim strSQL As String
        Dim Ds As DataSet

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Ds = New DataSet
        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, Ds, strSQL, "1")
        CmbUnit.SelectedValue = 0
        strSQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, strSQL, "1")
        CmbBranchName.SelectedValue = BranchID
    End Sub
    ''' <summary>
    ''' Refills the cost center, warehouse and salesman lists. With branch "0" all entries are
    ''' loaded; otherwise each list is limited to the shared BranchID. Each of these combos is reset
    ''' to 0, meaning no filter.
    ''' </summary>
    Public Sub FillDataBranch()
        Dim strSQL As String
        Dim Ds As DataSet
        Ds = New DataSet
        If CmbBranchName.SelectedValue = "0" Then
            strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Else
            strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        End If
        Clsmain.filldataset(CmbCostCenter, Ds, strSQL, "2")
        CmbCostCenter.SelectedValue = 0
        ' A CostCenterPosID other than "0" fixes the cost center and disables the combo, so every
        ' query is limited to it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        If CmbBranchName.SelectedValue = "0" Then
            strSQL = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted"
        Else
            strSQL = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        End If
        Clsmain.filldataset(CmbWarehouse, Ds, strSQL, "1")
        CmbWarehouse.SelectedValue = 0
        If CmbBranchName.SelectedValue = "0" Then
            strSQL = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where SalesManCode<>0"
        Else
            strSQL = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        End If
        Clsmain.filldataset(CmbNameSalesman, Ds, strSQL, "1")
        CmbNameSalesman.SelectedValue = 0
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the loaded table only when the grid has rows. CmbOption 0 picks the item layout and
    ''' other options pick the branch layout, in the Arabic or English report file from the startup
    ''' folder. The title carries the date range, and the header joins the branch and cost center
    ''' text.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim Rpath As String = ""
                Dim ArabicN As String = ""
                If currentLanguage = "ar-Sa" Then
                    If CmbOption.SelectedIndex = 0 Then
                        Rpath = Application.StartupPath & "\MovementItemsOnly.rpt"
                    Else
                        Rpath = Application.StartupPath & "\MovementItemsOnlyBranch.rpt"
                    End If
                    ArabicN = " تقرير حركة صنف تفصيلي من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    If CmbOption.SelectedIndex = 0 Then
                        Rpath = Application.StartupPath & "\MovementItemsOnlyEng.rpt"
                    Else
                        Rpath = Application.StartupPath & "\MovementItemsOnlyBranchEng.rpt"
                    End If

                    ArabicN = " Report Of Movement Item Detials From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""

                End If
                Dim ClsReportRS As New Reports.ClsReport
                ClsReportRS.SetvaluesForReport("", Tb, Rpath, "ItemMovementOnly")
                Dim FrmRr As New Reports.FrmMainReport
                Dim Comp As String = ""
                Comp = CmbBranchName.Text & " - " & CmbCostCenter.Text
                FrmRr.GetValue(3, ArabicN, Comp, "", "")
                FrmRr.Show()
            Else

            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' F7 reloads and F4 prints, each only when its button is enabled, and Escape closes. No return
    ''' value is set, so the function returns False and keys still reach the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccountFirst()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If (keyData = Keys.Escape) Then Me.Close()
    End Function

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccountFirst()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Ctrl opens the branch search, and a result of "0" leaves the selection unchanged. The unit,
    ''' cost center, salesman and warehouse handlers below follow the same pattern with their own
    ''' search codes.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "16"
                FrmSearch.ShowDialog()
                If Not FrmSearch.NOR = "0" Then
                    CmbBranchName.SelectedValue = FrmSearch.NOR
                Else
                End If
        End Select
    End Sub
    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on user changes, so the dependent lists are not rebuilt
    ''' when code sets the branch.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        FillDataBranch()
    End Sub
    Private Sub CmbUnit_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "15"
                FrmSearch.ShowDialog()
                If Not FrmSearch.NOR = "0" Then
                    CmbUnit.SelectedValue = FrmSearch.NOR
                Else
                End If
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If Not FrmSearch.NOR = "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                Else
                End If
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "26"
                FrmSearch.ShowDialog()
                If Not FrmSearch.NOR = "0" Then
                    CmbNameSalesman.SelectedValue = FrmSearch.NOR
                Else
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "14"
                FrmSearch.ShowDialog()
                If Not FrmSearch.NOR = "0" Then
                    CmbWarehouse.SelectedValue = FrmSearch.NOR
                Else
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehouse.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Branch selection is enabled only when PermissionString grants permission 402.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim permissions As New ClsPermissions
        Me.CmbBranchName.Enabled = permissions.HasPermission(PermissionString, 402)
    End Sub

    ''' <summary>
    ''' Runs after Load, so the branch combo already holds BranchID when the permission string is
    ''' fetched for this user and branch.
    ''' </summary>
    Private Sub FrmMovementItemsOnly_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
    End Sub

    ''' <summary>
    ''' Looks up the item name for the typed number in the UI language; CmbItemName_Leave does the
    ''' reverse lookup.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        If currentLanguage = "ar-Sa" Then
            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
        ElseIf currentLanguage = "en-Us" Then
            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
        End If
    End Sub
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        If currentLanguage = "ar-Sa" Then
            CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
        End If
    End Sub

    ''' <summary>
    ''' The BranchName column is hidden for option 0 and shown otherwise; FillGridAccount fills it
    ''' with a branch or cost center name depending on the option.
    ''' </summary>
    Private Sub CmbOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOption.SelectedIndexChanged
        If CmbOption.SelectedIndex = 0 Then
            DGVINVOICE.Columns("BranchName").Visible = False
        Else
            DGVINVOICE.Columns("BranchName").Visible = True

        End If
    End Sub
End Class
