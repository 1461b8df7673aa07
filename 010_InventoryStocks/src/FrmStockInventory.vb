' Builds an inventory movement report for each item and branch. For a chosen date range it shows
' an opening quantity, incoming and outgoing quantities and amounts, a closing balance, and that
' balance's value at a chosen price. FillGridAccount drives each run: FillAllItems first clears
' the shared DataSet Tb and loads invoice movements inside and before the range, then an item
' query fills EViewMovementItems. SumQty then folds the movement tables into each row, the balance
' filter drops rows, and ADDTotal appends a separator and a totals row to the bound table. The
' same filter controls feed both query builders and AddFilterParameters, so their mappings must
' stay in step. Tb is also what BTNPRINTED passes to the report, and CostHide, read from the
' user's permission string when the form is shown, decides whether cost columns are masked.
Imports Classes
Imports Reports
Imports System.Data.SqlClient

Public Class FrmStockInventory
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by every query of one run: it holds ViewAllInvoiceItems (movements in the range),
    ''' ViewAllInvoiceItemsOld (movements before the range) and EViewMovementItems (the grid and
    ''' report rows). It is never replaced, only cleared in FillAllItems, so each run starts from
    ''' empty tables.
    ''' </summary>
    Dim Tb As New DataSet

    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' True means the user may see cost prices. It stays True until the Shown handler reads the
    ''' permission, and DGVINVOICE_CellFormatting masks cost columns only when it is False.
    ''' </summary>
    Dim CostHide As Boolean = True

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    'Check User Permission to show his price list
    Private Sub SetThisFormPermissions()
        Dim perm As New ClsPermissions
        ' Takes the HasPermission result for permission number 344 on PermissionString, which the
        ' Shown handler loads just before calling this.
        Me.CostHide = perm.HasPermission(PermissionString, 344)
    End Sub
    ''' <summary>
    ''' Every query in this form uses the same five named parameters, so all five are added each
    ''' time, even when the SQL text lacks the item placeholders. The two dates are referenced only
    ''' by the FillAllItems queries.
    ''' </summary>
    Private Sub AddFilterParameters(ByVal Command As SqlCommand)
        Command.Parameters.AddWithValue("@DateFrom", DTFrom.Text & "")
        Command.Parameters.AddWithValue("@DateTo", DTTo.Text & "")
        Command.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text & "")
        Command.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text & "")
        Command.Parameters.AddWithValue("@ItemName", CmbItemName.Text & "")
    End Sub
    ''' <summary>
    ''' Runs one full report refresh. FillAllItems must come first because it clears Tb; filling
    ''' EViewMovementItems before it would have those rows wiped. An exception skips the rest of the
    ''' steps up to binding and totals, and the wait form is closed in either case.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim FilterData As String = ""
        Dim Order As String = ""
        Dim fields As String = ""

        Dim Treestr As String

        Dim Frmh As New FrmPleaseWait
        Frmh.Show()
        ' Lets the wait form paint before the blocking queries start.
        System.Windows.Forms.Application.DoEvents()

        Try

            FillAllItems()
            ' A selected value of "0" is the All entry, so no condition is added. Each fragment
            ' starts with And because the base query carries a placeholder condition.
            If Me.CmbWarehouse.SelectedValue = "0" Then 'Change value from All selection to 0
            Else
                FilterData = FilterData & " And WarehouseID=" & Me.CmbWarehouse.SelectedValue & ""
            End If

            If Me.CmbBranchName.SelectedValue = "0" Then
            Else
                FilterData = FilterData & " And BranchID=" & Me.CmbBranchName.SelectedValue & ""
            End If

            If Me.CmbGroups.SelectedValue = "0" Then
            Else
                ' The list LoadTreeGroup returns is placed inside IN (...), so an item matches if
                ' its group code is any entry of that list.
                Treestr = Clsmain.LoadTreeGroup(Me.CmbGroups.SelectedValue, "", 2)
                FilterData = FilterData & " And MDCodeGroup  in (" & Treestr & ") "
            End If

            If Me.CmbCompany.SelectedValue = "0" Then
            Else
                Treestr = Clsmain.LoadTreeGroup(Me.CmbCompany.SelectedValue, "", 6)
                FilterData = FilterData & " And MDCodeGroup1  in (" & Treestr & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                FilterData = FilterData & "  And MDCodeGroup2=" & Me.CmbClass.SelectedValue & ""
            End If


            ' Item number range: with both ends the filter uses BETWEEN, with a single end it
            ' matches that one item exactly, and two blanks add no condition. For example,
            ' From=100 with To blank gives ItemID = @ItemFrom.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                FilterData = FilterData & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                FilterData = FilterData & " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                FilterData = FilterData & " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The typed text is matched as a substring of either the Arabic or the English
                ' name, whatever the interface language.
                FilterData = FilterData & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If


            ' Index 0 of the status box means both states; indexes 1 and 2 map to StatsItems 0 and
            ' 1.
            If CmbStats.SelectedIndex = 1 Then
                FilterData = FilterData & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                FilterData = FilterData & "  And StatsItems = 1"
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                ' The type box lists All first, so the stored type is the index minus one. Index 1
                ' filters TypeItems=0 and index 3 filters TypeItems=2.
                FilterData = FilterData & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Each document-type index maps to one FrmValue code and keeps only items that appear
            ' on such documents in the current FinancialID. FillAllItems uses the same
            ' index-to-code table for the movement rows, so the two must change together.
            If CmbOrderDoc.SelectedIndex = 1 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=9  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=12  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=5  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 4 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=6  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 5 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=10  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 6 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=13  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 7 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=4  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 8 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=3  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 9 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=23  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 10 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=24  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 11 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=1  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 12 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=2  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 13 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=7  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 14 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=25  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 15 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=26  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 16 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=28  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 17 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=30  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 18 Then
                FilterData = FilterData & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue=31  and FinancialID=" & FinancialID & "))"
            End If

            ' The chosen column is read below as Max(...) under the fixed alias PriceAverage. The
            ' grid, the totals and the masking in CellFormatting therefore always refer to
            ' PriceAverage, whichever price is picked. Index 2 is the default set in Load.
            If CmbPrice.SelectedIndex = 0 Then
                fields = "PriceSales"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                fields = "PriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                fields = "PriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                fields = "MinPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                fields = "WholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                fields = "UnitPriceCostOpen"
            End If

            ' Name ordering follows the interface language. With any language other than the two
            ' checked, Order stays empty and no Order by clause is added.
            If CmbOrder.SelectedIndex = 0 Then
                Order = "Order by ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If (currentLanguage = "ar-Sa") Then
                    Order = "Order by ItemName"
                ElseIf (currentLanguage = "en-Us") Then
                    Order = "Order by ItemNameEng"
                End If


            ElseIf CmbOrder.SelectedIndex = 2 Then
                Order = "Order by Groups"
            End If

            Dim Myitemname As String = ""
            Dim Mygroupname As String = ""
            Dim Myunitname As String = ""

            ' Picks the language-specific column names; they are aliased back to ItemName, Units
            ' and Groups, so grid and report columns keep one set of names.
            If currentLanguage = "ar-Sa" Then
                Myitemname = "ItemName"
                Mygroupname = "Groups"
                Myunitname = "Units"
            ElseIf currentLanguage = "en-Us" Then
                Myitemname = "ItemNameEng"
                Mygroupname = "GroupsEng"
                Myunitname = "UnitsEng"
            End If

            Dim conn As SqlConnection = New SqlConnection
            Dim Adapter As SqlDataAdapter
            Dim command As SqlCommand = New SqlCommand

            conn.ConnectionString = SqlConstring
            conn.Open()
            command = conn.CreateCommand()
            command.CommandType = CommandType.Text
            ' Returns one row per item and branch. The condition BranchID <> '' lets every filter
            ' fragment start with And. OtyO starts as the summed QuantityIn from ViewItems, while
            ' QtyIn, InAmount, QtyOut, OutAmount, QtyC and Total are 0.00 placeholders that SumQty
            ' overwrites. BranchID is aliased BranchIDR, the name SumQty uses to match movement
            ' rows.
            command.CommandText = "Select BranchID as BranchIDR,ItemID," & Myitemname & " as ItemName," & Myunitname & " As Units," & Mygroupname & " As Groups,Sum(QuantityIn) as OtyO,0.00 as QtyIn,0.00 as InAmount,0.00 as QtyOut,0.00 as OutAmount,0.00 as QtyC,Max(" & fields & ") as PriceAverage,0.00 as Total from ViewItems where  BranchID <>'' " & FilterData & " Group By ItemID," & Myitemname & "," & Mygroupname & "," & Myunitname & ",BranchID " & Order
            AddFilterParameters(command)
            ' The adapter is built from the text and then given the command object itself, so the
            ' parameters added above travel with the query.
            Adapter = New SqlDataAdapter(command.CommandText, conn)
            Adapter.SelectCommand = command
            ' Tb was cleared in FillAllItems, so this fill starts from an empty
            ' EViewMovementItems.
            Adapter.Fill(Tb, "EViewMovementItems")

            SumQty()

            ' Balance filter on the closing quantity: index 1 keeps QtyC > 0, 2 keeps QtyC < 0, 3
            ' keeps QtyC = 0, 4 keeps QtyC <> 0, and 0 keeps all rows. Deleting by index inside
            ' the loop works because rows that came from Fill are only marked Deleted and keep
            ' their positions. AcceptChanges then removes them all at once.
            If CmbQtyBalance.SelectedIndex = 1 Then
                For I As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(I)("QtyC") > 0 Then

                    Else
                        Tb.Tables("EViewMovementItems").Rows(I).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("EViewMovementItems").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                For I As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(I)("QtyC") < 0 Then

                    Else
                        Tb.Tables("EViewMovementItems").Rows(I).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("EViewMovementItems").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                For I As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(I)("QtyC") = 0 Then

                    Else
                        Tb.Tables("EViewMovementItems").Rows(I).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("EViewMovementItems").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 4 Then
                For I As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(I)("QtyC") <> 0 Then

                    Else
                        Tb.Tables("EViewMovementItems").Rows(I).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("EViewMovementItems").AcceptChanges()
            End If
            ' Bound after filtering. The totals are appended afterwards to this same table, so
            ' they show as the last grid rows.
            DGVINVOICE.DataSource = Tb.Tables("EViewMovementItems")
            conn.Close()

            ADDTotal()
            ' Runs after ADDTotal, so the current cell lands on the totals row.
            Me.MoveRow()

        Catch ex As Exception

        End Try

        Clsmain.DBOperation()

        Frmh.Close()
    End Sub

    ''' <summary>
    ''' Loads the two movement tables that SumQty reads. FilterData holds conditions on the invoice
    ''' view itself: document type, branch and warehouse. FilterData2 holds item attributes and is
    ''' wrapped in a subquery on Items, so those attributes are checked against the item rows. No
    ''' value is returned; only its effect on Tb is used.
    ''' </summary>
    Public Function FillAllItems()

        Dim FilterData As String = ""
        ' Same index-to-FrmValue table as in FillGridAccount, here applied directly to the
        ' movement rows.
        If CmbOrderDoc.SelectedIndex = 1 Then
            FilterData = FilterData & " And FrmValue=9"
        ElseIf CmbOrderDoc.SelectedIndex = 2 Then
            FilterData = FilterData & " And FrmValue=12"
        ElseIf CmbOrderDoc.SelectedIndex = 3 Then
            FilterData = FilterData & " And FrmValue=5"
        ElseIf CmbOrderDoc.SelectedIndex = 4 Then
            FilterData = FilterData & " And FrmValue=6"
        ElseIf CmbOrderDoc.SelectedIndex = 5 Then
            FilterData = FilterData & " And FrmValue=10"
        ElseIf CmbOrderDoc.SelectedIndex = 6 Then
            FilterData = FilterData & " And FrmValue=13"
        ElseIf CmbOrderDoc.SelectedIndex = 7 Then
            FilterData = FilterData & " And FrmValue=4"
        ElseIf CmbOrderDoc.SelectedIndex = 8 Then
            FilterData = FilterData & " And FrmValue=3"
        ElseIf CmbOrderDoc.SelectedIndex = 9 Then
            FilterData = FilterData & " And FrmValue=23"
        ElseIf CmbOrderDoc.SelectedIndex = 10 Then
            FilterData = FilterData & " And FrmValue=24"
        ElseIf CmbOrderDoc.SelectedIndex = 11 Then
            FilterData = FilterData & " And FrmValue=1"
        ElseIf CmbOrderDoc.SelectedIndex = 12 Then
            FilterData = FilterData & " And FrmValue=2"
        ElseIf CmbOrderDoc.SelectedIndex = 13 Then
            FilterData = FilterData & " And FrmValue=7"
        ElseIf CmbOrderDoc.SelectedIndex = 14 Then
            FilterData = FilterData & " And FrmValue=25"
        ElseIf CmbOrderDoc.SelectedIndex = 15 Then
            FilterData = FilterData & " And FrmValue=26"
        ElseIf CmbOrderDoc.SelectedIndex = 16 Then
            FilterData = FilterData & " And FrmValue=28"
        ElseIf CmbOrderDoc.SelectedIndex = 17 Then
            FilterData = FilterData & " And FrmValue=30"
        ElseIf CmbOrderDoc.SelectedIndex = 18 Then
            FilterData = FilterData & " And FrmValue=31"
        End If

        If Me.CmbBranchName.SelectedValue = "0" Then
        Else : FilterData = FilterData & "  And BranchID=" & Me.CmbBranchName.SelectedValue & ""
        End If
        If Me.CmbWarehouse.SelectedValue = "0" Then
        Else : FilterData = FilterData & "  And WareHouseID=" & Me.CmbWarehouse.SelectedValue & ""
        End If


        ' When checked, movement rows with WarehouseID 0 are left out.
        If Me.ChKAddSalesInvoice.Checked = True Then
            FilterData = FilterData + " And WarehouseID<>0"
        End If

        Dim FilterData2 As String = ""
        Dim Treestr As String
        If Me.CmbGroups.SelectedValue = "0" Then
        Else
            Treestr = Clsmain.LoadTreeGroup(Me.CmbGroups.SelectedValue, "", 2)
            FilterData2 = FilterData2 & " And MDCodeGroup  in (" & Treestr & ") "
        End If

        If Me.CmbCompany.SelectedValue = "0" Then
        Else
            Treestr = Clsmain.LoadTreeGroup(Me.CmbCompany.SelectedValue, "", 6)
            FilterData2 = FilterData2 & " And MDCodeGroup1  in (" & Treestr & ") "
        End If

        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            FilterData2 = FilterData2 & " And ItemID Between @ItemFrom and @ItemTo"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            FilterData2 = FilterData2 & " And ItemID = @ItemFrom"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            FilterData2 = FilterData2 & " And ItemID = @ItemTo"
        End If
        If CmbItemName.Text.Trim <> "" Then
            FilterData2 = FilterData2 & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
        End If
        If CmbType.SelectedIndex = 0 Then
        Else
            FilterData2 = FilterData2 & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If

        If CmbClass.SelectedValue = 0 Then
        Else
            FilterData2 = FilterData2 & "  And MDCodeGroup2=" & Me.CmbClass.SelectedValue & ""
        End If

        If CmbStats.SelectedIndex = 1 Then
            FilterData2 = FilterData2 & "  And StatsItems = 0"
        ElseIf CmbStats.SelectedIndex = 2 Then
            FilterData2 = FilterData2 & "  And StatsItems = 1"
        End If


        ' ID <> 0 is a placeholder condition, so each fragment in FilterData2 can begin with And.
        If FilterData2 <> "" Then
            FilterData = FilterData & " And ItemID in (Select ItemID from Items where ID <>0 " & FilterData2 & ")"
        End If


        ' Movements inside the range, grouped by item, document code, ProductItem, OfferItem and
        ' branch, so the CASE tests see one FrmValue and ProductItem per group. Quantities are
        ' (Quantity + QuantityBouns) * QuantityFull. Codes 25, 26 and 28 sit in both lists, and
        ' ProductItem decides the side: for 26 and 28 a non-zero value counts in and zero counts
        ' out; for 25 it is the reverse. Code 7 goes only to the signed QtyStock and NetStock,
        ' which SumQty splits by sign. Code 23 appears in the outgoing quantity list but not in
        ' the outgoing amount list.
        Ad = New SqlDataAdapter("Select BranchID,ItemID,Case When FrmValue In (1,3,6,10,12,24,25,26,28,30) And (FrmValue<>28 Or isnull(ProductItem,0)<>'0') And (FrmValue<>26 OR isnull(ProductItem,0)<>'0') And (FrmValue<>25 OR isnull(ProductItem,0)='0') then Sum((Quantity+QuantityBouns)*QuantityFull) else 0 End as QtyIn,Sum(Case When FrmValue=7 Then QuantityBouns-Quantity else 0 End) as QtyStock,Sum(Case When FrmValue=7 Then  NetDetails else 0 End) as NetStock,Case When FrmValue in (2,4,5,9,13,23,25,26,28,31) And (FrmValue<>28 OR isnull(ProductItem,0)='0') And (FrmValue<>26 OR isnull(ProductItem,0)='0') And (FrmValue<>25 OR isnull(ProductItem,0)<>'0') then Sum((Quantity+QuantityBouns)*QuantityFull) else 0 End as QtyOut,Case When FrmValue in (1,3,6,10,12,24,25,26,28,30) And (FrmValue<>28 OR isnull(ProductItem,0)<>'0') And (FrmValue<>26 OR isnull(ProductItem,0)<>'0') And (FrmValue<>25 OR isnull(ProductItem,0)='0') then Sum(NetDetails) else 0 End as InAmount,Case When FrmValue in (2,4,5,9,13,25,26,28,31) And (FrmValue<>28 OR isnull(ProductItem,0)='0') And (FrmValue<>26 OR isnull(ProductItem,0)='0') And (FrmValue<>25 OR isnull(ProductItem,0)<>'0') then Sum(NetDetails) else 0 End as OutAmount from ViewAllInvoice_InvoiceDetails where  FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31) And (FrmValue<>23 OR isnull(ProductItem,0)<>'0') And (FrmValue<>30 OR isnull(OfferItem,0)<>'0') And (FrmValue<>31 OR isnull(OfferItem,0)<>'0') And DateGr  BETWEEN @DateFrom AND @DateTo" & _
FilterData & " Group By ItemID,FrmValue,ProductItem,OfferItem,BranchID", SqlConstring)
        AddFilterParameters(Ad.SelectCommand)
        cmd = New SqlCommandBuilder(Ad)
        ' Clears the rows of every table in Tb, including EViewMovementItems from the previous
        ' run, before both fills.
        Tb.Clear()
        Ad.Fill(Tb, "ViewAllInvoiceItems")

        ' Same columns for movements dated before @DateFrom, which feed the opening quantity. Item
        ' types 1 and 6 are excluded here but not in the range query.
        Ad = New SqlDataAdapter("Select BranchID,ItemID,Case When FrmValue in (1,3,6,10,12,24,25,26,28,30) And (FrmValue<>28 OR isnull(ProductItem,0)<>'0') And (FrmValue<>26 OR isnull(ProductItem,0)<>'0') And (FrmValue<>25 OR isnull(ProductItem,0)='0') then Sum((Quantity+QuantityBouns)*QuantityFull) else 0 End as QtyIn,Sum(Case When FrmValue=7 Then QuantityBouns-Quantity else 0 End) as QtyStock,Sum(Case When FrmValue=7 Then  NetDetails else 0 End) as NetStock,Case When FrmValue in (2,4,5,9,13,23,25,26,28,31) And (FrmValue<>28 OR isnull(ProductItem,0)='0') And (FrmValue<>26 OR isnull(ProductItem,0)='0') And (FrmValue<>25 OR isnull(ProductItem,0)<>'0') then Sum((Quantity+QuantityBouns)*QuantityFull) else 0 End as QtyOut,Case When FrmValue in (1,3,6,10,12,24,25,26,28,30) And (FrmValue<>28 OR isnull(ProductItem,0)<>'0') And (FrmValue<>26 OR isnull(ProductItem,0)<>'0') And (FrmValue<>25 OR isnull(ProductItem,0)='0') then Sum(NetDetails) else 0 End as InAmount,Case When FrmValue in (2,4,5,9,13,25,26,28,31) And (FrmValue<>28 OR isnull(ProductItem,0)='0') And (FrmValue<>26 OR isnull(ProductItem,0)='0') And (FrmValue<>25 OR isnull(ProductItem,0)<>'0') then Sum(NetDetails) else 0 End as OutAmount from ViewAllInvoice_InvoiceDetails where  FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31) And (FrmValue<>23 OR isnull(ProductItem,0)<>'0') And (FrmValue<>30 OR isnull(OfferItem,0)<>'0') And (FrmValue<>31 OR isnull(OfferItem,0)<>'0') And DateGr<@DateFrom And TypeItems not in (1,6)" & _
FilterData & " Group By ItemID,FrmValue,ProductItem,OfferItem,BranchID", SqlConstring)
        AddFilterParameters(Ad.SelectCommand)
        cmd = New SqlCommandBuilder(Ad)
        Ad.Fill(Tb, "ViewAllInvoiceItemsOld")


    End Function
    ''' <summary>
    ''' Moves the current cell to the last row, which scrolls the grid to the bottom. Any error here
    ''' is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try

            If DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE("ItemID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the computed columns of each item row from the two movement tables, matched on ItemID
    ''' and BranchIDR. A Compute SUM over no matching rows gives DBNull, whose text is empty, and
    ''' Val of that is 0, so items without movements get zeros. A failure on one row leaves that
    ''' row's remaining columns unchanged, and the loop continues. Example: OtyO 10, earlier QtyIn
    ''' 5, QtyStock -2 and QtyOut 3 give an opening of 10. Range QtyIn 8, stock rows +4 and -1, and
    ''' QtyOut 6 give QtyIn 12, QtyOut 7 and QtyC 15; at price 4.5, Total is 67.5.
    ''' </summary>
    Sub SumQty()
        For I As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1

            Try
                ' Opening quantity: the ViewItems quantity plus earlier incoming and signed stock
                ' quantities, minus earlier outgoing.
                Tb.Tables("EViewMovementItems").Rows(I)("OtyO") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(I)("OtyO")) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyIn)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyStock)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString) - Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyOut)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString), 2)
                ' Only positive stock quantities in the range are added to incoming.
                Tb.Tables("EViewMovementItems").Rows(I)("QtyIn") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyIn)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyStock)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "  And QtyStock>0").ToString), 2)
                ' Negative stock quantities are negated and added to outgoing, so QtyOut stays a
                ' positive figure.
                Tb.Tables("EViewMovementItems").Rows(I)("QtyOut") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyOut)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("-1*SUM(QtyStock)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & " And QtyStock<0").ToString), 2)
                ' Amounts follow the same split as quantities, using the sign of NetStock.
                Tb.Tables("EViewMovementItems").Rows(I)("InAmount") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(InAmount)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(NetStock)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & " And NetStock>0").ToString), 2)
                Tb.Tables("EViewMovementItems").Rows(I)("OutAmount") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(OutAmount)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & "").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("-1*SUM(NetStock)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(I)("ItemID").ToString & "' And BranchID=" & Tb.Tables("EViewMovementItems").Rows(I)("BranchIDR").ToString & " And NetStock<0").ToString), 2)
                ' Closing balance, which the balance filter in FillGridAccount tests.
                Tb.Tables("EViewMovementItems").Rows(I)("QtyC") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(I)("OtyO")) + Val(Tb.Tables("EViewMovementItems").Rows(I)("QtyIn")) - Val(Tb.Tables("EViewMovementItems").Rows(I)("QtyOut")), 2)
                Tb.Tables("EViewMovementItems").Rows(I)("Total") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(I)("PriceAverage")) * Val(Tb.Tables("EViewMovementItems").Rows(I)("QtyC")), 2)

            Catch ex As Exception

            End Try
        Next I
    End Sub
    ''' <summary>
    ''' Sums a column over all rows currently in EViewMovementItems and rounds to two places; any
    ''' failure returns 0. ADDTotal calls it before the totals row is added, so that row is not
    ''' counted in its own sums, while the separator row adds only zeros.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("EViewMovementItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try


    End Function

    ''' <summary>
    ''' Appends two rows: a separator of equals signs with zero values, then a totals row. The
    ''' totals row's ItemID is empty, so DGVINVOICE_CellDoubleClick ignores it, and its PriceAverage
    ''' is left unset. Both rows live in Tb, so they also reach the printed report.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim MyRow As DataRow = Tb.Tables("EViewMovementItems").NewRow
            MyRow("ItemID") = "====="
            MyRow("ItemName") = "======="
            MyRow("QtyIn") = 0
            MyRow("QtyOut") = 0
            MyRow("PriceAverage") = 0
            MyRow("OtyO") = 0
            MyRow("QtyC") = 0

            MyRow("InAmount") = 0
            MyRow("OutAmount") = 0
            MyRow("Total") = 0

            Tb.Tables("EViewMovementItems").Rows.Add(MyRow)

            MyRow = Tb.Tables("EViewMovementItems").NewRow
            MyRow("ItemID") = ""
            MyRow("ItemName") = Clsmain.GetMsg("TotalN")
            MyRow("OtyO") = SumTotal("OtyO")
            MyRow("QtyOut") = SumTotal("QtyOut")
            MyRow("QtyIn") = SumTotal("QtyIn")

            MyRow("InAmount") = SumTotal("InAmount")
            MyRow("OutAmount") = SumTotal("OutAmount")
            MyRow("QtyC") = SumTotal("QtyC")
            MyRow("Total") = SumTotal("Total")
            Tb.Tables("EViewMovementItems").Rows.Add(MyRow)


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Both item number boxes switch the keyboard to English while they have focus.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog with code 4 and copies the returned NOR into the From
    ''' box. On Error Resume Next skips any failing statement and continues with the next one.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "4"
                FRMSRCH.ShowDialog()

                Me.CmbItemFromNo.Text = FRMSRCH.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same lookup for the upper bound of the item range.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "4"
                FRMSRCH.ShowDialog()
                Me.CmbItemToNo.Text = FRMSRCH.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same dialog, but here the returned NAMER is copied, which feeds the substring name filter.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "4"
                FRMSRCH.ShowDialog()

                Me.CmbItemName.Text = FRMSRCH.NAMER

        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the search dialog with code 10. A returned NOR of "0" is treated as no choice, so
    ''' the current selection is kept.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "10"
                FRMSRCH.ShowDialog()

                If FRMSRCH.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = FRMSRCH.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same pattern as the group lookup, using search code 11 for this box.
    ''' </summary>
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "11"
                FRMSRCH.ShowDialog()

                If FRMSRCH.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = FRMSRCH.NOR
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Same pattern, using search code 13.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "13"
                FRMSRCH.ShowDialog()

                If FRMSRCH.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = FRMSRCH.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern, using search code 14.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "14"
                FRMSRCH.ShowDialog()

                If FRMSRCH.NOR <> "0" Then
                    Me.CmbWarehouse.SelectedValue = FRMSRCH.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern, using search code 16. Setting SelectedValue in code does not raise
    ''' SelectionChangeCommitted, so the warehouse list is not rebuilt by this lookup.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim FRMSRCH As New BasicData.FrmSearchData
                FRMSRCH.Frm = "16"
                FRMSRCH.ShowDialog()


                If FRMSRCH.NOR <> "0" Then
                    Me.CmbBranchName.SelectedValue = FRMSRCH.NOR
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Sets the default choices before the lists are filled: the start date from stored setting D,
    ''' price index 2 (PriceAverage), all balances, order by name, and all document types, item
    ''' types and states. Permissions and the first report wait for Shown.
    ''' </summary>
    Private Sub FrmStockInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DTFrom.Text = Clsmain.GetSetting("D")
        CmbPrice.SelectedIndex = 2
        CmbQtyBalance.SelectedIndex = 0
        Me.CmbOrder.SelectedIndex = 1
        Me.CmbOrderDoc.SelectedIndex = 0
        Me.CmbType.SelectedIndex = 0
        Me.CmbStats.SelectedIndex = 0


        FillComboBoxes()

    End Sub

    ''' <summary>
    ''' The name box follows the interface language so typing matches the names in that language,
    ''' although the filter searches both name columns.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Fills the lookup boxes. Each starts on 0, the All value that the filters check, except the
    ''' branch list, which starts on the shared BranchID.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(Me.CmbItemFromNo, Me.CmbItemToNo, Me.CmbItemName, "")
        Dim Ds1 As DataSet
        Dim Ds2 As DataSet
        Dim Ds3 As DataSet
        Dim Ds4 As DataSet
        Dim MySQL As String

        Ds1 = New DataSet
        MySQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(Me.CmbBranchName, Ds1, MySQL, "1")
        Me.CmbBranchName.SelectedValue = BranchID

        Ds2 = New DataSet
        MySQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(Me.CmbGroups, Ds2, MySQL, "1")
        Me.CmbGroups.SelectedValue = 0

        Ds3 = New DataSet
        MySQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(Me.CmbCompany, Ds3, MySQL, "1")
        Me.CmbCompany.SelectedValue = 0

        Ds4 = New DataSet
        MySQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(Me.CmbClass, Ds2, MySQL, "1")
        Me.CmbClass.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: Enter moves focus as Tab would, F4 prints and F7 refreshes only while
    ''' their buttons are enabled, and Escape closes the form. The function returns its default
    ''' False, so these keys are not marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")

        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint1.Enabled Then
                Me.BTNPRINTED()
            End If
        End If
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled Then
                Me.FillGridAccount()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub BtnPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint1.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Runs only when the grid has rows. The report file and heading follow the interface language.
    ''' The whole of Tb is passed with EViewMovementItems as the table, so the separator and totals
    ''' rows are included. CostHide is handed to the viewer with the heading and the branch and
    ''' warehouse text.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Dim ReportName As String = ""
                Dim HeadName As String = ""
                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\InventoryMovementStock.rpt"
                    HeadName = " تقرير حركة المخزون من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ :" & Me.DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\InventoryMovementStockEng.rpt"
                    HeadName = " Report Of Movement Inventory From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
                End If

                Dim Rp As New ClsReport
                Rp.SetvaluesForReport("", Tb, ReportName, "EViewMovementItems")

                Dim ShowRpt As New FrmMainReport
                Dim DescripReport As String = ""
                DescripReport = Me.CmbBranchName.Text & " - " & Me.CmbWarehouse.Text

                ShowRpt.GetValueHi5(3, HeadName, Me.CmbOrderDoc.Text, DescripReport, CostHide, 0)
                ShowRpt.Show()
            End If


        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Sets the shared ItemNo from the double-clicked row before opening FrmMovementItems under the
    ''' same MDI parent. Rows with an empty ItemID, such as the totals row, do nothing, and any
    ''' exception is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then


                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm As New FrmMovementItems
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Masks PriceAverage and Total when a cost-based price is chosen (index 1, 2 or 5) and
    ''' CostHide is False. Each character becomes an asterisk, so 67.50 shows as *****. Only the
    ''' displayed text changes; the table values stay as they are.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If Not Me.CostHide Then
                If Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Total") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The permission string is loaded for the user and the branch selected in
    ''' Load, CostHide is set from it, the warehouse list is rebuilt for that branch, and only then
    ''' does the first report run.
    ''' </summary>
    Private Sub FrmStockInventory_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", Me.CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        CmbBranchName_SelectionChangeCommitted(sender, e)
        FillGridAccount()
    End Sub

    ''' <summary>
    ''' Rebuilds the warehouse list for the selected branch, or lists all warehouses when the branch
    ''' is 0. The list is reset to 0 so the warehouse filter starts at All.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Dim MySql As String = ""
        Dim Ds1 As New DataSet


        If Me.CmbBranchName.SelectedValue = 0 Then
            MySql = "SELECT " & _
          "WarehouseID," & _
         "BWBrWaName," & _
         "BWBrWaNameEng " & _
         "FROM ViewWarwHouseRelted"
        Else
            MySql = "SELECT " & _
          "WarehouseID," & _
         "BWBrWaName," & _
         "BWBrWaNameEng " & _
         "FROM ViewWarwHouseRelted where BranchID=" & Me.CmbBranchName.SelectedValue & " "
        End If
        Clsmain.filldataset(Me.CmbWarehouse, Ds1, MySql, "1")
        Me.CmbWarehouse.SelectedValue = 0
    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub
End Class
