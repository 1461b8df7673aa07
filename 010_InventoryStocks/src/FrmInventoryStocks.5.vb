' Builds and maintains a stock-count adjustment document in the form's grid, filling the DataTable
' Tb that DGVINVOICE shows. ReadFileSql imports counted quantities from a delimited text file:
' item codes, unit barcodes and batch barcodes are each matched against stock rows in TbD, which
' FillGridStock must load first. EditInvoice adds to a row that is already present.
' LoadDispayInvoices reloads a saved document's header and its detail rows from SQL Server, then
' PostDone locks editing. GetSum returns SQL text for correlated in/out stock subqueries, and
' FilterLiteral escapes values placed in DataTable filter strings.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line is split on PathPoint. A line with one field becomes the note. Otherwise field 0
    ''' is the code, field 1 is the counted quantity and an optional field 2 is the price. For each
    ''' row, Quantity is the system stock summed from TbD, QuantityBouns is the count, and
    ''' Difference is count minus stock. Example: count 12, stock 10, price 2.5 gives Difference 2
    ''' and TotalDetails 5.
    ''' </summary>
    Public Function ReadFileSql(PathDoc As String, WareID As String, PathPoint As String)
        Dim WaitForm As New Classes.FrmPleaseWait(), d() As String

        WaitForm.Show()
        ' Lets the wait form paint before the long read blocks the UI thread.
        Application.DoEvents()
        Try
            ' TbD must hold the warehouse's stock rows before any Compute below, and Tb is emptied
            ' so the import replaces the grid contents.
            FillGridStock(WareID)
            Tb.Clear()
            Dim thereader As StreamReader = IO.File.OpenText(PathDoc)
            Dim i As String
            Do
                ' ReadLine returns Nothing at end of file, which both skips the body and ends the
                ' loop.
                i = thereader.ReadLine
                If IsNothing(i) = False Then
                    ' A Nothing separator is replaced so Split is not given a null argument.
                    d = i.Split(If(PathPoint, ""))
                    If (d.Length = 1) Then
                        TxtNote.Text = d(0)
                    Else
                        ' First case: field 0 is a plain item code in this warehouse.
                        If ChechItemNo(d(0), WareID) Then
                            Try
                                Dim DRowNew = Tb.NewRow()

                                ' IsValis returns an empty string when no matching row exists yet.
                                ' Otherwise its result is a grid row index, so repeated codes in
                                ' the file add up on one row instead of duplicating it.
                                If IsValis(d(0), WareID, "") = "" Then
                                    DRowNew("ItemID") = d(0)
                                    ' Min over the filtered TbD rows picks a single name and unit
                                    ' when the item has several stock rows.
                                    DRowNew("CmbItemNameD") = TbD.Compute("Min(CmbItemNameD)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString
                                    DRowNew("UnitID") = TbD.Compute("Min(UnitID)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString
                                    DRowNew("WarehouseID") = WareID
                                    ' Sum of QtyC over all of the item's rows gives the system
                                    ' stock in this warehouse, rounded to 2 decimals.
                                    DRowNew("Quantity") = Math.Round(Val(TbD.Compute("Sum(QtyC)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString), 2)
                                    DRowNew("QuantityBouns") = d(1)
                                    DRowNew("Difference") = Val(DRowNew("QuantityBouns")) - Val(DRowNew("Quantity"))
                                    If d.Length = 3 Then
                                        DRowNew("Price") = Math.Round(Val(d(2)), 4)
                                    Else
                                        ' With no price field, the price falls back to the sum of
                                        ' Price over the item's TbD rows.
                                        DRowNew("Price") = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString), 4)
                                    End If
                                    DRowNew("TotalDetails") = Math.Round(Val(DRowNew("Difference")) * Val(DRowNew("Price")), 4)
                                    DRowNew("DiscountDetails") = 0
                                    ' With DiscountDetails fixed at 0, the net equals the total.
                                    DRowNew("NetDetails") = Math.Round(Val(DRowNew("Difference")) * Val(DRowNew("Price")), 4)
                                    DRowNew("QuantityFull") = 1
                                    DRowNew("CostPrice") = 0
                                    DRowNew("BatchNo") = ""
                                    Tb.Rows.Add(DRowNew)
                                    ' Rebinding after each added row keeps the grid in step with
                                    ' Tb, which EditInvoice relies on when it indexes DGVINVOICE
                                    ' rows.
                                    DGVINVOICE.DataSource = Tb
                                Else
                                    EditInvoice(IsValis(d(0), WareID, ""), d(1))
                                End If
                            Catch ex As Exception
                            End Try
                        Else
                            ' Second case: field 0 may be a unit barcode. Mode "I" returns the
                            ' item ID, with an empty result meaning no match.
                            Dim Bar As String = Clsmain.GetUnitBarcode(d(0), "I")
                            If Bar <> "" Then
                                ' The "U" value multiplies the counted quantity. Example: count 3
                                ' with Up 12 records 36.
                                Dim Up As String = Clsmain.GetUnitBarcode(d(0), "U")
                                Dim DRowNew = Tb.NewRow()
                                ' The barcode is replaced by the item ID so lookups and IsValis
                                ' use the item.
                                d(0) = Bar
                                If IsValis(d(0), WareID, "") = "" Then
                                    DRowNew("ItemID") = d(0)
                                    DRowNew("CmbItemNameD") = TbD.Compute("Min(CmbItemNameD)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString
                                    DRowNew("UnitID") = TbD.Compute("Min(UnitID)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString
                                    DRowNew("WarehouseID") = WareID
                                    DRowNew("Quantity") = Math.Round(Val(TbD.Compute("Sum(QtyC)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString), 2)
                                    DRowNew("QuantityBouns") = d(1) * Val(Up)
                                    DRowNew("Difference") = Val(DRowNew("QuantityBouns")) - Val(DRowNew("Quantity"))
                                    If d.Length = 3 Then
                                        DRowNew("Price") = Math.Round(Val(d(2)), 4)
                                    Else
                                        DRowNew("Price") = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString), 4)
                                    End If
                                    DRowNew("TotalDetails") = Math.Round(Val(DRowNew("Difference")) * Val(DRowNew("Price")), 4)
                                    DRowNew("DiscountDetails") = 0
                                    DRowNew("NetDetails") = Math.Round(Val(DRowNew("Difference")) * Val(DRowNew("Price")), 4)
                                    DRowNew("QuantityFull") = 1
                                    DRowNew("CostPrice") = 0
                                    DRowNew("BatchNo") = ""
                                    Tb.Rows.Add(DRowNew)
                                    DGVINVOICE.DataSource = Tb
                                Else
                                    ' This branch has no inner Try, so an error here goes to the
                                    ' outer handler and stops reading the remaining lines.
                                    EditInvoice(IsValis(d(0), WareID, ""), d(1) * Val(Up))
                                End If
                            Else
                                ' Third case: field 0 is treated as a batch barcode and Bar
                                ' becomes the item ID. A line matching none of the three cases is
                                ' ignored.
                                Bar = Clsmain.GetBatchBarcode(d(0))
                                If Bar <> "" Then
                                    Dim DRowNew = Tb.NewRow()
                                    ' The batch number is passed so that matching is per item and
                                    ' batch rather than per item.
                                    If IsValis(Bar, WareID, d(0)) = "" Then
                                        DRowNew("ItemID") = Bar
                                        ' The display name gets " # " and the batch number, the
                                        ' same form FillGridAdju builds in SQL.
                                        DRowNew("CmbItemNameD") = TbD.Compute("Min(CmbItemNameD)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString & " # " & d(0)
                                        DRowNew("UnitID") = TbD.Compute("Min(UnitID)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString
                                        DRowNew("WarehouseID") = WareID
                                        ' System stock is limited to this batch, while the
                                        ' fallback price below sums over every batch of the item.
                                        DRowNew("Quantity") = Math.Round(Val(TbD.Compute("Sum(QtyC)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "' and BatchNo='" & FilterLiteral(d(0)) & "'").ToString), 2)
                                        DRowNew("QuantityBouns") = d(1)
                                        DRowNew("Difference") = Val(DRowNew("QuantityBouns")) - Val(DRowNew("Quantity"))
                                        If d.Length = 3 Then
                                            DRowNew("Price") = Math.Round(Val(d(2)), 4)
                                        Else
                                            DRowNew("Price") = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & FilterLiteral(DRowNew("ItemID")) & "'").ToString), 4)
                                        End If
                                        DRowNew("TotalDetails") = Math.Round(Val(DRowNew("Difference")) * Val(DRowNew("Price")), 4)
                                        DRowNew("DiscountDetails") = 0
                                        DRowNew("NetDetails") = Math.Round(Val(DRowNew("Difference")) * Val(DRowNew("Price")), 4)
                                        DRowNew("QuantityFull") = 1
                                        DRowNew("CostPrice") = 0
                                        ' Storing the batch keeps the row distinct from the same
                                        ' item's unbatched row.
                                        DRowNew("BatchNo") = d(0)
                                        Tb.Rows.Add(DRowNew)
                                        DGVINVOICE.DataSource = Tb
                                    Else
                                        EditInvoice(IsValis(Bar, WareID, d(0)), d(1))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            Loop While i IsNot Nothing

            ' The reader is only closed on this path, so it stays open if an exception reaches the
            ' outer Catch.
            thereader.Close()
            FileClose(1)

        Catch ex As Exception

        End Try

        ' Called whether or not the import succeeded, and before the wait form closes.
        Clsmain.DBOperation()
        WaitForm.Close()

    End Function
    ''' <summary>
    ''' ROW is a grid row index, normally from IsValis. The count in Qty is added to the existing
    ''' QuantityBouns, then Difference, TotalDetails and NetDetails are recomputed in order, because
    ''' each step reads the cell written before it. Errors, such as a bad index, are swallowed.
    ''' </summary>
    Public Function EditInvoice(ROW As Integer, Qty As String)

        Try
            DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(Qty)
            DGVINVOICE.Rows(ROW).Cells("Difference").Value = Val(DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value) - Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value)
            DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Difference").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
            DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value), 4)

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads the document whose code is in TxtID for the current branch. If none is found, the form
    ''' is cleared.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim con As New SqlConnection()
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand()
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            cmd.Parameters.AddWithValue("@InvoiceCode", Me.TxtID.Text)
            cmd.Parameters.AddWithValue("@BranchID", CStr(BranchID))
            Dim Rcd As SqlDataReader
            Rcd = cmd.ExecuteReader()
            ' Only the first matching header row is read.
            If Rcd.Read Then
                Me.LblID.Text = Rcd("InvoiceCode").ToString
                Me.TxtInvoiceNo.Text = Rcd("InvoiceID").ToString
                Me.DTInvoice.Text = Rcd("DateGr").ToString

                Me.TxtNote.Text = Rcd("Note").ToString
                Me.TxtTotalDiff.Text = Clsmain.GetDis(Math.Round(Val(Rcd("NetInv").ToString), 2))
                Me.TxtTime.Text = Rcd("TimeIN").ToString
                ' PriceID is assigned as text to an integer index and relies on implicit
                ' conversion.
                Me.CmbPrice.SelectedIndex = Rcd("PriceID").ToString
                Me.CmbCostCenter.SelectedValue = Rcd("CostCenterID").ToString()
                LblCopyNo.Text = Val(Rcd("CopyNo").ToString)
                UserOldNo = Rcd("UserID").ToString
                ' Receives the saving user's ID, which is also kept in UserOldNo.
                PostGaid(Rcd("UserID").ToString)
            Else
                CLEARDATA()

            End If
            ' The reader and connection are closed before the follow-up calls, which do their own
            ' data access.
            Rcd.Close()
            con.Close()
            ' Grid, totals and permissions load first, and PostDone comes last so its locks
            ' override buttons that SetThisFormPermissions enabled.
            FillGridAdju()
            FillData()
            SUMTotal()
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets how far the loaded document is locked and shows it in LblSecurityInNo. Delete enabled
    ''' is the low level, edit only is the middle level, and neither is the high level.
    ''' </summary>
    Sub PostDone()
        Dim DateNow As String = Format(Now(), "yyyy/MM/dd")
        ' Both dates are formatted year/month/day with zero-padded parts, so the string comparison
        ' below orders them like dates.
        Dim Ds As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(Me.DTInvoice.Text)), "yyy/MM/dd")
        ' Once more than PostDayNo days have passed since the document date, edit and delete are
        ' disabled.
        If DateNow > Ds Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users with permission 342 skip the posting check. For the others, a nonzero DocmentPost
        ' result for this document (type 7) disables editing and deleting.
        If Not ClsPer.HasPermission(PermissionString, 342) Then

            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, CStr(7)) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        If BtnDelete.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If

    End Sub
    ''' <summary>
    ''' Reloads Tb from AllInvoicesDetails for the current invoice code and rebinds the grid.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim SS As String = ""
        ' Only the two listed culture strings choose the item name column placed into the SQL.
        If currentLanguage = "ar-Sa" Then
            SS = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            SS = "ItemNameEng"
        End If
        ' Difference is computed in SQL as QuantityBouns minus Quantity, rounded to 2, matching
        ' the rule ReadFileSql and SumPriceQty apply in memory.
        Ad = New SqlDataAdapter("Select [ID],[InvoiceCode],[ItemID],Case When  BatchNo ='' then (Select " & SS & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & SS & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD" &
            ",[UnitID],[WarehouseID],[BatchNo],[Quantity],[QuantityBouns],Round(([QuantityBouns]- [Quantity]),2) as Difference  " &
            ",[QuantityFull],[Price],[TotalDetails],[DiscountDetails],[NetDetails],[CostPrice] from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The builder attaches insert, update and delete commands to Ad based on this single-table
        ' select, so later updates can save the rows in Tb.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing before Fill stops rows of an earlier invoice from remaining in Tb.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        LblCountNo.Text = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number. The text is a correlated subquery for stock moved in ("I")
    ''' or out ("O") up to this document's date and time, or stored stock ("S"). With T "P" it
    ''' correlates to View_PageNo; otherwise to the Quantity table. "S" gives SQL only under "P";
    ''' any other combination returns Nothing.
    ''' </summary>
    Public Function GetSum(NoR As String, T As String)
        ' Single quotes in Da are doubled because it is placed inside a quoted SQL literal, where
        ' it is compared as text with DateGr plus a space plus TimeIN.
        Dim Da As String = Format("yyyy/MM/dd HH:mm", DTInvoice.Text & " " & TxtTime.Text).Replace("'", "''")
        If T = "P" Then
            If NoR = "I" Then
                ' Inbound equals the in-type documents, counted as
                ' (Quantity+QuantityBouns)*QuantityFull, plus the non-negative differences of
                ' FrmValue 7 documents. Some types count only some lines; for example, FrmValue 25
                ' counts here only where ProductItem is 0.
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=View_PageNo.ItemID and  " &
                    "AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and AllInvoicesDetails.BatchNo=View_PageNo.BatchNo and  " &
                    "AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  " &
                    "FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" &
                                "+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=View_PageNo.ItemID and  " &
                                "AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and  " &
                                "AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  FrmValue =7))"
            End If
            ' Outbound mirrors inbound: FrmValue 25 lines count here only where ProductItem is not
            ' 0, and the negative FrmValue 7 differences are added as the positive amount
            ' Quantity-QuantityBouns.
            If NoR = "O" Then
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=View_PageNo.ItemID and  " &
                    "AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and AllInvoicesDetails.BatchNo=View_PageNo.BatchNo and  " &
                    "AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  " &
                                            "FrmValue in (2,4,5,9,13,23,25,26,28,31)  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" &
                                "+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=View_PageNo.ItemID and  " &
                                "AllInvoicesDetails.WarehouseID=View_PageNo.WarehouseID and  " &
                                "AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  FrmValue =7))"
            End If
            If NoR = "S" Then
                GetSum = "(Select isnull(SUM(QuantityIn),0) from  Quantity  where Quantity.ItemID=View_PageNo.ItemID and  " &
                    "Quantity.WarehouseID=View_PageNo.WarehouseID and Quantity.BatchNo=View_PageNo.BatchNo and Quantity.BranchID=" & BranchID & ")"
            End If
        Else

            ' Unlike the "P" form, both subqueries here, including the FrmValue 7 one, also match
            ' on BatchNo.
            If NoR = "I" Then
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  " &
                    "AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  " &
                    "FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" &
                                "+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  " &
                                "AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  " &
                                "AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  FrmValue =7))"
            End If
            If NoR = "O" Then
                GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  " &
                    "AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  " &
                                            "FrmValue in (2,4,5,9,13,23,25,26,28,31)  and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" &
                                "+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  " &
                                "AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  " &
                                "AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " And DateGr +' '+ TimeIN <='" & Da & "' and  FrmValue =7))"
            End If

        End If
    End Function
    ''' <summary>
    ''' Recomputes the derived columns of every row in Tb. Example: counted 7, stock 10, price 3
    ''' gives Difference -3, TotalDetails -9 and NetDetails -9.
    ''' </summary>
    Public Sub SumPriceQty()
        For i As Integer = 0 To Tb.Rows.Count - 1
            Tb.Rows(i)("Difference") = Math.Round(Val(Tb.Rows(i)("QuantityBouns")) - Val(Tb.Rows(i)("Quantity")), 2)
            Tb.Rows(i)("TotalDetails") = Math.Round(Val(Tb.Rows(i)("Difference")) * Val(Tb.Rows(i)("Price")), 4)
            Tb.Rows(i)("NetDetails") = Math.Round(Val(Tb.Rows(i)("TotalDetails")), 4)
        Next
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted DataTable filter literal; for
    ''' example, A'1 becomes A''1.
    ''' </summary>
    Private Shared Function FilterLiteral(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
