' Builds a stock-movement report for one item filter and one date/time window, with one row per
' branch or per warehouse, and shows it in a grid that can also be printed. FillGridAccount drives
' the work in a fixed order. FillAllItems empties the shared DataSet Tb and loads three source
' tables: invoice totals inside the window, invoice totals before it, and stored QuantityIn sums.
' FillGridAccount then loads zeroed placeholder rows into ViewItemsMove1, SumQty fills their
' quantity columns with DataTable.Compute over the source tables, and ADDTotal appends a separator
' row and a total row. Each combo filter treats "0" as no filter. BTNPRINTED hands the same Tb to
' the report.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Accounting

Public Class FrmAllMovementItemsBranches
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' One DataSet holds every table this form uses: ViewAllInvoiceItems, ViewAllInvoiceItemsOld,
    ''' Quantitys and ViewItemsMove1. The grid and the printed report both read ViewItemsMove1 from
    ''' it.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Reused for each query in turn, so it only ever holds the adapter of the most recent query.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Stays True until SetThisFormPermissions overwrites it. It is only read when printing, where
    ''' it goes to FR.GetValueHi.
    ''' </summary>
    Dim CostHide As Boolean = True
    Dim ClsPer As New ClsPermissions

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub AddItemParameters(ByVal Adapter As SqlDataAdapter)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemNameText", CmbItemName.Text)
    End Sub
    ''' <summary>
    ''' Entry point for the Show button, F7 and the form's Shown event. The wait form is painted
    ''' through DoEvents before the queries block the UI thread. Any exception is swallowed by the
    ''' empty Catch, and the wait form is closed in either case.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim Frm As New FrmPleaseWait
        Frm.Show()
        Application.DoEvents()
        Try
            ' Must run first: it clears Tb and loads the tables that SumQty reads.
            FillAllItems()
            Dim Str As String = ""
            Dim strCodeNameItem As String = ""


            ' Chooses which name column fills BranchName according to the UI language.
            If currentLanguage = "ar-Sa" Then
                strCodeNameItem = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                strCodeNameItem = "BWBrWaNameEng"
            End If

            ' Index 0 lists branches (BWType=0); any other index lists warehouses (BWType=1). Each
            ' row starts with 0.00 in every quantity column for SumQty to overwrite. BWCode is
            ' kept because SumQty matches it against BranchID or WarehouseID.
            If CmbTypeReport.SelectedIndex = 0 Then
                If CmbBranchName.SelectedValue = "0" Then
                Else
                    Str = Str & " And BWCode=" & CmbBranchName.SelectedValue & ""
                End If

                Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(Order By BwCodeID) as Sr,BWCode,BwCodeID as BranchIDR, " & strCodeNameItem & " as BranchName" & ",@ItemFromNo as ItemID,@ItemNameText as ItemName" & ",0.00 as OtyO, 0.00 as QtyP,0.00 as QtyInR,0.00 as EditA,0.00 as QtyIn,0.00 as QtyS,0.00 as QtyInT,0.00 as EditS, 0.00 as QtyOut,0.00 as Diff" & " from BranchsAndWarehouse where BWType=0 " & Str & "  Order By BwCodeID", SqlConstring)
            Else
                ' In warehouse mode a single warehouse can be chosen. When a branch is also
                ' chosen, the list is further limited to the warehouses linked to that branch in
                ' BaracnhAndWarehouseReleted.
                If CmbWarehouse.SelectedValue = "0" Then
                Else
                    Str = Str & " And BWCode=" & CmbWarehouse.SelectedValue & ""
                End If

                If CmbBranchName.SelectedValue = "0" Then
                Else
                    Str = Str & " And BWCode In (Select WarehouseID from BaracnhAndWarehouseReleted where BranchID=" & CmbBranchName.SelectedValue & ")"
                End If
                Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(Order By BwCodeID) as Sr,BWCode,BwCodeID as BranchIDR, " & strCodeNameItem & " as BranchName" & ",@ItemFromNo as ItemID,@ItemNameText as ItemName" & ", 0.00 as OtyO, 0.00 as QtyP,0.00 as QtyInR,0.00 as EditA,0.00 as QtyIn,0.00 as QtyS,0.00 as QtyInT,0.00 as EditS, 0.00 as QtyOut,0.00 as Diff" & " from BranchsAndWarehouse where BWType=1 " & Str & "  Order By BwCodeID", SqlConstring)
            End If
            ' Required here because the SELECT projects @ItemFromNo and @ItemNameText as columns.
            AddItemParameters(Ad)
            cmd = New SqlCommandBuilder(Ad)
            ' Fills a table that Tb.Clear in FillAllItems has just emptied, so rows from an
            ' earlier run do not pile up.
            Ad.Fill(Tb, "ViewItemsMove1")
            ' SumQty runs before ADDTotal, so the total row sums computed values rather than the
            ' initial zeros.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsMove1")
            ADDTotal()
            ' Runs last so the current cell lands on the total row.
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    ''' <summary>
    ''' Sets the current cell to BranchName in the last row, which after ADDTotal is the total row.
    ''' This scrolls the grid to the bottom. An empty grid is left as it is.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("BranchName", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Looks up two permission codes in PermissionString. Without the second one, CmbBranchName
    ''' stays fixed on the BranchID that FillComboBoxes selected.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        CostHide = ClsPer.HasPermission(PermissionString, 344)
        If ClsPer.HasPermission(PermissionString, 402) = False Then
            CmbBranchName.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds two WHERE fragments. Str1 filters invoice rows by cost center, salesman, branch and
    ''' warehouse. Str holds item-master filters that end up inside a subquery on Items. Together
    ''' they load the three source tables that SumQty uses.
    ''' </summary>
    Function FillAllItems()
        Dim Str1 As String = ""
        Dim Str2 As String = ""
        Dim Str3 As String = ""
        ' These strings are sent as @DateFrom and @DateTo. The SQL compares them as text against
        ' DateGr + ' ' + TimeIN, so both sides must share one date-time layout for BETWEEN and <
        ' to order correctly.
        Str2 = Format("yyyy/MM/dd HH:mm", Me.DTFrom.Text & " " & FromTime.Text)
        Str3 = Format("yyyy/MM/dd HH:mm", Me.DTTo.Text & " " & ToTime.Text)
        '-------- Search From Inv Mater
        If Me.CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim strNo As String = ""
            Dim strc As String
            ' The value returned by LoadTreeCostCenter is placed inside IN (...), so every cost
            ' center it returns for the selection is matched, not only the selected one.
            strc = " And CostCenterID  in (" & Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, strNo) & ") "
            Str1 = Str1 & strc
        End If

        If Me.CmbNameSalesman.SelectedValue = "0" Then
        Else
            Str1 = Str1 & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
        End If

        If Me.CmbBranchName.SelectedValue = "0" Then
        Else
            Str1 = Str1 & "  And BranchID=" & CmbBranchName.SelectedValue & ""
        End If

        If Me.CmbWarehouse.SelectedValue = "0" Then
        Else
            Str1 = Str1 & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        ' When checked, invoice rows whose WarehouseID is 0 are left out.
        If Me.ChKAddSalesInvoice.Checked = True Then
            Str1 = Str1 & "  And WarehouseID<>0"
        End If
        Dim Str As String = ""
        If Me.CmbGroups.SelectedValue = "0" Then
        Else
            Dim strNo As String = ""
            Dim strc As String
            ' The group filter and the company filter both go through LoadTreeGroup and differ
            ' only in its third argument (2 or 6) and in the column matched.
            strc = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, strNo, 2)
            Str = Str & " And MDCodeGroup  in (" & strc & ") "
        End If
        If Me.CmbCompany.SelectedValue = "0" Then
        Else
            Dim strNo As String = ""
            Dim strc As String
            strc = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, strNo, 6)
            Str = Str & " And MDCodeGroup1  in (" & strc & ") "
        End If
        ' Both ends filled gives a BETWEEN range. Only one end filled matches that single item, so
        ' From=100 with To empty gives ItemID = @ItemFromNo. Both empty applies no item-number
        ' filter.
        If Me.CmbItemFromNo.Text.Trim <> "" And Me.CmbItemToNo.Text.Trim <> "" Then
            Str = Str & " And ItemID Between @ItemFromNo and @ItemToNo"
        ElseIf Me.CmbItemFromNo.Text.Trim <> "" And Me.CmbItemToNo.Text.Trim = "" Then
            Str = Str & " And ItemID = @ItemFromNo"
        ElseIf Me.CmbItemFromNo.Text.Trim = "" And Me.CmbItemToNo.Text.Trim <> "" Then
            Str = Str & " And ItemID = @ItemToNo"
        End If

        ' The typed name is matched against both the Arabic and the English item name columns.
        If Me.CmbItemName.Text.Trim <> "" Then
            Str = Str & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
        End If

        ' The combo index is one ahead of the stored value: index 0 means all types, and index 3
        ' filters TypeItems=2.
        If CmbType.SelectedIndex = 0 Then
        Else
            Str = Str & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If

        ' Unlike the other combos, this one is compared with the number 0 rather than the string
        ' "0".
        If Me.CmbClass.SelectedValue = 0 Then
        Else
            Str = Str & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If

        ' Index 0 applies no status filter, index 1 maps to StatsItems 0, and index 2 maps to
        ' StatsItems 1.
        If Me.CmbStats.SelectedIndex = 1 Then
            Str = Str & "  And StatsItems = 0"
        ElseIf Me.CmbStats.SelectedIndex = 2 Then
            Str = Str & "  And StatsItems = 1"
        End If

        ' The item filters are applied only when at least one is set. The ID <> 0 condition gives
        ' the appended And fragments something to follow.
        If Str <> "" Then
            Str1 = Str1 & " And ItemID in (Select ItemID from Items where ID <>0 " & Str & ")"
        End If
        ' Totals for the chosen window, grouped by FrmValue, branch, warehouse, counterparty, item
        ' and the offer and product flags. QtyTotal is (Quantity+QuantityBouns)*QuantityFull, so 2
        ' + 1 bonus with QuantityFull 12 gives 36. QtyStock is -Quantity+QuantityBouns, giving -1
        ' for the same row. FrmValue 23 rows count only with a nonzero ProductItem, and FrmValue
        ' 30 and 31 rows count only with a nonzero OfferItem.
        Ad = New SqlDataAdapter("Select BranchID,WarehouseID,FrmValue,PrCuID,ItemID,OfferItem,ProductItem,Sum((Quantity+QuantityBouns)*QuantityFull) as QtyTotal,Sum(-Quantity+QuantityBouns) as QtyStock from ViewAllInvoice_InvoiceDetails where  FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31) And (FrmValue<>23 OR isnull(ProductItem,0)<>'0') And (FrmValue<>30 OR isnull(OfferItem,0)<>'0') And (FrmValue<>31 OR isnull(OfferItem,0)<>'0') And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo" & Str1 & " Group By FrmValue,BranchID,WarehouseID,PrCuID,ItemID,OfferItem,ProductItem", SqlConstring)
        AddItemParameters(Ad)
        Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", Str2)
        Ad.SelectCommand.Parameters.AddWithValue("@DateTo", Str3)
        cmd = New SqlCommandBuilder(Ad)
        ' DataSet.Clear removes the rows of every table in Tb but keeps their columns. This
        ' includes ViewItemsMove1 from any previous run.
        Tb.Clear()
        Ad.Fill(Tb, "ViewAllInvoiceItems")
        'OldDAta
        Ad = New SqlDataAdapter("Select BranchID,WarehouseID,FrmValue,PrCuID,ItemID,OfferItem,ProductItem,Sum((Quantity+QuantityBouns)*QuantityFull) as QtyTotal,Sum(-Quantity+QuantityBouns) as QtyStock from ViewAllInvoice_InvoiceDetails where  FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31) And (FrmValue<>23 OR isnull(ProductItem,0)<>'0') And (FrmValue<>30 OR isnull(OfferItem,0)<>'0') And (FrmValue<>31 OR isnull(OfferItem,0)<>'0') And DateGr +' '+ TimeIN  < @DateFrom" & Str1 & " And TypeItems not in (1,6) Group By FrmValue,BranchID,WarehouseID,PrCuID,ItemID,OfferItem,ProductItem", SqlConstring)
        AddItemParameters(Ad)
        Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", Str2)
        cmd = New SqlCommandBuilder(Ad)
        Ad.Fill(Tb, "ViewAllInvoiceItemsOld")

        ' Sums QuantityIn per branch and warehouse with no date limit, for items matching Str and
        ' excluding TypeItems 1 and 6. Str may contain item parameters, so AddItemParameters is
        ' still needed here.
        Ad = New SqlDataAdapter("Select BranchID,WarehouseID,Sum(QuantityIn) as QuantityIn from Quantity Where  ItemID in (Select ItemID from Items Where TypeItems not in (1,6) " & Str & ") Group By BranchID,WarehouseID", SqlConstring)
        AddItemParameters(Ad)
        cmd = New SqlCommandBuilder(Ad)
        Ad.Fill(Tb, "Quantitys")
    End Function

    ''' <summary>
    ''' For each placeholder row, filters the source tables with BranchID=&lt;BWCode&gt; or
    ''' WarehouseID=&lt;BWCode&gt; plus a FrmValue condition. When nothing matches, Compute returns
    ''' DBNull, ToString gives an empty string and Val turns it into 0. A failure partway through
    ''' stops the loop and leaves the remaining rows at zero.
    ''' </summary>
    Sub SumQty()
        Try
            Dim Str As String = ""
            Dim StrIn As String = ""
            Dim StrCol As String = ""
            ' The customer filter affects only the FrmValue 9/10 figures (QtyS). The provider
            ' filter affects only the FrmValue 12/13 figures (QtyP).
            If Me.CmbCustomerName.SelectedValue <> "0" Then
                Str = Str & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If

            If Me.CmbProviderName.SelectedValue <> "0" Then
                StrIn = StrIn & "  And PrCuID=" & CmbProviderName.SelectedValue & ""
            End If
            If CmbTypeReport.SelectedIndex = 0 Then
                StrCol = "BranchID="
            Else
                StrCol = "WarehouseID="
            End If
            ' Covers only the placeholder rows, because the separator and total rows are added
            ' later.
            Dim Z As Integer = Tb.Tables("ViewItemsMove1").Rows.Count - 1
            For i As Integer = 0 To Z
                ' QtyIn adds FrmValue 3, 24, 30, 25 with ProductItem '0', and 26 and 28 with
                ' ProductItem other than '0'. QtyOut below is the mirror: 4, 23, 31, 25 with
                ' ProductItem other than '0', and 26 and 28 with ProductItem '0'.
                Tb.Tables("ViewItemsMove1").Rows(i)("QtyIn") = Math.Round((Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=3").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=24").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=25 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=30").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=26 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=28 And ProductItem<>'0'").ToString)), 2)
                ' Each ...Old value repeats its column's formula over the earlier-history table.
                ' These values are kept only as strings to feed OtyO.
                Dim QtyInOld As String = Math.Round((Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=3").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=24").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=25 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=30").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=26 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=28 And ProductItem<>'0'").ToString)), 2)
                Tb.Tables("ViewItemsMove1").Rows(i)("QtyOut") = Math.Round((Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=4").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=23").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=25 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=31").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=26 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=28 And ProductItem='0'").ToString)), 2)
                Dim QtyOutOld As String = Math.Round((Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=4").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=23").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=25 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=31").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=26 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=28 And ProductItem='0'").ToString)), 2)
                ' Net of FrmValue 12 minus FrmValue 13, limited to the selected provider when one
                ' is set.
                Tb.Tables("ViewItemsMove1").Rows(i)("QtyP") = Math.Round((Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=12" & StrIn & "").ToString) - Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=13" & StrIn & "").ToString)), 2)
                Dim QtyPOld As String = Math.Round((Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=12" & StrIn & "").ToString) - Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=13" & StrIn & "").ToString)), 2)
                ' Net of FrmValue 9 minus FrmValue 10, limited to the selected customer when one
                ' is set.
                Tb.Tables("ViewItemsMove1").Rows(i)("QtyS") = Math.Round((Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=9" & Str & "").ToString) - Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=10" & Str & "").ToString)), 2)
                Dim QtySOld As String = Math.Round((Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=9" & Str & "").ToString) - Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=10" & Str & "").ToString)), 2)
                ' QtyInR comes from FrmValue 6 alone, and QtyInT below from FrmValue 5 alone.
                Tb.Tables("ViewItemsMove1").Rows(i)("QtyInR") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=6").ToString), 2)
                Dim QtyInROld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=6").ToString), 2)
                Tb.Tables("ViewItemsMove1").Rows(i)("QtyInT") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=5").ToString), 2)
                Dim QtyInTOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=5").ToString), 2)
                ' EditA adds FrmValue 1 totals and the non-negative QtyStock groups of FrmValue 7.
                ' EditS adds FrmValue 2 totals and the negated negative QtyStock groups of
                ' FrmValue 7, so a group at -4 adds 4 to EditS.
                Tb.Tables("ViewItemsMove1").Rows(i)("EditA") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=1").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyStock)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=7 And QtyStock>=0").ToString), 2)
                Dim EditAOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=1").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyStock)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=7 And QtyStock>=0").ToString), 2)
                Tb.Tables("ViewItemsMove1").Rows(i)("EditS") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=2").ToString) + -1 * Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyStock)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=7 And QtyStock<0").ToString), 2)
                Dim EditSOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=2").ToString) + -1 * Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyStock)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & " And FrmValue=7 And QtyStock<0").ToString), 2)

                ' Opening balance: stored QuantityIn plus the earlier QtyP, QtyInR, EditA and
                ' QtyIn, minus the earlier QtyS, QtyInT, QtyOut and EditS. For example, QuantityIn
                ' 10 + QtyInOld 5 - QtySOld 3 gives 12 when the other terms are zero.
                Tb.Tables("ViewItemsMove1").Rows(i)("OtyO") = Math.Round(Val(Tb.Tables("Quantitys").Compute("SUM(QuantityIn)", StrCol & Tb.Tables("ViewItemsMove1").Rows(i)("BWCode").ToString & "").ToString) + Val(QtyPOld) + Val(QtyInROld) + Val(EditAOld) + Val(QtyInOld) - Val(QtySOld) - Val(QtyInTOld) - Val(QtyOutOld) - Val(EditSOld), 2)
                ' Closing balance is the opening balance plus the window's incoming columns minus
                ' its outgoing columns. With OtyO 12, QtyIn 8 and QtyOut 5 and the rest zero, Diff
                ' is 15.
                Tb.Tables("ViewItemsMove1").Rows(i)("Diff") = Math.Round(Val(Tb.Tables("ViewItemsMove1").Rows(i)("OtyO")) + Val(Tb.Tables("ViewItemsMove1").Rows(i)("QtyP")) + Val(Tb.Tables("ViewItemsMove1").Rows(i)("QtyInR")) + Val(Tb.Tables("ViewItemsMove1").Rows(i)("EditA")) + Val(Tb.Tables("ViewItemsMove1").Rows(i)("QtyIn")) - Val(Tb.Tables("ViewItemsMove1").Rows(i)("QtyS")) - Val(Tb.Tables("ViewItemsMove1").Rows(i)("QtyInT")) - Val(Tb.Tables("ViewItemsMove1").Rows(i)("QtyOut")) - Val(Tb.Tables("ViewItemsMove1").Rows(i)("EditS")), 2)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums one column over every row currently in ViewItemsMove1 and rounds to 2 places. Any
    ''' error, such as a missing table, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewItemsMove1").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Adds the separator row first; its zeros do not change any sum. The sums are computed before
    ''' the total row is added, so that row is never counted in itself.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim dr As DataRow = Tb.Tables("ViewItemsMove1").NewRow
            dr("BranchName") = "======="
            dr("OtyO") = 0
            dr("QtyIn") = 0
            dr("QtyOut") = 0
            dr("QtyP") = 0
            dr("QtyS") = 0
            dr("EditS") = 0
            dr("EditA") = 0
            dr("QtyInT") = 0
            dr("QtyInR") = 0
            dr("Diff") = 0

            Tb.Tables("ViewItemsMove1").Rows.Add(dr)
            dr = Tb.Tables("ViewItemsMove1").NewRow
            ' The total row's label comes from Clsmain.GetMsg.
            dr("BranchName") = Clsmain.GetMsg("TotalN")
            dr("QtyIn") = SumTotal("QtyIn")
            dr("QtyOut") = SumTotal("QtyOut")
            dr("OtyO") = SumTotal("OtyO")
            dr("QtyP") = SumTotal("QtyP")
            dr("QtyS") = SumTotal("QtyS")
            dr("EditS") = SumTotal("EditS")
            dr("EditA") = SumTotal("EditA")
            dr("QtyInT") = SumTotal("QtyInT")
            dr("QtyInR") = SumTotal("QtyInR")
            dr("Diff") = SumTotal("Diff")

            Tb.Tables("ViewItemsMove1").Rows.Add(dr)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData in mode 16, and the returned NOR is applied unless it is
    ''' "0". On Error Resume Next hides any failure, for example a NOR that is not in the list. The
    ''' other lookup handlers below follow the same pattern with their own mode numbers.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp 'Search From CmbBranchName
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 16
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbBranchName.SelectedValue = BRANCH.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Only prepares the filters. The grid is filled in the Shown event, after permissions have
    ''' been applied.
    ''' </summary>
    Private Sub FrmAllMovementItemsBranches_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbTypeReport.SelectedIndex = 0
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Switches the keyboard to match the UI language while an item name is typed.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Item numbers are always typed with the English keyboard.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the combo lookups, this writes NOR into the text without checking for "0".
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim GL As New FrmSearchData
                GL.Frm = 4
                GL.ShowDialog()
                CmbItemFromNo.Text = GL.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Copies the chosen item's NAMER, not its number, into the name box.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim GL As New FrmSearchData
                GL.Frm = 4
                GL.ShowDialog()
                CmbItemName.Text = GL.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 10
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbGroups.SelectedValue = BRANCH.NOR
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 11
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbClass.SelectedValue = BRANCH.NOR
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 13
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbCompany.SelectedValue = BRANCH.NOR
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp 'Search From CmbWarehouse
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 14
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbWarehouse.SelectedValue = BRANCH.NOR
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp 'Search From CmbCustomerName
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 20
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbCustomerName.SelectedValue = BRANCH.NOR
        End Select
    End Sub
    Private Sub CmbProviderName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp 'Search From CmbProviderName
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 21
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbProviderName.SelectedValue = BRANCH.NOR
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp 'Search From CmbNameSalesman
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 26
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbNameSalesman.SelectedValue = BRANCH.NOR
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BRANCH As New FrmSearchData
                BRANCH.Frm = 1
                BRANCH.ShowDialog()
                If BRANCH.NOR <> "0" Then CmbCostCenter.SelectedValue = BRANCH.NOR
        End Select
        ' Focus returns to the cost-center combo whatever key was pressed.
        CmbCostCenter.Focus()
    End Sub
    ''' <summary>
    ''' Loads each filter combo through filldataset with a code column and two name columns, reusing
    ''' one DataSet. Each combo defaults to 0 (no filter) except the branch combo, which starts on
    ''' the global BranchID. The cost center and salesman combos are locked to CostCenterPosID and
    ''' SalesmanPosID when those are not "0".
    ''' </summary>
    Sub FillComboBoxes()
        Dim SQLData As DataSet = New DataSet()   'Main Data'
        Dim Str As String
        ' Attaches autocomplete to the two item-number boxes and the item-name box.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, SQLData, Str, "1")
        CmbGroups.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, SQLData, Str, "1")
        CmbClass.SelectedValue = 0

        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, SQLData, Str, "1")
        CmbBranchName.SelectedValue = BranchID

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where  FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, SQLData, Str, "1")
        CmbCustomerName.SelectedValue = 0

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where  FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, SQLData, Str, "1")
        CmbProviderName.SelectedValue = 0


        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, SQLData, Str, "1")
        CmbCompany.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Clsmain.filldataset(CmbCostCenter, SQLData, Str, "1")
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID

        End If
        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, SQLData, Str, "1")
        CmbWarehouse.SelectedValue = 0

        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
        Clsmain.filldataset(CmbNameSalesman, SQLData, Str, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID

        End If

    End Sub

    ''' <summary>
    ''' Enter becomes Tab, F7 refreshes and F5 prints, but only while the matching button is
    ''' enabled; Escape closes the form. No value is assigned, so the function returns False and the
    ''' key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmAllMovementItemsBranches_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string must be loaded before SetThisFormPermissions reads it.
        ' FillGridAccount runs after both, so the first report uses the restricted filters.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub

    ''' <summary>
    ''' Stores ItemR in Inventory_Stocks.ItemNo.
    ''' </summary>
    Function GetItem(ByVal ItemR As String)
        Inventory_Stocks.ItemNo = ItemR
    End Function
    Private Sub BtnPrint_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Picks the .rpt file and header text by language and passes Tb with ViewItemsMove1 to the
    ''' report. CostHide goes to GetValueHi. The report prints whatever the last FillGridAccount
    ''' left in Tb, including the separator and total rows. Errors are swallowed.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Str As String = ""
            Dim Str1 As String = ""
            Dim Str2 As String = ""
            Str1 = Format("yyyy/MM/dd HH:mm", Me.DTFrom.Text & " " & FromTime.Text)
            Str2 = Format("yyyy/MM/dd HH:mm", Me.DTTo.Text & " " & ToTime.Text)
            Dim Strs As String = ""
            Dim StrHead As String = ""
            If currentLanguage = "ar-Sa" Then
                Strs = Application.StartupPath & "\InventoryMovementItemsBranch.rpt"
                StrHead = " تقرير حركة الاصناف تحليلي من تاريخ : " & Str1 & " إلى تاريخ : " & Str2 & ""
            ElseIf currentLanguage = "en-Us" Then
                Strs = Application.StartupPath & "\InventoryMovementItemsBranchEng.rpt"
                StrHead = " Report Of Movements Items Analytical From Date : " & Str1 & " To Date : " & Str2 & ""
            End If


            Dim Obj As New Reports.ClsReport
            Obj.SetvaluesForReport("", Tb, Strs, "ViewItemsMove1")
            Dim FR As New Reports.FrmMainReport
            FR.GetValueHi(2, StrHead, CostHide)
            FR.Show()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Same lookup as the From box: NOR is written into the To box unconditionally.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim GL As New FrmSearchData
                GL.Frm = 4
                GL.ShowDialog()
                CmbItemToNo.Text = GL.NOR
        End Select
    End Sub
End Class
