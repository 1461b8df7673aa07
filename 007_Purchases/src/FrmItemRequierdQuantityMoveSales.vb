' Builds a per-item quantity report: FillGridAccount first calls FillAllItems, which clears the
' shared DataSet Tb and loads invoice quantities summed per item and per FrmValue over the chosen
' dates into table ViewAllInvoiceItems. It then loads the filtered item list from ViewItems into
' table EViewMovementItems. SumQty joins the two by ItemID to compute incoming, outgoing, balance,
' a percentage, a projected quantity and a priced total. Rows may then be dropped by balance sign,
' and ADDTotal appends a separator row and a totals row. Printing and the transfer buttons pass
' EViewMovementItems on to a report or another form, so they depend on a prior successful
' FillGridAccount.
Imports System.Data.SqlClient
Public Class FrmItemRequierdQuantityMoveSales
    ''' <summary>
    ''' Shared helper used for tree-group lookups, messages, settings, combo filling and keyboard
    ''' switching throughout the form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Tb holds both working tables and is reused on every run; Ad and cmd are replaced on each
    ''' FillAllItems call.
    ''' </summary>
    Dim Tb As New DataSet, Ad As SqlDataAdapter, cmd As SqlCommandBuilder
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' True when the user holds the cost permission; DGVINVOICE_CellFormatting masks the price and
    ''' total columns only while this is False.
    ''' </summary>
    Dim CostHide As Boolean = True
    ''' <summary>
    ''' Reads PermissionString, which must already be loaded (the Shown handler does this), and
    ''' switches the show, print and transfer buttons plus the CostHide flag.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim C As New Classes.ClsPermissions
        CostHide = C.HasPermission(PermissionString, 344)
        BtnShow.Enabled = C.HasPermission(PermissionString, 234)
        BtnPrint1.Enabled = C.HasPermission(PermissionString, 235)
        BtnTransfer.Enabled = C.HasPermission(PermissionString, 183)
    End Sub

    ''' <summary>
    ''' Runs the whole report: invoice sums first, then the item list, then the SumQty calculation,
    ''' the balance filter, the totals rows and the cursor move. Any exception skips the remaining
    ''' steps silently, but DBOperation and closing the wait form still run.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim Condition As String = ""
        Dim OrderNO As String = ""
        Dim PriceType As String = ""
        Dim f As New Classes.FrmPleaseWait
        f.Show()
        Application.DoEvents()
        Try
            ' Must come first: FillAllItems calls Tb.Clear, so filling EViewMovementItems before
            ' it would wipe the item rows just loaded.
            FillAllItems()
            ' A combo value of "0" means no filter; any other value is appended as an And clause
            ' onto the fixed WHERE anchor.
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Condition += " And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                Condition += " And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The LoadTreeGroup result is placed inside an IN list, so it has to be a
                ' comma-separated set of codes; the level argument differs for groups (2) and
                ' companies (6).
                Dim Str = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Condition += " And MDCodeGroup  in (" & Str & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim Str = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Condition += " And MDCodeGroup1  in (" & Str & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Condition += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            ' Both bounds give a BETWEEN range; a single bound alone is used as an exact ItemID
            ' match rather than an open range.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Condition += " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Condition += " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Condition += " And ItemID = @ItemToNo"
            End If

            ' Matches the typed text anywhere in either the Arabic or the English name, passed as
            ' a parameter.
            If CmbItemName.Text.Trim <> "" Then
                Condition += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            ' The first entry means all types, so the stored TypeItems value is the list index
            ' minus one; for example, index 3 filters TypeItems=2.
            If CmbType.SelectedIndex = 0 Then
            Else
                Condition += "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            ' Restricts the list to items that appear on at least one invoice with the chosen
            ' FrmValue set in the current FinancialID; index 0 (and any other index) uses all four
            ' values.
            If CmbOrderDoc.SelectedIndex = 1 Then
                Condition += " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue in (9,10)  and FinancialID=" & FinancialID & "))"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Condition += " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue in (12,13)  and FinancialID=" & FinancialID & "))"
            Else
                Condition += " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode in (select InvoiceCode from AllInvoices where FrmValue in (9,10,12,13)  and FinancialID=" & FinancialID & "))"
            End If

            ' Chooses which price column is reported as PriceAverage; index 2 selects PriceAverage
            ' itself, the form's default set in Load.
            If CmbPrice.SelectedIndex = 0 Then
                PriceType = "PriceSales"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                PriceType = "PriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                PriceType = "PriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                PriceType = "MinPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                PriceType = "WholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                PriceType = "UnitPriceCostOpen"
            End If


            ' Ordering by name follows the UI language; with any language other than the two
            ' checked, OrderNO stays empty and no ORDER BY is added.
            If CmbOrder.SelectedIndex = 0 Then
                OrderNO = "Order by ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    OrderNO = "Order by ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    OrderNO = "Order by ItemNameEng"
                End If
            ElseIf CmbOrder.SelectedIndex = 2 Then
                OrderNO = "Order by Groups"
            End If


            Dim ItemName As String = ""
            Dim Groups As String = ""
            Dim Units As String = ""
            Dim CompName As String = ""

            ' Column names are switched by language but aliased back to fixed names in the SELECT,
            ' so the grid and report always see ItemName, Units and Groups.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Groups = "Groups"
                Units = "Units"
                CompName = "CompName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Groups = "GroupsEng"
                Units = "UnitsEng"
                CompName = "CompName"
            End If

            Dim Con As New SqlConnection

            Dim SqlCmd As New SqlCommand
            Con.ConnectionString = SqlConstring
            Con.Open()
            SqlCmd = Con.CreateCommand
            SqlCmd.CommandType = CommandType.Text

            ' Placeholder columns (QtyIn, InAmount, QtyOut, OutAmount, QtyC, Total) come back as
            ' zero or empty and are filled in by SumQty. OtyO is the summed QuantityIn from
            ' ViewItems and seeds QtyIn. BranchID <>'' gives the WHERE a first clause so every
            ' appended filter can start with And.
            SqlCmd.CommandText = "Select ItemID," & ItemName & " as ItemName," & Units & " As Units," & Groups & " As Groups,Sum(QuantityIn) as OtyO,0.00 as QtyIn,'' as InAmount,0.00 as QtyOut,0.00 as OutAmount,0.00 as QtyC,Max(" & PriceType & ") as PriceAverage,0.00 as Total,min(UnitBarcode) As UnitBarcode," & CompName & " as CompName from ViewItems where  BranchID <>'' " & Condition & " Group By ItemID," & ItemName & "," & Groups & "," & Units & "," & CompName & " " & OrderNO
            ' All three parameters are always added even when Condition does not reference them;
            ' only the names present in the text are used by the query.
            SqlCmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            SqlCmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            SqlCmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Dim DA As New SqlDataAdapter(SqlCmd.CommandText, Con)
            DA.SelectCommand = SqlCmd
            ' Tb was cleared by FillAllItems, so this fill replaces the rows of the previous run,
            ' totals rows included.
            DA.Fill(Tb, "EViewMovementItems")
            ' Needs both tables filled; it reads ViewAllInvoiceItems for every row of
            ' EViewMovementItems.
            SumQty()
            ' Index 1 keeps only positive balances, 2 only negative, 3 only zero; index 0 keeps
            ' every row.
            If CmbQtyBalance.SelectedIndex = 1 Then
                For X As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(X)("QtyC") > 0 Then
                    Else
                        Tb.Tables("EViewMovementItems").Rows(X).BeginEdit()
                        ' Delete only marks the row until AcceptChanges, so the row count and
                        ' indexes stay stable while the loop runs forward.
                        Tb.Tables("EViewMovementItems").Rows(X).Delete()
                    End If
                Next
                ' Physically removes the marked rows before the table is bound and the totals are
                ' summed.
                Tb.Tables("EViewMovementItems").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                For X As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(X)("QtyC") < 0 Then
                    Else
                        Tb.Tables("EViewMovementItems").Rows(X).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(X).Delete()
                    End If
                Next
                Tb.Tables("EViewMovementItems").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                For X As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
                    If Tb.Tables("EViewMovementItems").Rows(X)("QtyC") = 0 Then
                    Else
                        Tb.Tables("EViewMovementItems").Rows(X).BeginEdit()
                        Tb.Tables("EViewMovementItems").Rows(X).Delete()
                    End If
                Next
                Tb.Tables("EViewMovementItems").AcceptChanges()
            End If

            ' Binding happens before ADDTotal, so the two summary rows appear in the grid and fire
            ' RowsAdded.
            DGVINVOICE.DataSource = Tb.Tables("EViewMovementItems")
            Con.Close()
            ' Totals are taken after the balance filter, so they cover only the rows left visible.
            ADDTotal()
            ' Runs last so the current cell lands on the totals row at the bottom.
            MoveRow()

        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        f.Close()
    End Sub
    ''' <summary>
    ''' Loads invoice movement for the date range into ViewAllInvoiceItems and clears every table in
    ''' Tb first. Invoice-level filters (FrmValue, branch, warehouse) go straight into Condition2;
    ''' item-level filters are gathered in Condition and applied through a subquery on Items.
    ''' </summary>
    Public Function FillAllItems()
        Dim Condition2 As String = ""

        ' Uses the same FrmValue sets as the document filter in FillGridAccount, so both queries
        ' look at the same invoices.
        If CmbOrderDoc.SelectedIndex = 1 Then
            Condition2 += " And FrmValue in (9,10)"
        ElseIf CmbOrderDoc.SelectedIndex = 2 Then
            Condition2 += " And FrmValue in (12,13)"
        Else
            Condition2 += " And FrmValue in (9,10,12,13)"
        End If

        If CmbBranchName.SelectedValue = "0" Then
        Else
            Condition2 += "  And BranchID=" & CmbBranchName.SelectedValue & ""
        End If
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            Condition2 += "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        ' Item attributes are not filtered on the invoice view directly; they are gathered here
        ' and wrapped in a subquery only if at least one was set.
        Dim Condition As String = ""
        If CmbGroups.SelectedValue = "0" Then
        Else
            Dim Str = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
            Condition += " And MDCodeGroup  in (" & Str & ") "
        End If

        If CmbCompany.SelectedValue = "0" Then
        Else
            Dim Str = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
            Condition += " And MDCodeGroup1  in (" & Str & ") "
        End If

        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            Condition += " And ItemID Between @ItemFromNo and @ItemToNo"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            Condition += " And ItemID = @ItemFromNo"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            Condition += " And ItemID = @ItemToNo"
        End If

        If CmbItemName.Text.Trim <> "" Then
            Condition += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
        End If

        If CmbType.SelectedIndex = 0 Then
        Else
            Condition += "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If

        If CmbClass.SelectedValue = 0 Then
        Else
            Condition += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If
        If Condition <> "" Then
            ' ID <>0 is the anchor clause that lets every collected condition begin with And.
            Condition2 += " And ItemID in (Select ItemID from Items where ID <>0 " & Condition & ")"
        End If

        ' FrmValue 12 adds to QtyIn and 13 subtracts from it; 9 adds to QtyOut and 10 subtracts.
        ' Each quantity is (Quantity + QuantityBouns) * QuantityFull, for example (3 + 1) * 12 =
        ' 48. Grouping by ItemID and FrmValue leaves up to four rows per item, which SumQty adds
        ' back together.
        Ad = New SqlDataAdapter("SELECT ItemID,SUM(CASE WHEN FrmValue = 12 THEN (Quantity + QuantityBouns) * QuantityFull WHEN FrmValue = 13 THEN -1 * (Quantity + QuantityBouns) * QuantityFull ELSE 0 END) AS QtyIn,
                                               SUM(CASE WHEN FrmValue = 9 THEN (Quantity + QuantityBouns) * QuantityFull WHEN FrmValue = 10 THEN -1 * (Quantity + QuantityBouns) * QuantityFull  ELSE 0 END) AS QtyOut
                                               From ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'" & Condition2 & " Group By ItemID,FrmValue", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Clears rows in all tables of Tb, including the EViewMovementItems left from the previous
        ' run; the table schemas remain.
        Tb.Clear()
        Ad.Fill(Tb, "ViewAllInvoiceItems")


    End Function
    ''' <summary>
    ''' Moves the grid's current cell to the last row, which after ADDTotal is the totals row;
    ''' errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' For each item row it builds the figures from OtyO and the ItemID-filtered sums in
    ''' ViewAllInvoiceItems. Example with a ten-day range and TxtDayNo 15: OtyO 5, invoice QtyIn 20
    ''' and QtyOut 30 give QtyIn 25 and QtyC -5. InAmount is then 30/25 = "120 %", OutAmount is
    ''' 30/10*15 - (-5) = 50, and Total is 50 times the row price.
    ''' </summary>
    Sub SumQty()
        ' Inclusive day count: equal from and to dates give 1; a to date before the from date
        ' gives zero or less.
        Dim CountDay As String = DateDiff("D", DTFrom.Text, DTTo.Text, FirstDayOfWeek.Sunday) + 1
        For X As Integer = 0 To Tb.Tables("EViewMovementItems").Rows.Count - 1
            ' When checked, the ViewItems quantity is ignored and QtyIn comes from invoices alone.
            If ChkOpenBalance.Checked Then
                Tb.Tables("EViewMovementItems").Rows(X)("OtyO") = 0
            End If

            ' When an item has no invoice rows, Compute returns DBNull, whose text is empty, so
            ' Val yields 0 and QtyIn falls back to OtyO.
            Tb.Tables("EViewMovementItems").Rows(X)("QtyIn") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(X)("OtyO")) + Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyIn)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(X)("ItemID").ToString & "' ").ToString), 2)
            Tb.Tables("EViewMovementItems").Rows(X)("QtyOut") = Math.Round(Val(Tb.Tables("ViewAllInvoiceItems").Compute("SUM(QtyOut)", "ItemID='" & Tb.Tables("EViewMovementItems").Rows(X)("ItemID").ToString & "' ").ToString), 2)
            ' Balance is incoming minus outgoing, rounded to two decimals.
            Tb.Tables("EViewMovementItems").Rows(X)("QtyC") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyIn")) - Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyOut")), 2)
            ' Guards the division; InAmount is a text column, so it stores a formatted percentage
            ' rather than a number.
            If Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyIn")) <> 0 Then
                Tb.Tables("EViewMovementItems").Rows(X)("InAmount") = (Math.Round((Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyOut")) / Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyIn"))) * 100, 2)) & " %"
            Else
                Tb.Tables("EViewMovementItems").Rows(X)("InAmount") = "0 %"
            End If

            ' Projects average daily outgoing over TxtDayNo days and subtracts the current
            ' balance; when the day count is not positive, only the negated balance is used.
            If Val(CountDay) > 0 Then
                Tb.Tables("EViewMovementItems").Rows(X)("OutAmount") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyOut")) / Val(CountDay) * Val(TxtDayNo.Text) - Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyC")), 2)
            Else
                Tb.Tables("EViewMovementItems").Rows(X)("OutAmount") = Math.Round(-Val(Tb.Tables("EViewMovementItems").Rows(X)("QtyC")), 2)
            End If
            ' Prices the projected quantity with whichever price column CmbPrice chose.
            Tb.Tables("EViewMovementItems").Rows(X)("Total") = Math.Round(Val(Tb.Tables("EViewMovementItems").Rows(X)("PriceAverage")) * Val(Tb.Tables("EViewMovementItems").Rows(X)("OutAmount")), 2)
        Next X
    End Sub

    ''' <summary>
    ''' Sums the named column over every row currently in EViewMovementItems, rounded to two
    ''' decimals; an empty table gives DBNull, which Val turns into 0, and any exception also yields
    ''' 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("EViewMovementItems").Compute("Sum(" & T & ")", [String].Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row, then a totals row; the separator's numeric cells are zero, so
    ''' summing after it is added leaves the totals unchanged.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            ' The "=======" ItemName is the marker at which DGVINVOICE_RowsAdded stops numbering
            ' rows.
            Dim DR As DataRow = Tb.Tables("EViewMovementItems").NewRow
            DR("ItemID") = "====="
            DR("ItemName") = "======="
            DR("QtyIn") = 0
            DR("QtyOut") = 0
            DR("QtyC") = 0
            DR("OutAmount") = 0
            DR("Total") = 0
            Tb.Tables("EViewMovementItems").Rows.Add(DR)

            ' Each SumTotal call runs before this row is added, so the totals do not count
            ' themselves.
            DR = Tb.Tables("EViewMovementItems").NewRow
            DR("ItemID") = ""
            DR("ItemName") = Clsmain.GetMsg("TotalN")

            DR("QtyOut") = SumTotal("QtyOut")
            DR("QtyIn") = SumTotal("QtyIn")
            DR("OutAmount") = SumTotal("OutAmount")
            DR("QtyC") = SumTotal("QtyC")
            DR("Total") = SumTotal("Total")

            Tb.Tables("EViewMovementItems").Rows.Add(DR)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog; its returned number replaces the text even if
    ''' the dialog is dismissed.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "4"
                SF.ShowDialog()
                CmbItemFromNo.Text = SF.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "4"
                SF.ShowDialog()
                CmbItemToNo.Text = SF.NOR
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "4"
                SF.ShowDialog()
                CmbItemName.Text = SF.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Same Ctrl search pattern, but the group is set only when the dialog returns something other
    ''' than "0", so an existing selection survives a cancelled search.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "10"
                SF.ShowDialog()
                If SF.NOR <> "0" Then
                    CmbGroups.SelectedValue = SF.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "11"
                SF.ShowDialog()
                If SF.NOR <> "0" Then
                    CmbClass.SelectedValue = SF.NOR
                End If

        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "13"
                SF.ShowDialog()
                If SF.NOR <> "0" Then
                    CmbCompany.SelectedValue = SF.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "14"
                SF.ShowDialog()
                If SF.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = SF.NOR
                End If
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SF As New BasicData.FrmSearchData
                SF.Frm = "16"
                SF.ShowDialog()
                If SF.NOR <> "0" Then
                    CmbBranchName.SelectedValue = SF.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets defaults: DTFrom from the "D" setting, price by average, all balances, order by name,
    ''' all document types and all item types, then loads the combos.
    ''' </summary>
    Private Sub FrmItemRequierdQuantityMoveSales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DTFrom.Text = Clsmain.GetSetting("D")

        CmbPrice.SelectedIndex = 2

        CmbQtyBalance.SelectedIndex = 0

        CmbOrder.SelectedIndex = 1

        CmbOrderDoc.SelectedIndex = 0

        CmbType.SelectedIndex = 0

        FillComboBoxes()

    End Sub

    ''' <summary>
    ''' The name box switches the keyboard to match the UI language, because names are matched in
    ''' both languages.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Fills the branch, group, company and class combos; branch defaults to the global BranchID,
    ''' while the others start at 0, meaning no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim SqlString As String
        Dim ds As New DataSet
        SqlString = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, ds, SqlString, "1")
        CmbBranchName.SelectedValue = BranchID

        Dim ds1 As New DataSet
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds1, SqlString, "1")
        CmbGroups.SelectedValue = 0

        Dim ds2 As New DataSet
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds2, SqlString, "1")
        CmbCompany.SelectedValue = 0

        Dim ds3 As New DataSet
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds1, SqlString, "1")
        CmbClass.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Enter moves focus like Tab, F4 prints and F7 shows, each only when its
    ''' button is enabled so permissions apply; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F4 Then
            If BtnPrint1.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else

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
    ''' Prints the bound table through a language-specific report file located next to the
    ''' executable; it does nothing when the grid is empty, and errors are ignored.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count <= 0 Then
                Exit Function
            End If

            Dim ReportName As String = ""
            Dim STR As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\ItemRequierdQuantityMoveSales.rpt"
                STR = " تقرير الكميات المطلوبة حسب المبيعات : " & DTFrom.Text & " إلى تاريخ :" & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ItemRequierdQuantityMoveSalesEng.rpt"
                STR = " Report Quantities Required By Sales From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim rptfrm As New Reports.ClsReport
            ' The report receives the whole DataSet and the table name, so it prints the separator
            ' and totals rows added by ADDTotal.
            rptfrm.SetvaluesForReport("", Tb, ReportName, "EViewMovementItems")

            Dim FrmR As New Reports.FrmMainReport
            Dim Branch As String = ""
            Branch = CmbBranchName.Text & " - " & CmbWarehouse.Text
            ' Passes the header text, the chosen document type, the branch and warehouse text, and
            ' CostHide, so the report can follow the same cost permission as the grid.
            FrmR.GetValueHi5(3, STR, CmbOrderDoc.Text, Branch, CostHide, 0)
            FrmR.Show()

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Opens the item card for the current row's ItemID inside the same MDI parent; errors are
    ''' ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Dim F As New BasicData.FrmItems
            F.MdiParent = Me.MdiParent
            F.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            F.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides price and total values behind asterisks of equal length for users without the cost
    ''' permission.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ' Masking applies only to the cost-based price choices (PriceCost, PriceAverage,
        ' UnitPriceCostOpen); sales, minimum and wholesale prices are always shown.
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If CostHide = False Then
                If Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Total") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs once the combos exist: permissions are loaded for the branch currently selected, then
    ''' the warehouse list is built for that branch, and the first report is shown automatically.
    ''' </summary>
    Private Sub FrmItemRequierdQuantityMoveSales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        CmbBranchName_SelectionChangeCommitted(sender, e)
        FillGridAccount()
    End Sub

    ''' <summary>
    ''' Rebuilds the warehouse list for the chosen branch, or for all branches when the value is 0,
    ''' then resets the warehouse to 0 so no stale warehouse filter remains.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Dim SqlString As String = ""
        Dim ds As New DataSet

        If CmbBranchName.SelectedValue = 0 Then
            SqlString = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted"
        Else
            SqlString = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & CmbBranchName.SelectedValue & " "
        End If
        Clsmain.filldataset(CmbWarehouse, ds, SqlString, "1")
        CmbWarehouse.SelectedValue = 0

    End Sub


    ''' <summary>
    ''' Renumbers column S from 1 on every row addition and stops at the separator, so the separator
    ''' and totals rows get no serial number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim count As Integer = 1
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                If row.Cells("ItemName").Value = "=======" Then
                    Exit For
                End If
                row.Cells("S").Value = count
                count = count + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets through only Enter (13), NUL (0), Backspace (8) and numeric characters; anything else
    ''' is swallowed.
    ''' </summary>
    Private Sub TxtDayNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransfer.Click
        TrasferToOrder("O")

    End Sub
    Private Sub BtnSubBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubBranch.Click
        TrasferToOrder("S")
    End Sub

    ''' <summary>
    ''' Sends the report to another form after a Yes/No confirmation. "O" opens a purchase order
    ''' with the full EViewMovementItems table, separator and totals rows included; "S" opens the
    ''' branch shortages form without passing any data.
    ''' </summary>
    Public Function TrasferToOrder(ByVal T As String)
        Try
            Dim StrMsg As String = ""
            ' Two rows or fewer means only the separator and totals rows, or nothing, so there is
            ' no item to transfer.
            If DGVINVOICE.Rows.Count <= 2 Then
                Exit Function
            End If
            Dim S As String = MessageBox.Show(Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            If S = vbYes Then
            Else
                Exit Function
            End If
            If T = "O" Then
                Dim FrmP As New FrmOrderPurchase
                FrmP.MdiParent = Me.MdiParent
                FrmP.DTRe = Tb.Tables("EViewMovementItems")
                FrmP.Show()
            ElseIf T = "S" Then
                Dim FrmP As New FrmOrderShortagesBranches
                FrmP.MdiParent = Me.MdiParent
                FrmP.Show()
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
