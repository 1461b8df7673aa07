' Builds an item movement report over a chosen date and time range: for each item that matches the
' filters it shows an opening quantity, several inbound and outbound totals and the resulting
' balance, then a totals row, and it can send the same table to a printed report. FillGridAccount
' drives the work. FillAllItems first loads grouped invoice-detail sums for the range and for
' everything before it into the shared DataSet Tb, the item list is loaded next, and SumQty
' derives each item's columns from those two tables with DataTable.Compute. Rows are then kept or
' dropped by the sign of their balance, the table is bound to the grid, and ADDTotal appends a
' separator row and a totals row. Permissions read when the form is shown decide whether cost
' columns are masked and whether the branch can be changed, and the shared ItemNo carries an item
' number into this form at load and out to FrmMovementItems on double click.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BasicData
Public Class FrmAllMovementItems
    Dim Clsmain As New Classes.ClsClasses 
    ''' <summary>
    ''' Holds three tables for the form's lifetime: ViewAllInvoiceItems (sums within the range),
    ''' ViewAllInvoiceItemsOld (sums before the range) and ViewItemsMove1 (one row per item).
    ''' Tb.Clear in FillAllItems empties all three together at the start of each refresh.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Reassigned for every query, so after a refresh it holds only the adapter of the last query
    ''' run.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Starts True, so nothing is masked until SetThisFormPermissions runs. It then holds whether
    ''' permission 344 is granted; False makes the grid show PriceCost and Net as asterisks, and the
    ''' value is also passed to the printed report.
    ''' </summary>
    Dim CostHide As Boolean = True
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Refreshes the whole grid, and the order of steps matters: FillAllItems, then the item query,
    ''' then SumQty, then the balance filter, then binding, then ADDTotal. Any exception skips the
    ''' remaining steps silently, and the wait form is still closed at the end.
    ''' </summary>
    Private Sub FillGridAccount()
        ' DoEvents lets the wait form paint before the blocking database calls start.
        Dim Frm As New Classes.FrmPleaseWait : Frm.Show() : Application.DoEvents()
        Try
            ' Must run first, because it clears Tb and loads the two invoice tables that SumQty
            ' reads for every item row.
            FillAllItems()
            Dim WHERStr As String = "" : Dim WHERStr1 As String = "" : Dim WHERStr21 As String = "" : Dim Str As String = "" : Dim itemStr As String = ""
            ' The language picks which name columns are read, and the item name is always aliased
            ' to ItemName, so the grid column keeps the same name in both languages.
            If currentLanguage = "ar-Sa" Then
                itemStr = "ItemName" : Str = "MName"
            ElseIf currentLanguage = "en-Us" Then
                itemStr = "ItemNameEng" : Str = "MNameEng"
            End If

            ' A value of "0" means all. WHERStr1 and WHERStr21 are only used inside the
            ' opening-quantity subquery on Quantity, not on Items itself.
            If CmbWarehouse.SelectedValue = "0" Then

            Else
                WHERStr1 = "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbBranchName.SelectedValue = "0" Then

            Else
                WHERStr21 = "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            Dim SSQL As String

            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The text returned by LoadTreeGroup is placed inside IN (...), so it has to be a
                ' comma-separated list of codes.
                SSQL = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WHERStr = WHERStr + " And MDCodeGroup  in (" & SSQL & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                SSQL = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WHERStr = WHERStr + " And MDCodeGroup1  in (" & SSQL & ") "
            End If
            ' With both bounds set, an inclusive BETWEEN range is used. With only one bound set,
            ' it is matched exactly. With neither set, no item-number filter is added.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                WHERStr = WHERStr + " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                WHERStr = WHERStr + " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                WHERStr = WHERStr + " And ItemID = @ItemTo"
            End If

            If CmbItemName.Text.Trim <> "" Then
                ' The same @ItemName pattern is tested against both the Arabic and the English
                ' name, so a match in either language keeps the item.
                WHERStr = WHERStr + "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If CmbType.SelectedIndex = 0 Then

            Else
                ' The combo index is shifted down by one because index 0 means all types; for
                ' example, index 3 gives TypeItems=2.
                WHERStr = WHERStr + "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            If CmbClass.SelectedValue = 0 Then

            Else
                WHERStr = WHERStr + "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbType.SelectedIndex = 0 Then

            Else
                WHERStr = WHERStr + "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' The UnitBarcode subquery always needs a branch. When "all branches" is chosen, it
            ' falls back to the logged-in BranchID.
            Dim BranchTo As String = ""
            If CmbBranchName.SelectedValue = 0 Then
                BranchTo = BranchID
            Else
                BranchTo = CmbBranchName.SelectedValue
            End If
            ' OtyO starts as the summed QuantityIn from Quantity for the chosen branch and
            ' warehouse, with 0 when nothing matches. The 0.00 columns are placeholders that give
            ' the table decimal columns for SumQty to overwrite. ID<>0 excludes the row whose ID
            ' is 0.
            Ad = New SqlDataAdapter("Select ItemID," & itemStr & " as ItemName,isnull((select sum(QuantityIn) from Quantity where ItemID=Items.ItemID" & WHERStr21 & WHERStr1 & "),0) as OtyO, 0.00 as QtyP,0.00 as QtyInR,0.00 as EditA,0.00 as QtyIn,0.00 as QtyS,0.00 as QtyInT,0.00 as EditS, 0.00 as QtyOut,0.00 as Diff,FactoryNo,(Select " & Str & " from MainData where MDCode=Items.MDCodeGroup1) as CompanyName,(Select Top 1 UnitBarcode from UnitsItems Where ItemID=UnitsItems.ItemID and MDCodeUnit=UnitsItems.UnitID and BranchID=" & BranchTo & ") As UnitBarcode from Items where  ID<>0 " & WHERStr & "", SqlConstring)
            AddItemParameters(Ad)
            cmd = New SqlCommandBuilder(Ad)
            ' ViewItemsMove1 was emptied by Tb.Clear in FillAllItems, so this fill does not append
            ' to the previous refresh.
            Ad.Fill(Tb, "ViewItemsMove1")
            ' SumQty needs both the item rows and the invoice tables already loaded, so it can
            ' only run at this point.
            SumQty()

            ' Index 1 keeps only positive balances, 2 only negative, 3 only zero and 4 only
            ' non-zero; index 0 keeps every row.
            If CmbQtyBalance.SelectedIndex = 1 Then
                For I = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
                    If Tb.Tables("ViewItemsMove1").Rows(I)("Diff") > 0 Then Continue For
                    Tb.Tables("ViewItemsMove1").Rows(I).BeginEdit()
                    ' The rows came from Fill, so Delete only marks them as deleted and Rows.Count
                    ' and the indexes stay valid while the loop runs. AcceptChanges then removes
                    ' them; for example, with index 1, an item with Diff -2 is marked here and
                    ' dropped.
                    Tb.Tables("ViewItemsMove1").Rows(I).Delete()
                Next
                Tb.Tables("ViewItemsMove1").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                For I = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
                    If Tb.Tables("ViewItemsMove1").Rows(I)("Diff") < 0 Then Continue For
                    Tb.Tables("ViewItemsMove1").Rows(I).BeginEdit()
                    Tb.Tables("ViewItemsMove1").Rows(I).Delete()
                Next
                Tb.Tables("ViewItemsMove1").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                For I = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
                    If Tb.Tables("ViewItemsMove1").Rows(I)("Diff") = 0 Then Continue For
                    Tb.Tables("ViewItemsMove1").Rows(I).BeginEdit()
                    Tb.Tables("ViewItemsMove1").Rows(I).Delete()
                Next
                Tb.Tables("ViewItemsMove1").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 4 Then
                For I = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
                    If Tb.Tables("ViewItemsMove1").Rows(I)("Diff") <> 0 Then Continue For
                    Tb.Tables("ViewItemsMove1").Rows(I).BeginEdit()
                    Tb.Tables("ViewItemsMove1").Rows(I).Delete()
                Next
                Tb.Tables("ViewItemsMove1").AcceptChanges()
            End If
            ' Binding happens after filtering, so deleted rows never reach the grid.
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsMove1")
            ' The separator and totals rows are added to the already bound table, so they appear
            ' at the bottom of the grid and their sums cover only the rows that survived the
            ' filter.
            ADDTotal()
            ' Clears the shared item number, so a later load of this form does not prefill the
            ' item filter unless ItemNo is set again.
            ItemNo = ""
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs whether or not an error was swallowed above.
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the last row, normally the totals row, which scrolls the grid to
    ''' the bottom. Errors such as a missing ItemID column are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Must run before the first FillGridAccount, because CellFormatting reads CostHide as soon as
    ''' rows are painted.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim p As New Classes.ClsPermissions
        CostHide = p.HasPermission(PermissionString, 344)
        If Not p.HasPermission(PermissionString, 402) Then
            ''402 تغيير أسم الفرع 
            CmbBranchName.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For every item row, sums QtyTotal or QtyStock over the invoice rows whose FrmValue codes
    ''' belong to each column, using DataTable.Compute filter expressions. When no row matches,
    ''' Compute returns DBNull, whose text is empty, and Val turns that into 0, so missing activity
    ''' counts as zero rather than failing.
    ''' </summary>
    Public Sub SumQty()
        Try
            Dim StrWh As String = "" : Dim StrWh1 As String = ""
            ' These clauses go into Compute filters rather than SQL. The customer filter applies
            ' only to the QtyS codes 9 and 10, and the provider filter only to the QtyP codes 12
            ' and 13, both through the grouped PrCuID column.
            If CmbCustomerName.SelectedValue <> "0" Then
                StrWh = StrWh + "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If
            If CmbProviderName.SelectedValue <> "0" Then
                StrWh1 = StrWh1 + "  And PrCuID=" & CmbProviderName.SelectedValue & ""
            End If
            For I = 0 To Tb.Tables("ViewItemsMove1").Rows.Count - 1
                ' QtyIn adds codes 3, 24 and 30 as a whole, code 25 only where ProductItem is '0',
                ' and codes 26 and 28 only where ProductItem is not '0'.
                Tb.Tables("ViewItemsMove1").Rows(I)("QtyIn") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=3").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=24").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=25 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=30").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=26 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=28 And ProductItem<>'0'").ToString), 2)
                ' Same sum over the rows before the range. It is kept as a String and read back
                ' with Val when OtyO is rebuilt.
                Dim QtyInOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=3").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=24").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=25 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=30").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=26 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=28 And ProductItem<>'0'").ToString), 2)
                ' QtyOut mirrors QtyIn with the ProductItem split reversed: code 25 counts where
                ' ProductItem is not '0', codes 26 and 28 where it is '0', plus codes 4, 23 and 31
                ' as a whole.
                Tb.Tables("ViewItemsMove1").Rows(I)("QtyOut") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=4").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=23").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=25 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=31").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=26 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=28 And ProductItem='0'").ToString), 2)
                Dim QtyOutOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=4").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=23").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=25 And ProductItem<>'0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=31").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=26 And ProductItem='0'").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=28 And ProductItem='0'").ToString), 2)
                ' QtyP is a net figure: code 12 minus code 13. For example, 10 under code 12 and 3
                ' under code 13 give QtyP 7.
                Tb.Tables("ViewItemsMove1").Rows(I)("QtyP") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=12" & StrWh1).ToString()) - Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=13" & StrWh1).ToString()), 2)
                Dim QtyPOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=12" & StrWh1).ToString()) - Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=13" & StrWh1).ToString()), 2)
                ' QtyS is likewise code 9 minus code 10, limited to the chosen customer when one
                ' is selected.
                Tb.Tables("ViewItemsMove1").Rows(I)("QtyS") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=9" & StrWh).ToString()) - Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=10" & StrWh).ToString()), 2)
                Dim QtySOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=9" & StrWh).ToString()) - Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" & Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString & "' And FrmValue=10" & StrWh).ToString()), 2)
                Tb.Tables("ViewItemsMove1").Rows(I)("QtyInR") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=6").ToString), 2)
                Dim QtyInROld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=6").ToString), 2)
                Tb.Tables("ViewItemsMove1").Rows(I)("QtyInT") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=5").ToString), 2)
                Dim QtyInTOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=5").ToString), 2)
                ' EditA adds code 1 QtyTotal to the non-negative code 7 QtyStock sums, so a code 7
                ' group with QtyStock 4 adds 4 here.
                Tb.Tables("ViewItemsMove1").Rows(I)("EditA") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=1").ToString) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyStock)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=7 And QtyStock>=0").ToString), 2)
                Dim EditAOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=1").ToString) + Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyStock)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=7 And QtyStock>=0").ToString), 2)
                ' EditS takes code 2 QtyTotal plus the negated negative code 7 QtyStock sums, so a
                ' group with QtyStock -3 adds 3 here. Each code 7 group therefore lands in exactly
                ' one of EditA or EditS.
                Tb.Tables("ViewItemsMove1").Rows(I)("EditS") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=2").ToString) + -1 * Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyStock)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=7 And QtyStock<0").ToString), 2)
                Dim EditSOld As String = Math.Round(Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyTotal)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=2").ToString) + -1 * Val(Tb.Tables("ViewAllInvoiceItemsOld").Compute("SUM(QtyStock)", "ItemID='" + Tb.Tables("ViewItemsMove1").Rows(I)("ItemID").ToString() + "' And FrmValue=7 And QtyStock<0").ToString), 2)
                ' The opening balance is the Quantity-table figure plus the net of all movement
                ' before the range. For example, 10 + QtyPOld 5 - QtySOld 2 gives OtyO 13.
                Tb.Tables("ViewItemsMove1").Rows(I)("OtyO") = Math.Round(Val(Tb.Tables("ViewItemsMove1").Rows(I)("OtyO")) + Val(QtyPOld) + Val(QtyInROld) + Val(EditAOld) + Val(QtyInOld) - Val(QtySOld) - Val(QtyInTOld) - Val(QtyOutOld) - Val(EditSOld), 2)
                ' The balance is the opening figure plus inbound columns minus outbound columns.
                ' For example, OtyO 10, QtyP 5, EditA 1, QtyIn 2, QtyS 4, QtyInT 1 and the rest 0
                ' give Diff 13.
                Tb.Tables("ViewItemsMove1").Rows(I)("Diff") = Math.Round(Val(Tb.Tables("ViewItemsMove1").Rows(I)("OtyO")) + Val(Tb.Tables("ViewItemsMove1").Rows(I)("QtyP")) + Val(Tb.Tables("ViewItemsMove1").Rows(I)("QtyInR")) + Val(Tb.Tables("ViewItemsMove1").Rows(I)("EditA")) + Val(Tb.Tables("ViewItemsMove1").Rows(I)("QtyIn")) - Val(Tb.Tables("ViewItemsMove1").Rows(I)("QtyS")) - Val(Tb.Tables("ViewItemsMove1").Rows(I)("QtyInT")) - Val(Tb.Tables("ViewItemsMove1").Rows(I)("QtyOut")) - Val(Tb.Tables("ViewItemsMove1").Rows(I)("EditS")), 2)
            Next I
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads two grouped sums from ViewAllInvoice_InvoiceDetails into Tb: ViewAllInvoiceItems for
    ''' the chosen range and ViewAllInvoiceItemsOld for everything before its start. Both share the
    ''' same transaction filters.
    ''' </summary>
    Public Function FillAllItems()
        Dim WHERStr As String = "" : Dim StrTime As String = "" : Dim StrTime1 As String = "" : Dim FinalWhere As String = ""
        ' The boundary strings are bound as @TimeFrom and @TimeTo and compared as text against
        ' DateGr + ' ' + TimeIN. Ordering is therefore textual, which only matches time order when
        ' both sides use the same layout.
        StrTime = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
        StrTime1 = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)
        Dim SSQL As String
        ' The cost center subtree returned by LoadTreeCostCenter is placed inside IN (...), so a
        ' parent center also brings in its children.
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            SSQL = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            FinalWhere = " And CostCenterID  in (" & SSQL & ") "
            WHERStr = WHERStr & FinalWhere
        End If
        If CmbNameSalesman.SelectedValue = "0" Then

        Else
            WHERStr = WHERStr & " And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
        End If
        If CmbBranchName.SelectedValue = "0" Then

        Else
            WHERStr = WHERStr & "  And BranchID=" & CmbBranchName.SelectedValue & ""
        End If
        If CmbWarehouse.SelectedValue = "0" Then

        Else
            WHERStr = WHERStr & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        ' When checked, only invoice rows that carry a warehouse are counted.
        If ChKAddSalesInvoice.Checked = True Then
            WHERStr = WHERStr & "  And WarehouseID<>0"
        End If
        ' Item attribute filters are collected separately and applied through a subquery on Items,
        ' matched by ItemID.
        Dim FWHERStr As String = ""
        If CmbGroups.SelectedValue = "0" Then
        Else
            SSQL = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
            FWHERStr = FWHERStr + " And MDCodeGroup  in (" & SSQL & ") "
        End If
        If CmbCompany.SelectedValue = "0" Then
        Else
            SSQL = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
            FWHERStr = FWHERStr + " And MDCodeGroup1  in (" & SSQL & ") "
        End If

        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            FWHERStr = FWHERStr + " And ItemID Between @ItemFrom and @ItemTo"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            FWHERStr = FWHERStr + " And ItemID = @ItemFrom"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            FWHERStr = FWHERStr + " And ItemID = @ItemTo"
        End If
        If CmbItemName.Text.Trim <> "" Then
            FWHERStr = FWHERStr + "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
        End If
        If CmbType.SelectedIndex = 0 Then
        Else
            FWHERStr = FWHERStr + "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If
        If CmbClass.SelectedValue = 0 Then
        Else
            FWHERStr = FWHERStr + "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If
        ' Index 0 applies no StatsItems filter; index 1 filters for 0 and index 2 for 1.
        If CmbStats.SelectedIndex = 1 Then
            FWHERStr = FWHERStr + "  And StatsItems = 0"
        ElseIf CmbStats.SelectedIndex = 2 Then
            FWHERStr = FWHERStr + "  And StatsItems = 1"
        End If
        ' The Items subquery is only added when at least one item attribute filter is set.
        If FWHERStr <> "" Then
            WHERStr = WHERStr + " And ItemID in (Select ItemID from Items where ID <>0 " & FWHERStr & ")"
        End If
        ' Grouping by FrmValue, PrCuID, ItemID, OfferItem and ProductItem keeps each column SumQty
        ' filters on. QtyTotal is (Quantity+QuantityBouns)*QuantityFull, so Quantity 4,
        ' QuantityBouns 1 and QuantityFull 12 give 60, while QtyStock gives -4+1 = -3. Code 23
        ' rows count only with a non-zero ProductItem, and codes 30 and 31 only with a non-zero
        ' OfferItem.
        Ad = New SqlDataAdapter("Select FrmValue,PrCuID,ItemID,OfferItem,ProductItem,Sum((Quantity+QuantityBouns)*QuantityFull) as QtyTotal,Sum(-Quantity+QuantityBouns) as QtyStock" & _
            " from ViewAllInvoice_InvoiceDetails where  FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31)" & _
            " And (FrmValue<>23 OR isnull(ProductItem,0)<>'0')" & _
            " And (FrmValue<>30 OR isnull(OfferItem,0)<>'0')" & _
            " And (FrmValue<>31 OR isnull(OfferItem,0)<>'0')" & _
            " And DateGr +' '+ TimeIN  BETWEEN @TimeFrom AND @TimeTo" & WHERStr & " Group By FrmValue,PrCuID,ItemID,OfferItem,ProductItem", SqlConstring)
        AddItemParameters(Ad)
        Ad.SelectCommand.Parameters.AddWithValue("@TimeFrom", StrTime)
        Ad.SelectCommand.Parameters.AddWithValue("@TimeTo", StrTime1)
        cmd = New SqlCommandBuilder(Ad)
        ' Empties every table in Tb, including ViewItemsMove1 from the previous refresh, so this
        ' fill and the later item fill start from no rows.
        Tb.Clear()
        Ad.Fill(Tb, "ViewAllInvoiceItems")
        ' Same query for everything strictly before @TimeFrom, with no upper bound and with
        ' TypeItems 1 and 6 left out. It feeds only the Old figures folded into OtyO.
        Ad = New SqlDataAdapter("Select FrmValue,PrCuID,ItemID,OfferItem,ProductItem,Sum((Quantity+QuantityBouns)*QuantityFull) as QtyTotal,Sum(-Quantity+QuantityBouns) as QtyStock" & _
                                " from ViewAllInvoice_InvoiceDetails where  FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31)" & _
                                " And (FrmValue<>23 OR isnull(ProductItem,0)<>'0')" & _
                                " And (FrmValue<>30 OR isnull(OfferItem,0)<>'0')" & _
                                " And (FrmValue<>31 OR isnull(OfferItem,0)<>'0')" & _
                                " And DateGr +' '+ TimeIN  < @TimeFrom" & WHERStr & " And TypeItems not in (1,6) Group By FrmValue,PrCuID,ItemID,OfferItem,ProductItem", SqlConstring)
        ' A new adapter has a new command, so the item parameters have to be added again.
        AddItemParameters(Ad)
        Ad.SelectCommand.Parameters.AddWithValue("@TimeFrom", StrTime)
        cmd = New SqlCommandBuilder(Ad)
        Ad.Fill(Tb, "ViewAllInvoiceItemsOld")
    End Function
    Private Sub AddItemParameters(ByVal Adapter As SqlDataAdapter)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
    End Sub
    ''' <summary>
    ''' Sums one column of ViewItemsMove1 over all its rows, rounded to 2 places. A missing table or
    ''' column yields 0 instead of an error.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewItemsMove1").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim Rowd As DataRow
            ' The separator row carries zeros, so it adds nothing when the sums are taken over the
            ' whole table afterwards.
            Rowd = Tb.Tables("ViewItemsMove1").NewRow
            Rowd("ItemID") = "====="
            Rowd("ItemName") = "======="

            Rowd("OtyO") = 0
            Rowd("QtyIn") = 0
            Rowd("QtyOut") = 0
            Rowd("QtyP") = 0
            Rowd("QtyS") = 0
            Rowd("EditS") = 0
            Rowd("EditA") = 0
            Rowd("QtyInT") = 0
            Rowd("QtyInR") = 0
            Rowd("Diff") = 0
            Tb.Tables("ViewItemsMove1").Rows.Add(Rowd)
            ' The totals row leaves ItemID empty. Its sums are computed before it is added, so it
            ' does not count itself.
            Rowd = Tb.Tables("ViewItemsMove1").NewRow
            Rowd("ItemName") = Clsmain.GetMsg("TotalN")
            Rowd("QtyIn") = SumTotal("QtyIn")
            Rowd("QtyOut") = SumTotal("QtyOut")
            Rowd("OtyO") = SumTotal("OtyO")
            Rowd("QtyP") = SumTotal("QtyP")
            Rowd("QtyS") = SumTotal("QtyS")
            Rowd("EditS") = SumTotal("EditS")
            Rowd("EditA") = SumTotal("EditA")
            Rowd("QtyInT") = SumTotal("QtyInT")
            Rowd("QtyInR") = SumTotal("QtyInR")
            Rowd("Diff") = SumTotal("Diff")
            Tb.Tables("ViewItemsMove1").Rows.Add(Rowd)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmMovementItems for the clicked item by passing its number through the shared ItemNo,
    ''' and shows it as a child of the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            ' The totals row has no ItemID, so its value text is empty and double-clicking it
            ' opens nothing.
            If Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString() <> "" Then
                ItemNo = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                Dim FrmInvoice As New FrmMovementItems
                FrmInvoice.MdiParent = Me.MdiParent
                FrmInvoice.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Without cost permission, PriceCost and Net cells are replaced by asterisks of the same
    ''' length; for example, 125.50 is shown as ******.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If CostHide = False Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Net") Then
                    If e.Value IsNot Nothing Then e.Value = New String("*"c, e.Value.ToString.Length)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the start date from the stored setting, resets the type, status and balance combos to
    ''' "all", and fills the lookup combos. The grid itself is filled later in Shown.
    ''' </summary>
    Private Sub FrmAllMovementItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
        FillComboBoxes()
        ' A non-empty ItemNo, set through GetItem or by another form, preselects that item number
        ' and shows its name in the current language.
        If ItemNo <> "" Then
            CmbItemFromNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemFromNo.Text)
            If currentLanguage = "en-Us" Then CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemFromNo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language while an item name is typed.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData for items and copies the chosen number back. Errors are
    ''' skipped by On Error Resume Next.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "4" : sho.ShowDialog()
                CmbItemFromNo.Text = sho.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "4" : sho.ShowDialog()
                CmbItemName.Text = sho.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' The same Ctrl search pattern is used on each lookup combo below, each with its own search
    ''' code. A returned "0" leaves the current selection unchanged.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "10" : sho.ShowDialog() ''Groups
                If sho.NOR <> "0" Then CmbGroups.SelectedValue = sho.NOR
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "11" : sho.ShowDialog() ''Classification
                If sho.NOR <> "0" Then CmbClass.SelectedValue = sho.NOR
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "13" : sho.ShowDialog() ''Company
                If sho.NOR <> "0" Then CmbCompany.SelectedValue = sho.NOR
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "14" : sho.ShowDialog() ''Store 
                If sho.NOR <> "0" Then CmbWarehouse.SelectedValue = sho.NOR
        End Select
    End Sub
    Private Sub CmbCustomerName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "20" : sho.ShowDialog() ''معرف العملاء 
                If sho.NOR <> "0" Then CmbCustomerName.SelectedValue = sho.NOR
        End Select
    End Sub
    Private Sub CmbProviderName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "21" : sho.ShowDialog() ''معرف الموردين
                If sho.NOR <> "0" Then CmbProviderName.SelectedValue = sho.NOR
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "26" : sho.ShowDialog() ''مندوب المبيعات
                If sho.NOR <> "0" Then CmbNameSalesman.SelectedValue = sho.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Focus returns to the cost center combo after the key is handled, whether or not the search
    ''' dialog was shown.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "1" : sho.ShowDialog()
                If sho.NOR <> "0" Then CmbCostCenter.SelectedValue = sho.NOR
        End Select
        CmbCostCenter.Focus()
    End Sub

    ''' <summary>
    ''' Loads each filter combo and sets it to 0, which the query builders treat as "all". Branch is
    ''' the exception and defaults to the logged-in BranchID.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim sql As String
        Dim FTb As New DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, FTb, sql, "1")
        CmbGroups.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, FTb, sql, "1")
        CmbClass.SelectedValue = 0
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, FTb, sql, "1")
        CmbBranchName.SelectedValue = BranchID
        ' Customer and provider lists differ only in FrmValueCust (0 or 1), and both are limited
        ' to the logged-in branch.
        sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, FTb, sql, "1")
        CmbCustomerName.SelectedValue = 0
        sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, FTb, sql, "1")
        CmbProviderName.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, FTb, sql, "1")
        CmbCompany.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, FTb, sql, "2")
        CmbCostCenter.SelectedValue = 0
        ' A non-zero CostCenterPosID locks the cost center to that value, so every refresh is
        ' limited to it; SalesmanPosID below does the same for the salesman.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        sql = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, FTb, sql, "1")
        CmbWarehouse.SelectedValue = 0
        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, FTb, sql, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus like Tab, F7 refreshes and F5 prints when the matching button is enabled,
    ''' and Escape closes the form. The function otherwise returns False, so keys continue to their
    ''' normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Enter) Then SendKeys.Send("{TAB}")
        If (keyData = Keys.F7) Then If BtnShow.Enabled Then FillGridAccount() Else Return 0
        If (keyData = Keys.F5) Then If BtnPrint.Enabled Then BTNPRINTED() Else Return 0
        If (keyData = Keys.Escape) Then Me.Close()
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Loads the user's permission string for the current branch, applies it, and only then fills
    ''' the grid, so masking and the branch lock are in place for the first display.
    ''' </summary>
    Private Sub FrmAllMovementItems_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub
    ''' <summary>
    ''' Stores the item number that the next load of this form will prefill.
    ''' </summary>
    Public Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function

    Private Sub BtnPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and header text by language and hands over the whole of Tb, with
    ''' ViewItemsMove1 as the table name. The report therefore shows exactly what the grid holds,
    ''' including the separator and totals rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim FWHERStr As String = ""
            Dim StrTime As String = "" : Dim StrTime1 As String = ""
            StrTime = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
            StrTime1 = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)
            Dim Header As String = ""
            Dim NameRpt As String = ""
            If currentLanguage = "ar-Sa" Then
                NameRpt = Application.StartupPath & "\InventoryMovementItems.rpt"
                Header = " تقرير حركة الاصناف " & " من تاريخ : " & StrTime & " إلى تاريخ : " & StrTime1 & ""
            ElseIf currentLanguage = "en-Us" Then
                NameRpt = Application.StartupPath & "\InventoryMovementItemsEng.rpt"
                Header = " Report Of Movements Items " & " From Date : " & StrTime & " To Date : " & StrTime1 & ""
            End If
            Dim Obj As New Reports.ClsReport
            Obj.SetvaluesForReport("", Tb, NameRpt, "ViewItemsMove1")
            Dim frmReport As New Reports.FrmMainReport
            ' CostHide is passed along so the report can apply the same cost masking as the grid.
            frmReport.GetValueHi(2, Header, CostHide)
            frmReport.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Ctrl search for the upper item number, copied back as chosen.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "4" : sho.ShowDialog()
                CmbItemToNo.Text = sho.NOR
        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sho As New FrmSearchData : sho.Frm = "16" : sho.ShowDialog() ''Branch Name
                If sho.NOR <> "0" Then CmbBranchName.SelectedValue = sho.NOR
        End Select
    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub
End Class
