' Lists every stock movement line on the current branch's invoices for the current financial year,
' narrowed by item, group, company, class, unit, warehouse, document type, cost center, salesman,
' customer and provider. Totals are appended to the list as extra rows. FillGridAccount builds a
' WHERE fragment from the filter controls and fills the shared DataSet Tb through Ad. It then runs
' SumQty, binds the grid, numbers the rows with SerialNo and appends summary rows with ADDTotal.
' BTNPRINTED sends that same Tb to a report, and double-clicking a row opens the form chosen by
' its FrmValue. ItemNo, set through GetItem before the form loads, preselects one item.
Imports Classes
Imports System.Data.SqlClient
Imports Accounting
Imports BasicData
Imports PointOfSales
Imports Purchases

Public Class FrmMovementItems
    ''' <summary>
    ''' Helper instance behind every lookup in this form: tree lists for IN clauses, scalar queries,
    ''' messages, settings, combo filling and form widths.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewMovmentItems", which FillGridAccount refills and which the sums,
    ''' the grid and the report all read. Because it lives as long as the form, printing always
    ''' shows the rows from the last refresh.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Recreated on each refresh with the full SELECT text built in FillGridAccount.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the whole refresh in a fixed order. SumQty rewrites quantities before the grid binds
    ''' and before anything is summed. SerialNo numbers only the fetched rows, because ADDTotal
    ''' appends its summary rows afterwards. ADDTotal reads the grid, so it must come after the
    ''' binding. Any exception inside the Try is swallowed, and DBOperation and the wait-form close
    ''' run after it either way.
    ''' </summary>
    Private Sub FillGridAccount()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Dim PleaseWaitForm As New FrmPleaseWait
        PleaseWaitForm.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim ssql3 As String
            ' Lang is passed to dbo.DesInvoice to choose the language of the document description.
            ' It stays "0" for any culture other than the two tested.
            Dim Lang As String = CStr(0)
            Dim frdate As String = ""
            Dim FromDateA As String = ""
            Dim ToDateA As String = ""
            If currentLanguage = "ar-Sa" Then
                Lang = CStr(0)
            ElseIf currentLanguage = "en-Us" Then
                Lang = CStr(1)
            End If

            FromDateA = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)

            ToDateA = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)
            ' Matches the typed text against both the Arabic and the English name column. Quotes
            ' are doubled so that a typed apostrophe stays inside the N'' literal.
            If CmbItemName.Text.Trim <> "" Then
                frdate &= "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
            End If

            ' In every combo the value "0" means no filter. LoadTreeGroup returns the list for the
            ' IN clause, with 2 as the third argument for groups and 6 for companies.
            If CmbGroups.SelectedValue = "0" Then
            Else
                ssql3 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                frdate &= " And MDCodeGroup  in (" & ssql3 & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                ssql3 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                frdate &= " And MDCodeGroup1  in (" & ssql3 & ") "
            End If

            If CmbClass.SelectedValue = 0 Then

            Else
                frdate &= "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""

            End If

            ' The filters above name Items columns, so they are wrapped into one ItemID subquery.
            ' ID<>0 gives a WHERE that each fragment's leading And can attach to. For example, the
            ' name "pen" alone gives " And ItemID in (Select ItemID from Items Where ID<>0  And
            ' (ItemName like N'%pen%' or ItemNameEng like N'%pen%'))".
            If frdate <> "" Then
                frdate = " And ItemID in (Select ItemID from Items Where ID<>0 " & frdate & ")"
            End If


            ' "/  /" is the text of an empty date box. The date range is applied only when both
            ' boxes are filled, and it compares DateGr and TimeIN joined as one string.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                frdate &= " And DateGr +' '+ TimeIN  BETWEEN '" & FromDateA & "' AND '" & ToDateA & "'"
            End If

            ' Both item numbers filled gives a BETWEEN range. When only one is filled, the filter
            ' is an equality on that number, so a lone to-number acts the same as a lone
            ' from-number.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                frdate &= " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                frdate &= " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                frdate &= " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            End If
            ' Unit and warehouse filter the detail lines directly, outside the Items subquery.
            If CmbUnit.SelectedValue = "0" Then
            Else
                frdate &= " and  UnitID=" & CmbUnit.SelectedValue & ""
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                frdate &= "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            ' Maps the position of the document-type combo to a FrmValue code, so these positions
            ' must stay in step with the combo's item order. Index 0 adds nothing and shows all
            ' types. Example: index 3 adds "and FrmValue=5".
            If CmbOrderDoc.SelectedIndex = 1 Then
                frdate &= " and  FrmValue=9"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                frdate &= " and  FrmValue=12"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                frdate &= " and  FrmValue=5"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                frdate &= " and  FrmValue=6"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                frdate &= " and  FrmValue=10"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                frdate &= " and  FrmValue=13"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                frdate &= " and  FrmValue=4"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                frdate &= " and  FrmValue=3"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                frdate &= " and  FrmValue=23"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                frdate &= " and  FrmValue=24"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                frdate &= " and  FrmValue=1"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                frdate &= " and  FrmValue=2"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                frdate &= " and  FrmValue=7"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                frdate &= " and  FrmValue=25"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                frdate &= " and  FrmValue=26"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                frdate &= " and  FrmValue=28"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                frdate &= " and  FrmValue=30"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                frdate &= " and  FrmValue=31"
            End If

            ' When checked, keeps only detail lines whose ProductItem is '0'.
            If ChAddJoinItem.Checked = True Then
                frdate &= " and ProductItem='0'"
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The cost center is expanded through LoadTreeCostCenter into an IN list, the same
                ' way groups are expanded.
                ssql3 = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim ssql4 As String = " and CostCenterID  in (" & ssql3 & ") "
                frdate += ssql4
            End If
            ' When checked, drops lines whose WarehouseID is 0.
            If ChKAddSalesInvoice.Checked = True Then
                frdate &= " and WarehouseID<>0"

            End If
            If CmbNameSalesman.SelectedValue <> "0" Then
                frdate &= " and SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            ' Keeps only invoices whose code is among this branch and year's FrmValue 9 or 10
            ' invoices for the chosen PrCuID. The provider block below does the same with FrmValue
            ' 12 and 13.
            If CmbCustomerName.SelectedValue <> "0" Then
                frdate &= " and  dbo.AllInvoices.InvoiceCode In " &
                        "(Select  InvoiceCode from AllInvoices " &
                        "where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) and PrCuID=" &
                    CmbCustomerName.SelectedValue & ")"
            End If
            If CmbProviderName.SelectedValue <> "0" Then
                frdate &= " and  dbo.AllInvoices.InvoiceCode In " &
                        "(Select  InvoiceCode from AllInvoices " &
                        "where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) and PrCuID=" &
                    CmbProviderName.SelectedValue & ")"
            End If

            ' ORDER BY is appended last, so any new filter must be added above this block.
            ' InvoiceID is cast to int so that the sort is numeric.
            If DUOrder.SelectedIndex = 0 Then
                frdate &= " Order by ItemName"
            ElseIf DUOrder.SelectedIndex = 1 Then
                frdate &= " Order by Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                frdate &= " Order by DateGr"
            ElseIf DUOrder.SelectedIndex = 3 Then
                frdate &= " Order by QtyIn "
            ElseIf DUOrder.SelectedIndex = 4 Then
                frdate &= " Order by QtyOut "
            End If


            ' Name and MName choose which language's name columns the subselects return.
            Dim Name As String = ""
            Dim MName As String = ""
            If currentLanguage = "ar-Sa" Then
                Name = "ItemName"
                MName = "MName"
            ElseIf currentLanguage = "en-Us" Then
                Name = "ItemNameEng"
                MName = "MNameEng"
            End If
            ' Joins invoice headers to their detail lines and to the branch table, and skips the
            ' FrmValue codes in the NOT IN list. FrmValue 23 lines are kept only when ProductItem
            ' is nonzero, and 30 and 31 lines only when OfferItem is nonzero. ItemName gets " # "
            ' plus the batch when BatchNo is not empty. InvoiceID is shown as BwCodeID-InvoiceID.
            ' For FrmValue 23, NetDetails is taken from TotalDetails. QtyIn and QtyOut come from
            ' dbo.QuantityIn0rOut with a last argument of 0 or 1, given quantity plus bonus, with
            ' the quantity negated for FrmValue 7.
            Ad = New SqlClient.SqlDataAdapter("SELECT  dbo.AllInvoices.InvoiceCode,dbo.AllInvoicesDetails.UnitID, " &
                        "dbo.AllInvoicesDetails.ItemID," &
                        "Case When  dbo.AllInvoicesDetails.BatchNo ='' then " &
                        "(Select " & Name & "  from Items where Items.ItemID=dbo.AllInvoicesDetails.ItemID)  else " &
                        "(Select " & Name & "  from Items where Items.ItemID=dbo.AllInvoicesDetails.ItemID)" &
                        " +' # '+ dbo.AllInvoicesDetails.BatchNo end as ItemName, dbo.AllInvoices.DateGr, " &
                        "CAST(dbo.BranchsAndWarehouse.BwCodeID AS Nvarchar) + N'-' + CAST(dbo.AllInvoices.InvoiceID AS Nvarchar) as InvoiceID" &
                        ",dbo.DesInvoice(dbo.AllInvoices.FrmValue," & Lang & ") as TypeDes, " &
                        " case When dbo.AllInvoices.FrmValue=23 then  " &
                        " dbo.AllInvoicesDetails.TotalDetails else dbo.AllInvoicesDetails.NetDetails End As NetDetails," &
                        "dbo.AllInvoicesDetails.Price,(Select " & MName & "  from  MainData where " &
                        " MainData.MDCode=dbo.AllInvoicesDetails.UnitID) as Unit, dbo.AllInvoicesDetails.QuantityFull," &
                        "Case when dbo.AllInvoices.FrmValue<>7 then dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue," &
                        "dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) else dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue," &
                        "-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,0) end as QtyIn, " &
                        "case when dbo.AllInvoices.FrmValue<>7 then  dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) else" &
                        " dbo.QuantityIn0rOut(dbo.AllInvoices.FrmValue,-dbo.AllInvoicesDetails.Quantity+dbo.AllInvoicesDetails.QuantityBouns,1) end  as QtyOut," &
                        "dbo.AllInvoices.FrmValue, isnull(dbo.AllInvoicesDetails.ProductItem,0) as ProductItem FROM  dbo.AllInvoices INNER JOIN dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode LEFT OUTER JOIN  " &
                        "dbo.BranchsAndWarehouse ON dbo.AllInvoices.BranchID = dbo.BranchsAndWarehouse.BWCode  where " &
                        " AllInvoices.BranchID=" & BranchID & " And  AllInvoices.FrmValue  not in (8,11,20,21,27,29,36,38) and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and " &
                        " AllInvoices.FinancialID=" & FinancialID & frdate & "", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Empties the previous run's rows, including the summary rows ADDTotal appended, so
            ' Fill does not stack a new result on old output.
            Tb.Clear()

            Ad.Fill(Tb, "ViewMovmentItems")
            ' SumQty must run here, before binding, so that the totals and the grid see the
            ' corrected columns.
            SumQty()

            DGVINVOICE.DataSource = Tb.Tables("ViewMovmentItems")

            SerialNo()
            ADDTotal()

            ' Clears the shared ItemNo that Load reads, so the preset item is used for one opening
            ' only.
            ItemNo = ""
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        PleaseWaitForm.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the last row so the grid scrolls to the summary rows at the
    ''' bottom. Any failure to set the cell is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell =
                    DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count() - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row's 1-based position into the grid column Sr at the moment of the call. Rows
    ''' added later get no number.
    ''' </summary>
    Public Sub SerialNo()
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            r.Cells("Sr").Value = r.Index + 1
        Next
    End Sub
    ''' <summary>
    ''' For FrmValue 25, 26 and 28 lines whose ProductItem is "0", moves the quantity to the other
    ''' column. Example: a 25 line with QtyIn 0 and QtyOut 4 becomes QtyIn 4, QtyOut 0. A 28 line
    ''' with Price 2.5 and QtyIn 4 becomes QtyOut 4, QtyIn 0, and NetDetails is recomputed as
    ''' Round(2.5 × 4, 2) = 10.
    ''' </summary>
    Public Sub SumQty()
        For i = 0 To Tb.Tables("ViewMovmentItems").Rows.Count - 1
            If Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("FrmValue")) = 25 And Tb.Tables("ViewMovmentItems").Rows(i).Item("ProductItem") = "0" Then
                Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyIn") = Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyOut"))
                Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyOut") = 0
            ElseIf Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("FrmValue")) = 26 And Tb.Tables("ViewMovmentItems").Rows(i).Item("ProductItem") = "0" Then
                Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyOut") = Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyIn"))
                Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyIn") = 0
            ElseIf Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("FrmValue")) = 28 And Tb.Tables("ViewMovmentItems").Rows(i).Item("ProductItem") = "0" Then
                Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyOut") = Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyIn"))
                Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyIn") = 0
                Tb.Tables("ViewMovmentItems").Rows(i).Item("NetDetails") = Math.Round(Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("Price")) * Val(Tb.Tables("ViewMovmentItems").Rows(i).Item("QtyOut")), 2)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sums TN × TN1 over the grid rows, skipping rows where TN is DBNull, and rounds to 2 places.
    ''' Paired with QuantityFull, this counts quantities in base units. Example: QtyIn 3 with
    ''' QuantityFull 12 plus QtyIn 5 with QuantityFull 1 gives 41. Because it reads the grid, it
    ''' also sees any rows already appended to Tb.
    ''' </summary>
    Public Function SUMTotalQty(TN As String, TN1 As String)
        Dim Sum As Object = 0
        For Each r1 As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(r1.Cells(TN & "").Value) Then
            Else
                Sum = (Val(r1.Cells(TN & "").Value) * Val(r1.Cells(TN1 & "").Value)) + Val(Sum)
            End If
        Next
        Sum = Math.Round(Sum, 2)
        Return Sum
    End Function
    ''' <summary>
    ''' Uses DataTable.Compute to sum column T over every row of Tb, rounded to 2 places. Returns 0
    ''' when Compute throws, for example for an unknown column name.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends summary rows in the order of the Add calls: a separator, then the total row. When
    ''' the from-number and to-number are filled and equal, it also appends the opening quantity, a
    ''' separator, the remaining balance, a separator, and then the highest, lowest and average
    ''' purchase unit prices. Its frdate rebuilds only the item, group, company, class, number and
    ''' warehouse filters and queries ViewItems directly, so the opening figures ignore dates, units
    ''' and document types.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim qty As String = ""

            Dim Qty1 As String = ""
            Dim ssql3 As String
            Dim frdate As String = ""
            Dim frdate2 As String = ""
            Dim FromDateA As String = ""
            Dim ToDateA As String = ""
            If CmbItemName.Text.Trim <> "" Then
                frdate &= "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                ssql3 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                frdate &= " And MDCodeGroup  in (" & ssql3 & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                ssql3 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                frdate &= " And MDCodeGroup1  in (" & ssql3 & ") "
            End If
            If CmbClass.SelectedValue = 0 Then

            Else
                frdate &= "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""

            End If
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                frdate &= " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                frdate &= " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                frdate &= " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                frdate &= "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                If CmbItemFromNo.Text = CmbItemToNo.Text Then

                    ' Computed before any summary row is added, so SUMTotalQty sees only the
                    ' fetched lines. Remaining = in − out + opening. Example: base-unit in 25, out
                    ' 8 and opening 10 gives 27.
                    qty = Val(SUMTotalQty("QtyIn", "QuantityFull")) -
                         Val(SUMTotalQty("QtyOut", "QuantityFull")) +
                         Val(Clsmain.MaxAccount("Select sum (QuantityIn) from ViewItems where BranchID=" & BranchID & " and TypeItems not in (1,6) " & frdate & ""))


                    ' The average price read here is multiplied by the remaining quantity for the
                    ' Remain row's value. Example: 27 × 4 = 108.
                    Qty1 = Val(Clsmain.MaxAccount("Select PriceAverage from ViewItems where BranchID=" & BranchID & " and TypeItems not in (1,6) " & frdate & ""))

                End If
            End If


            '   '=====================================================
            Dim Mrow As DataRow = Tb.Tables("ViewMovmentItems").NewRow

            ' Separator row. Its zero quantities keep it from changing the grid sums that follow.
            Mrow("DateGr") = "======"
            Mrow("TypeDes") = "============"
            Mrow("ItemName") = "=============="
            Mrow("InvoiceID") = 0
            Mrow("NetDetails") = 0
            Mrow("QuantityFull") = 0
            Mrow("QtyIn") = 0
            Mrow("QtyOut") = 0
            Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)

            Mrow = Tb.Tables("ViewMovmentItems").NewRow
            Mrow("TypeDes") = Clsmain.GetMsg("TotalN")
            ' Totals are in base units because each quantity is weighted by QuantityFull.
            Mrow("QtyIn") = SUMTotalQty("QtyIn", "QuantityFull")
            Mrow("QtyOut") = SUMTotalQty("QtyOut", "QuantityFull")
            ' NetDetails is totalled only when a single document type is chosen. With all types
            ' selected, the cell stays empty.
            If CmbOrderDoc.SelectedIndex <> 0 Then
                Mrow("NetDetails") = SumTotal("NetDetails")
            End If
            Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)


            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then


                If CmbItemFromNo.Text = CmbItemToNo.Text Then


                    ' The date, cost center, salesman, customer and provider filters below feed
                    ' only the price rows, through frdate2.
                    FromDateA = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
                    ToDateA = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)


                    If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                        frdate2 = frdate & " And DateGr +' '+ TimeIN  BETWEEN '" & FromDateA & "' AND '" & ToDateA & "'"
                    End If

                    If CmbCostCenter.SelectedValue = "0" Then
                    Else
                        ssql3 = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                        Dim ssql4 As String = " And CostCenterID  in (" & ssql3 & ") "
                        frdate2 += ssql4
                    End If
                    If CmbNameSalesman.SelectedValue <> "0" Then
                        frdate2 &= " and SalesManCode=" & CmbNameSalesman.SelectedValue & ""
                    End If
                    ' Unlike the main query, which filters by invoice, this narrows to items that
                    ' appear on the chosen customer's FrmValue 9 or 10 invoices. The provider
                    ' block uses 12 and 13.
                    If CmbCustomerName.SelectedValue <> "0" Then
                        frdate2 &= " and  ItemID In " &
                            "(Select ItemID from  AllInvoicesDetails where  InvoiceCode in " &
                            "(Select  InvoiceCode from AllInvoices " &
                            "where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (9,10) and PrCuID=" &
                        CmbCustomerName.SelectedValue & "))"
                    End If
                    If CmbProviderName.SelectedValue <> "0" Then
                        frdate2 &= " and  ItemID In " &
                            "(Select ItemID from  AllInvoicesDetails where  InvoiceCode in " &
                            "(Select  InvoiceCode from AllInvoices " &
                            "where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) and PrCuID=" &
                        CmbProviderName.SelectedValue & "))"
                    End If

                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("TypeDes") = Clsmain.GetMsg("QtyOpen")
                    ' The opening quantity is the sum of QuantityIn in ViewItems for the same
                    ' filter. Its value is QuantityIn × UnitPriceCostOpen summed and rounded.
                    Mrow("QtyIn") = Val(Clsmain.MaxAccount("Select sum (QuantityIn) from ViewItems where BranchID=" & BranchID & " and TypeItems not in (1,6) " & frdate & ""))
                    Mrow("NetDetails") = Math.Round(Val(Clsmain.MaxAccount("Select sum(QuantityIn*UnitPriceCostOpen) from ViewItems where BranchID=" & BranchID & " and TypeItems not in (1,6) " & frdate & "")), 2)
                    Mrow("QtyOut") = 0
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)

                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("DateGr") = "======"
                    Mrow("TypeDes") = "============"
                    Mrow("ItemName") = "=============="
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)

                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("TypeDes") = Clsmain.GetMsg("Remain")
                    Mrow("QtyIn") = Math.Round(Val(qty), 2)
                    Mrow("QtyOut") = 0
                    Mrow("NetDetails") = Math.Round((Val(qty) * Val(Qty1)), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)

                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("DateGr") = "======"
                    Mrow("TypeDes") = "============"
                    Mrow("ItemName") = "=============="
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)
                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("TypeDes") = Clsmain.GetMsg("MaxPricePu")
                    ' Highest unit price over FrmValue 12 lines: NetDetails / (Quantity ×
                    ' QuantityFull), or 0 when the divisor is 0. Example: NetDetails 120, Quantity
                    ' 2, QuantityFull 12 gives 5. The next row uses Min in the same way.
                    Mrow("NetDetails") = Math.Round(Val(Clsmain.MaxAccount("Select Max(case when (Quantity*QuantityFull)=0 then 0 else Round(((NetDetails)/(Quantity*QuantityFull)),2) End) as Price FROM ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FrmValue=12 and FinancialID=" & FinancialID & " " & frdate2 & " ")), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)

                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("TypeDes") = Clsmain.GetMsg("MinPricePu")
                    Mrow("NetDetails") = Math.Round(Val(Clsmain.MaxAccount("Select Min(Case when (Quantity*QuantityFull)=0 then 0 else Round(((NetDetails)/(Quantity*QuantityFull)),2) End) as Price FROM ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FrmValue=12 and FinancialID=" & FinancialID & " " & frdate2 & " ")), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)

                    Mrow = Tb.Tables("ViewMovmentItems").NewRow
                    Mrow("TypeDes") = Clsmain.GetMsg("CostPricePu")
                    ' The average cost comes from the fetched rows through SumNet, not from the
                    ' database.
                    Mrow("NetDetails") = Math.Round(Val(SumNet()), 2)
                    Tb.Tables("ViewMovmentItems").Rows.Add(Mrow)


                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Weighted unit cost = (NetDetails of FrmValue 12 − NetDetails of FrmValue 13) / (QtyIn of 12
    ''' − QtyOut of 13), using the table after SumQty. Example: 12 rows with QtyIn 10 and Net 100,
    ''' and 13 rows with QtyOut 2 and Net 20, give 80 / 8 = 10. A zero divisor returns 0. Quantities
    ''' here are not weighted by QuantityFull.
    ''' </summary>
    Public Function SumNet()
        Try
            Dim i1 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyIn)", "FrmValue=12").ToString), 2)
            Dim i2 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(QtyOut)", "FrmValue=13").ToString), 2)
            Dim i3 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=12").ToString), 2)
            Dim i4 As String = Math.Round(Val(Tb.Tables("ViewMovmentItems").Compute("Sum(NetDetails)", "FrmValue=13").ToString), 2)
            If Val(i1) - Val(i2) = 0 Then
                SumNet = 0
            Else
                SumNet = (Val(i3) - Val(i4)) / (Val(i1) - Val(i2))
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Opens the form that matches the row's FrmValue and passes it the record that GetInvoiceRef
    ''' finds for the displayed branch-prefixed InvoiceID. Rows with no matching FrmValue, including
    ''' the summary rows, open nothing, and any exception is swallowed. Each form goes under the
    ''' same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 9 Then
                Dim frmsaleinvoice As New FrmSalesInvoices
                ' A stored width is applied only when GetSizeWForm returns something other than
                ' "0". Otherwise the form keeps its designed width.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    frmsaleinvoice.Width = Clsmain.GetSizeWForm("Sales")
                End If
                frmsaleinvoice.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                frmsaleinvoice.MdiParent = Me.MdiParent
                frmsaleinvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 10 Then
                Dim frmreturnsaleinvoice As New FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    frmreturnsaleinvoice.Width = Clsmain.GetSizeWForm("Sales")
                End If
                frmreturnsaleinvoice.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                frmreturnsaleinvoice.MdiParent = Me.MdiParent
                frmreturnsaleinvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 12 Then
                Dim Frmpurchaseinvoice As New FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    Frmpurchaseinvoice.Width = Clsmain.GetSizeWForm("Purch")
                End If
                Frmpurchaseinvoice.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frmpurchaseinvoice.MdiParent = Me.MdiParent
                Frmpurchaseinvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 13 Then
                Dim FrmReturnpurchaseinvoice As New FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                    FrmReturnpurchaseinvoice.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                FrmReturnpurchaseinvoice.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmReturnpurchaseinvoice.MdiParent = Me.MdiParent
                FrmReturnpurchaseinvoice.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 5 Then
                Dim TransferBranchesForm As New FrmTransferBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    TransferBranchesForm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                TransferBranchesForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                TransferBranchesForm.MdiParent = Me.MdiParent
                TransferBranchesForm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 6 Then
                Dim ReceivesBranchesForm As New FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    ReceivesBranchesForm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                ReceivesBranchesForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ReceivesBranchesForm.MdiParent = Me.MdiParent
                ReceivesBranchesForm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 3 Then
                Dim SalemanOutStocksForm As New FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    SalemanOutStocksForm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                ' FrmValue 3 passes "1" as the first argument, while 4 passes "0". FrmValue 1 and
                ' 2 both open FrmEditAdjustment and differ only in that argument.
                SalemanOutStocksForm.GetTypeAddj(CStr(1), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                SalemanOutStocksForm.MdiParent = Me.MdiParent
                SalemanOutStocksForm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 4 Then
                Dim SalemanIncomingStocksForm As New FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    SalemanIncomingStocksForm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                SalemanIncomingStocksForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                SalemanIncomingStocksForm.MdiParent = Me.MdiParent
                SalemanIncomingStocksForm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 1 Then
                Dim EditAdjustmentForm As New FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    EditAdjustmentForm.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                EditAdjustmentForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                EditAdjustmentForm.MdiParent = Me.MdiParent
                EditAdjustmentForm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 2 Then
                Dim EditAdjustmentForm As New FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    EditAdjustmentForm.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                EditAdjustmentForm.GetTypeAddj(CStr(1), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                EditAdjustmentForm.MdiParent = Me.MdiParent
                EditAdjustmentForm.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 7 Then
                Dim InventoryStocksForm As New FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    InventoryStocksForm.Width = Clsmain.GetSizeWForm("Dif")
                End If
                InventoryStocksForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                InventoryStocksForm.MdiParent = Me.MdiParent
                InventoryStocksForm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 30 Then
                Dim InvoiceJobOrderForm As New FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    InvoiceJobOrderForm.Width = Clsmain.GetSizeWForm("Book")
                End If
                InvoiceJobOrderForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                InvoiceJobOrderForm.MdiParent = Me.MdiParent
                InvoiceJobOrderForm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString = 31 Then
                Dim ReturnInvoiceJobOrderForm As New FrmReturnInvoiceJobOrder
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    ReturnInvoiceJobOrderForm.Width = Clsmain.GetSizeWForm("RBook")
                End If
                ReturnInvoiceJobOrderForm.GetTypeAddj(CStr(0), Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                ReturnInvoiceJobOrderForm.MdiParent = Me.MdiParent
                ReturnInvoiceJobOrderForm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Sets the defaults before any data loads: the from-date from setting "D", and index 0 for
    ''' both the document type (all) and the sort. Combos are filled before ItemNo is applied, and
    ''' the grid itself is filled later in Shown.
    ''' </summary>
    Private Sub FrmMovementItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbOrderDoc.SelectedIndex = 0

        DUOrder.SelectedIndex = 0
        FillComboBoxes()
        If ItemNo = "" Then
        Else
            CmbItemFromNo.Text = ItemNo

            If currentLanguage = "ar-Sa" Then
                ' Looks up the item name in the column for the current language, so the name box
                ' matches the preset number.
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemFromNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemFromNo.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language when the name box gets focus.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Another form calls this before showing this one, to preset an item through the shared ItemNo
    ''' that Load reads. No value is returned.
    ''' </summary>
    Public Function GetItem(ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' Each combo is filled from a code, Arabic name, English name query through filldataset, all
    ''' sharing one DataSet, and then set to 0 to mean "all". Customers and providers are separated
    ''' by FrmValueCust 0 and 1.
    ''' </summary>
    Sub FillComboBoxes()
        Dim ssql As String
        Dim Tbl As New DataSet

        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, Tbl, ssql, "1")
        CmbUnit.SelectedValue = 0

        ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tbl, ssql, "1")
        CmbClass.SelectedValue = 0

        ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tbl, ssql, "1")
        CmbGroups.SelectedValue = 0


        ssql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Tbl, ssql, "1")
        CmbCustomerName.SelectedValue = 0

        ssql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, Tbl, ssql, "1")
        CmbProviderName.SelectedValue = 0

        ssql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tbl, ssql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' A nonzero SalesmanPosID locks the filter to that salesman. CostCenterPosID does the same
        ' for the cost center below.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""

        Clsmain.filldataset(CmbCostCenter, Tbl, ssql, "2")
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        ssql = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, Tbl, ssql, "1")
        CmbWarehouse.SelectedValue = 0


        ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tbl, ssql, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Item numbers are always typed with the English layout.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The Ctrl key opens FrmSearchData in mode "4". NOR returns the item number, and NAMER, in the
    ''' next handler, returns the name. The returned value is copied without checking whether the
    ''' dialog was cancelled.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim ItemDialog As New FrmSearchData
                ItemDialog.Frm = "4"
                ItemDialog.ShowDialog()
                CmbItemFromNo.Text = ItemDialog.NOR
                ItemDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim ItemDialog As New FrmSearchData
                ItemDialog.Frm = "4"
                ItemDialog.ShowDialog()
                CmbItemName.Text = ItemDialog.NAMER
                ItemDialog.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Mode "10" searches groups. A returned NOR of "0" leaves the current selection untouched, and
    ''' the handlers below follow the same pattern with their own modes.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "10"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbGroups.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "11"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbClass.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub


    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "13"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbCompany.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "14"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "20"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbProviderName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "21"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbProviderName.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "26"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = GroupDialog.NOR
                End If
                GroupDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim GroupDialog As New FrmSearchData
                GroupDialog.Frm = "1"
                GroupDialog.ShowDialog()
                If GroupDialog.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = GroupDialog.NOR

                End If
                ' Returns focus to the cost center combo after the dialog closes.
                CmbCostCenter.Focus()
                GroupDialog.Dispose()
        End Select
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Sends the current Tb, summary rows included, to a report file chosen by language. The header
    ''' text carries the date range. It prints what the last refresh produced, not the filters as
    ''' they stand now.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim FromDateA As String = ""
            Dim ToDateA As String = ""

            FromDateA = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
            ToDateA = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)

            Dim RptFileName As String = ""
            Dim TextR As String = ""
            If currentLanguage = "ar-Sa" Then
                RptFileName = Application.StartupPath() & "\MovementItems.rpt"
                TextR = " تقرير حركة صنف / أصناف" & " من تاريخ : " & FromDateA & " إلى تاريخ : " & ToDateA & ""
            ElseIf currentLanguage = "en-Us" Then
                RptFileName = Application.StartupPath() & "\MovementItemsEng.rpt"
                TextR = " Report Of Movement Item \ Items" & " From Date : " & FromDateA & " To Date : " & ToDateA & ""
            End If

            Dim cls As New Reports.ClsReport
            cls.SetvaluesForReport("", Tb, RptFileName, "ViewMovmentItems")
            Dim Rpt As New Reports.FrmMainReport 'declare an instance 
            Rpt.GetValue(2, TextR, "", "", "")
            Rpt.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' F7 refreshes and F4 prints, each only while its button is enabled. Esc closes the form. No
    ''' return value is set, so the function returns False and the base handler is not called.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.F7) Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else
                Exit Function
            End If
        End If
        'Print
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If

        If (keyData = Keys.Escape) Then
            Close()
        End If

    End Function

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Fills the grid once on opening, after Load has set every combo to its default.
    ''' </summary>
    Private Sub FrmMovementItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridAccount()
    End Sub

    ''' <summary>
    ''' Same search as for the from-number, writing the returned NOR into the to-number box.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim ItemDialog As New FrmSearchData
                ItemDialog.Frm = "4"
                ItemDialog.ShowDialog()
                CmbItemToNo.Text = ItemDialog.NOR
                ItemDialog.Dispose()
        End Select
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
End Class
