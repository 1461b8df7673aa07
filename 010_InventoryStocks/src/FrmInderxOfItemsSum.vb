' Builds a stock summary per item, unit and branch from SQL views and shows it in DGVINVOICE, with
' options to print it or export it to a text file. Load fills the filter combo boxes and sets
' their defaults. Shown loads the user's permission string and applies it to the buttons and to
' CostHide. The Show button or F7 runs FillGridSearch, which queries into the shared DataSet Tb,
' splits quantities across units, appends separator and total rows, zeroes hidden columns and
' moves to the last row. Printing, export and the cost masking in CellFormatting all read that
' same table or grid.
Imports Classes
Public Class FrmInderxOfItemsSum
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single "ViewIndexOfItems" table that every search refills and that the grid,
    ''' totals, printing and export all read.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Starts True, so nothing is masked until the Shown handler reads permission 344; the grid
    ''' masks cost figures only while this is False.
    ''' </summary>
    Private CostHide As Boolean = True
    Private Sub FrmInderxOfItemsSum_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        ' Index 1 orders by item name. Index 2 of CmbPrice selects the PriceAverage column in
        ' FillGridSearch. Index 0 on Type and QtyBalance means no filter.
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
        CmbPrice.SelectedIndex = 2
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        ' Switches the input keyboard to match the UI language; any other language value leaves
        ' the keyboard unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
   
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            ' Item numbers are always typed with the EN layout, and any failure to switch is
            ' ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        ' With On Error Resume Next, a failure in the search dialog moves on to the next statement
        ' instead of raising.
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog in mode "4" and copies the chosen NOR into the
            ' from-number box.
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemFromNo.Text = Frm.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemToNo.Text = Frm.NOR
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                ' This lookup uses the same dialog mode as the number fields but copies NAMER, the
                ' name, rather than NOR.
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                ' A NOR of "0" means nothing was picked, so the current selection is kept.
                If Frm.NOR = "0" Then Exit Sub
                CmbGroups.SelectedValue = Frm.NOR
        End Select
    End Sub

    
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then Exit Sub
                CmbClass.SelectedValue = Frm.NOR
        End Select
    End Sub
   
    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "12"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then Exit Sub
                CmbModelName.SelectedValue = Frm.NOR
        End Select
    End Sub
   
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then Exit Sub
                CmbCompany.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then Exit Sub
                CmbWarehouse.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then Exit Sub
                CmbBranchName.SelectedValue = Frm.NOR
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "15"
                Frm.ShowDialog()
                If Frm.NOR = "0" Then Exit Sub
                CmbUnit.SelectedValue = Frm.NOR
        End Select
    End Sub
   
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ' Runs on every cell format event, so the Total cell of each row is tinted Lavender as
        ' rows are painted.
        DGVINVOICE(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender

        ' Only the cost-based price choices (indexes 1, 2 and 5, which are PriceCost, PriceAverage
        ' and UnitPriceCostOpen in FillGridSearch) are masked, and only when CostHide is False.
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If CostHide = False Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Total") Then
                    If e.Value IsNot Nothing Then
                        ' Replaces the shown text with one asterisk per character, so "125.5" is
                        ' drawn as "*****" while the underlying value stays in Tb.
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills each filter combo from its lookup query and selects value 0, which FillGridSearch
    ''' treats as "no filter". The branch combo is the exception and starts on the current BranchID.
    ''' </summary>
    Sub FillComboBoxes()

        Dim SqlStr As String
        Dim Ds As DataSet = New DataSet
        ' Sets up autocomplete on the two item-number boxes and the item-name box.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, Ds, SqlStr, "1")
        CmbUnit.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, SqlStr, "1")
        CmbGroups.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, SqlStr, "1")
        CmbClass.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Ds, SqlStr, "1")
        CmbModelName.SelectedValue = 0

        SqlStr = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Ds, SqlStr, "1")
        CmbWarehouse.SelectedValue = 0

        SqlStr = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Ds, SqlStr, "1")
        ' The branch defaults to the logged-in branch, and the Shown handler later reads the
        ' permission string for whichever branch is selected here.
        CmbBranchName.SelectedValue = BranchID
        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, SqlStr, "1")
        CmbCompany.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
        Clsmain.filldataset(CmbSize, Ds, SqlStr, "1")
        CmbSize.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
        Clsmain.filldataset(CmbColor, Ds, SqlStr, "1")
        CmbColor.SelectedValue = 0

        SqlStr = "SELECT VatCode,VatNameArb,VatNameEng FROM CategoriesVat"
        Clsmain.filldataset(CmbVan, Ds, SqlStr, "1")
        CmbVan.SelectedValue = 0

    End Sub

    Private Sub SetThisFormPermissions()
        Dim clsP As New ClsPermissions
        ' Each control is enabled only if the permission string grants the matching code. CostHide
        ' takes the result for code 344, which unmasks cost columns in the grid.
        CmbBranchName.Enabled = clsP.HasPermission(PermissionString, 403)
        BtnShow.Enabled = clsP.HasPermission(PermissionString, 236)
        BtnPrint.Enabled = clsP.HasPermission(PermissionString, 237)
        CostHide = clsP.HasPermission(PermissionString, 344)
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Reads ItemID from the current row and opens the item form for it as a child of the
            ' same MDI parent; any error, such as a row without an ItemID, is swallowed.
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            Dim FrmTest As New BasicData.FrmItems()
            FrmTest.MdiParent = MdiParent
            FrmTest.GetItemNo(ItemNo)
            FrmTest.Show()
        Catch ex As Exception

        End Try
    End Sub

    Sub FormDG()
        For Each Frow As DataGridViewRow In DGVINVOICE.Rows
            If Not Frow.IsNewRow Then
                ' For a row whose WareHouse text equals the localized total label, sets a filler
                ' format on four numeric cells of the row at Rows.Count - 2.
                If Frow.Cells("WareHouse").Value = Clsmain.GetMsg("TotalN") Then
                    DGVINVOICE(DGVINVOICE.Columns("QuantityIn").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE(DGVINVOICE.Columns("QuantityAv").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE(DGVINVOICE.Columns("PriceCost").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs after ADDTotal, so the separator and total rows are zeroed too: with HideQty checked,
    ''' quantity and total become 0 in every row, and with HidePrice checked, price and total become
    ''' 0.
    ''' </summary>
    Function ZeroQty()
        If HideQty.Checked Then
            For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count - 1
                Tb.Tables("ViewIndexOfItems").Rows(i)("QuantityAv") = 0
                Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = 0
            Next

        End If
        If HidePrice.Checked Then
            For i = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count - 1
                Tb.Tables("ViewIndexOfItems").Rows(i)("PriceAverage") = 0
                Tb.Tables("ViewIndexOfItems").Rows(i)("Total") = 0
            Next

        End If
    End Function

    ''' <summary>
    ''' Sums column T over all current rows with DataTable.Compute and rounds to 2 places. An empty
    ''' table yields DBNull, whose text "" gives Val 0, and any error (for example an unknown
    ''' column) also gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewIndexOfItems").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a separator row and then a totals row to Tb. The separator's numeric cells are set
    ''' to 0 so the sums computed after it is added are unchanged; for example, rows totalling 30
    ''' and 12 still sum to 42.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim row As DataRow
            row = Tb.Tables("ViewIndexOfItems").NewRow
            row("WareHouse") = "========="
            row("Groups") = "======="
            row("ItemName") = "================"
            row("Units") = "======"
            row("QuantityIn") = 0
            row("QuantityAv") = 0
            row("Total") = 0
            row("PriceAverage") = 0
            Tb.Tables("ViewIndexOfItems").Rows.Add(row)
            row = Tb.Tables("ViewIndexOfItems").NewRow
            ' The total row is marked by the localized total label in WareHouse and leaves ItemID
            ' empty, so export skips it. PriceAverage is not summed.
            row("WareHouse") = Clsmain.GetMsg("TotalN")
            row("QuantityAv") = SumTotal("QuantityAv")
            row("QuantityIn") = SumTotal("QuantityIn")
            row("Total") = SumTotal("Total")
            Tb.Tables("ViewIndexOfItems").Rows.Add(row)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub FillGridSearch()
        ' Shows the wait form and calls DoEvents so it paints before the blocking query runs. It
        ' is closed after the Try even if the search fails.
        Dim Sc As New FrmPleaseWait
        Sc.Show()
        Application.DoEvents()
        Try
            Dim ContStr As String
            Dim OrderStr As String
            Dim WhereStr As String
            Dim PriceTax As String
            Dim HavingStr As String
            ContStr = ""
            OrderStr = ""
            WhereStr = ""
            PriceTax = ""
            HavingStr = ""

            ' Every filter adds an " And ..." clause, because the base query already has "where
            ' BranchID <>''" for them to extend.
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' Group and company filters are expanded by LoadTreeGroup into a list for an IN
                ' clause, not matched against a single code.
                Dim GroupStr As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WhereStr = WhereStr & " And MDCodeGroup  in (" & GroupStr & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim CompanyStr As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WhereStr = WhereStr & " And MDCodeGroup1  in (" & CompanyStr & ") "
            End If
            '============================================
            If CmbBranchName.SelectedValue = "0" Then
            Else
                WhereStr = WhereStr & "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            '===================================================================
            If CmbClass.SelectedValue = 0 Then
            Else
                WhereStr = WhereStr & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                WhereStr = WhereStr & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            ' Both numbers given gives a BETWEEN range, and only one gives an equality test on
            ' that number. The values travel as the @ItemFromNo and @ItemToNo parameters added
            ' below.
            If CmbItemFromNo.Text.Trim & "" <> "" And CmbItemToNo.Text.Trim & "" <> "" Then
                WhereStr = WhereStr & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim & "" <> "" And CmbItemToNo.Text.Trim & "" = "" Then
                WhereStr = WhereStr & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim & "" = "" And CmbItemToNo.Text.Trim & "" <> "" Then
                WhereStr = WhereStr & " And ItemID = @ItemToNo"
            End If
            ''===========================================================
            If Not CmbItemName.Text.Trim = "" Then
                ' Matches the typed text anywhere in either the local or the English item name.
                WhereStr = WhereStr & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                WhereStr = WhereStr & "  And UnitID='" & CmbUnit.SelectedValue & "'"
                ' The unit filter is also kept in ContStr so the NoU subquery counts only units
                ' matching it.
                ContStr = "  And UnitID='" & CmbUnit.SelectedValue & "'"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                WhereStr = WhereStr & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbSize.SelectedValue = "0" Then
            Else
                WhereStr = WhereStr & "  And SizeID=" & CmbSize.SelectedValue & ""
            End If
            If CmbColor.SelectedValue = "0" Then
            Else
                WhereStr = WhereStr & "  And ColorID=" & CmbColor.SelectedValue & ""
            End If

            If CmbType.SelectedIndex = 0 Then
            Else
                ' Index 0 means any type; other indexes map to TypeItems = index - 1, so index 2
                ' filters TypeItems = 1.
                WhereStr = WhereStr & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            ' Index 0 applies no status filter, index 1 keeps StatsItems 0 and index 2 keeps
            ' StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                WhereStr = WhereStr & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                WhereStr = WhereStr & "  And StatsItems = 1"
            End If
            If CmbVan.SelectedValue <> "0" Then
                WhereStr = WhereStr & "  And TaxCode ='" & CmbVan.SelectedValue & "'"
            End If
            ' With tax shown, the chosen price column becomes a SQL expression that adds AmountVan
            ' percent, so PriceSales 100 with AmountVan 15 gives 115. Without tax it is the bare
            ' column name.
            If FrmShowPriceTax.Checked = True Then
                If CmbPrice.SelectedIndex = 0 Then
                    PriceTax = "((PriceSales)+((PriceSales*AmountVan)/100))"
                ElseIf CmbPrice.SelectedIndex = 1 Then
                    PriceTax = "((PriceCost)+((PriceCost*AmountVan)/100))"
                ElseIf CmbPrice.SelectedIndex = 2 Then
                    PriceTax = "((PriceAverage)+((PriceAverage*AmountVan)/100))"
                ElseIf CmbPrice.SelectedIndex = 3 Then
                    PriceTax = "((MinPrice)+((MinPrice*AmountVan)/100))"
                ElseIf CmbPrice.SelectedIndex = 4 Then
                    PriceTax = "((WholePrice)+((WholePrice*AmountVan)/100))"
                ElseIf CmbPrice.SelectedIndex = 5 Then
                    PriceTax = "((UnitPriceCostOpen)+((UnitPriceCostOpen*AmountVan)/100))"
                End If
            Else
                If CmbPrice.SelectedIndex = 0 Then
                    PriceTax = "PriceSales"
                ElseIf CmbPrice.SelectedIndex = 1 Then
                    PriceTax = "PriceCost"
                ElseIf CmbPrice.SelectedIndex = 2 Then
                    PriceTax = "PriceAverage"
                ElseIf CmbPrice.SelectedIndex = 3 Then
                    PriceTax = "MinPrice"
                ElseIf CmbPrice.SelectedIndex = 4 Then
                    PriceTax = "WholePrice"
                ElseIf CmbPrice.SelectedIndex = 5 Then
                    PriceTax = "UnitPriceCostOpen"
                End If

            End If
            Dim ItemsDescWhere As String = ""
            Dim ItemsDesc As String = ""
            Dim GroupsDesc As String = ""
            Dim UnitsDesc As String = ""
            Dim BranchName As String = ""
            Dim QtyRead As String = ""
            ' QtyRead selects the quantity column used for QuantityAv, the HAVING filter, quantity
            ' sorting and the Total.
            If FrmOpenQtyOnly.Checked = False Then
                QtyRead = "QuantityAv"
            Else
                QtyRead = "QuantityIn"
            End If

            ' The balance filter tests the grouped quantity sum: index 1 keeps positive sums, 2
            ' negative, 3 zero and 4 non-zero; index 0 adds no HAVING.
            If CmbQtyBalance.SelectedIndex = 1 Then
                HavingStr = " HAVING (SUM(" & QtyRead & ") > 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                HavingStr = " HAVING (SUM(" & QtyRead & ") < 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                HavingStr = " HAVING (SUM(" & QtyRead & ") = 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 4 Then
                HavingStr = " HAVING (SUM(" & QtyRead & ") <> 0)"
            End If
            ' Picks the local or English name columns; they are used both in the SELECT list and
            ' in GROUP BY, so the two stay in step.
            If currentLanguage = "ar-Sa" Then
                ItemsDesc = "ItemName"
                GroupsDesc = "Groups"
                UnitsDesc = "Units"
            ElseIf currentLanguage = "en-Us" Then
                ItemsDesc = "ItemNameEng"
                GroupsDesc = "GroupsEng"
                UnitsDesc = "UnitsEng"
            End If
            '=====================================================================================
            If CmbOrder.SelectedIndex = 0 Then
                OrderStr = " Order by ItemID,BranchID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                OrderStr = " Order by " & ItemsDesc & ",BranchID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                OrderStr = " Order by Groups,BranchID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 3 Then
                OrderStr = " Order by Sum(" & QtyRead & ") DESC,BranchID,Qty DESC"
            ElseIf CmbOrder.SelectedIndex = 4 Then
                OrderStr = " Order by Sum(" & QtyRead & ") ASC,BranchID,Qty DESC"
            End If
            '==================================================
            If MainUnitOnly.Checked = True Then

                If currentLanguage = "ar-Sa" Then
                    BranchName = "(Select BWBrWaName from BranchsAndWarehouse Where BWCode=ViewItems.BranchID)"
                ElseIf currentLanguage = "en-Us" Then
                    BranchName = "(Select BWBrWaNameEng from BranchsAndWarehouse Where BWCode=ViewItems.BranchID)"
                End If

                Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & OrderStr & ") as Sr,ItemID," & ItemsDesc & " as ItemName," & UnitsDesc & " as Units," & GroupsDesc & " as Groups,CompName," & BranchName & " as WareHouse,sum(QuantityIn) as QuantityIn, Sum(" & QtyRead & ") as QuantityAv,Max(" & PriceTax & ") as PriceAverage,Round(sum(" & QtyRead & ")*Max(" & PriceTax & "),2) as  Total,Qty as QtyFill from dbo.ViewItems where  BranchID <>''  " & WhereStr & " Group By ItemID," & ItemsDesc & "," & UnitsDesc & "," & GroupsDesc & ",CompName ,BranchID ,Qty" & HavingStr & OrderStr, SqlConstring)
            Else
                If currentLanguage = "ar-Sa" Then
                    BranchName = "(Select BWBrWaName from BranchsAndWarehouse Where BWCode=ViewIndexOfItems.BranchID)"
                ElseIf currentLanguage = "en-Us" Then
                    BranchName = "(Select BWBrWaNameEng from BranchsAndWarehouse Where BWCode=ViewIndexOfItems.BranchID)"
                End If
                ' NoU counts the UnitsItems rows for the item and branch, limited by the unit
                ' filter if one is set, with 0 when none are found.
                Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & OrderStr & ") as Sr,ItemID," & ItemsDesc & " as ItemName," & UnitsDesc & " as Units," & GroupsDesc & " as Groups,CompName," & BranchName & " as WareHouse,sum(QuantityIn) as QuantityIn,Sum(" & QtyRead & ") as QuantityAv,Max(" & PriceTax & ") as PriceAverage,0.00 as  Total,Qty as QtyFill,BranchID as BranchIDR,isnull((select Count(*) from UnitsItems where ItemID=ViewIndexOfItems.ItemID and BranchID=ViewIndexOfItems.BranchID " & ContStr & "),0) as NoU from dbo.ViewIndexOfItems where  BranchID <>'' " & WhereStr & " Group By ItemID," & ItemsDesc & "," & UnitsDesc & "," & GroupsDesc & ",CompName,BranchID ,Qty " & HavingStr & OrderStr, SqlConstring)
            End If
            ' All three parameters are always added, whichever of them the WHERE text actually
            ' references.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clears the previous result so a new search never appends to old rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")

            ' Unit splitting must run before the table is bound and before ADDTotal, so the totals
            ' are summed from the split quantities.
            If Not MainUnitOnly.Checked = True Then
                GetQuantityUnit()
            End If

            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            ADDTotal()
            ZeroQty()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Sc.Close()
    End Sub
    ''' <summary>
    ''' Makes the last grid row current, which scrolls the grid to the totals at the bottom; errors
    ''' are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Walks rows in query order and treats consecutive rows with the same ItemID and BranchIDR as
    ''' one group. The first row's QuantityAv is taken as the group total in CountQty. Each row
    ''' except the NoU-th takes whole packs with integer division and passes the remainder on, and
    ''' the NoU-th row takes the rest with real division and resets Litm to 1.
    ''' </summary>
    Sub GetQuantityUnit()
        Dim CountQty As String = "0"
        Dim ItemNo As String = ""
        Dim BranchID As String = ""
        Dim Litm As Integer = 1

        For jj = 0 To Tb.Tables("ViewIndexOfItems").Rows.Count - 1
            Try
                ' For example, a total of 30 with QtyFill 12 and then 1 (NoU 2): the first row
                ' gets 30 \ 12 = 2, leaving 6, and the second gets 6 / 1 = 6, leaving 0.
                If ItemNo = Tb.Tables("ViewIndexOfItems").Rows(jj)("ItemID") And BranchID = Tb.Tables("ViewIndexOfItems").Rows(jj)("BranchIDR").ToString Then
                    If Litm = Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("NoU")) Then
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") = Val(CountQty / Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        CountQty = CountQty - (Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        ' Total is recomputed from the split quantity times the row's price and
                        ' rounded to 2 places.
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("PriceAverage"))), 2)
                        Litm = 1
                    Else
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") = Val(CountQty \ Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        CountQty = CountQty - (Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("PriceAverage"))), 2)
                        Litm = Litm + 1
                    End If
                Else
                    ' Starting a new item and branch group: remember its keys and load its total
                    ' quantity before splitting.
                    ItemNo = Tb.Tables("ViewIndexOfItems").Rows(jj)("ItemID")
                    BranchID = Tb.Tables("ViewIndexOfItems").Rows(jj)("BranchIDR").ToString
                    CountQty = Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv"))
                    ' A single-unit item (NoU 1 with Litm 1) goes straight here and gets CountQty
                    ' / QtyFill with no remainder kept.
                    If Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("NoU")) = Litm Then
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") = Val(CountQty / Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("PriceAverage"))), 2)
                        Litm = 1
                    Else
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") = Val(CountQty \ Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        CountQty = CountQty - (Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv") * Tb.Tables("ViewIndexOfItems").Rows(jj)("QtyFill"))
                        Tb.Tables("ViewIndexOfItems").Rows(jj)("Total") = Math.Round((Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("QuantityAv")) * Val(Tb.Tables("ViewIndexOfItems").Rows(jj)("PriceAverage"))), 2)
                        Litm = Litm + 1
                    End If
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shortcuts call the same routines as the buttons only while those buttons are enabled, so
    ''' permissions also govern F7 and F4. No return value is assigned, so the function returns
    ''' False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
             
            Case Keys.F7

                If BtnShow.Enabled = True Then
                    FillGridSearch()
                Else
                End If
            Case Keys.F4

                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                Else
                End If
            Case Keys.Escape
                Me.Close()

        End Select
    End Function
   
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data-error dialog; the error is
    ''' otherwise ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints only when the grid has rows. It picks the report file by UI language and hands Tb
    ''' with its "ViewIndexOfItems" table to the report form.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim BranchInf, RptPath As String
                BranchInf = ""
                Dim Ds As Reports.DSReport = New Reports.DSReport
                RptPath = ""
                If currentLanguage = "ar-Sa" Then
                    RptPath = Application.StartupPath + "\InventoryIndexOfItemsSum.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    RptPath = Application.StartupPath + "\InventoryIndexOfItemsSumEng.rpt"
                End If
                Dim Cls As New Reports.ClsReport
                Cls.SetvaluesForReport(BranchInf, Tb, RptPath, "ViewIndexOfItems")
                Dim FrmMainR As New Reports.FrmMainReport
                ' Sales, minimum and wholesale prices (indexes 0, 3 and 4) always pass True, and
                ' the cost-based indexes pass CostHide, matching the indexes the grid masks.
                If CmbPrice.SelectedIndex = 0 Or CmbPrice.SelectedIndex = 3 Or CmbPrice.SelectedIndex = 4 Then
                    FrmMainR.GetValueHi(2, "", True)
                Else
                    FrmMainR.GetValueHi(2, "", CostHide)
                End If
                FrmMainR.Show()
            End If

        Catch ex As Exception

        End Try

    End Function

   
    Private Sub FrmInderxOfItemsSum_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs on Shown, after Load has set the branch combo, so the permission string is read for
        ' that user and selected branch before the buttons are enabled.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
    End Sub

    Private Sub MainUnitOnly_Click(sender As Object, e As EventArgs) Handles MainUnitOnly.Click
        ' Flips the check state by hand on each click; FillGridSearch reads it on the next search.
        If MainUnitOnly.Checked = True Then
            MainUnitOnly.Checked = False
        Else
            MainUnitOnly.Checked = True
        End If
    End Sub

    Private Sub HideQty_Click(sender As Object, e As EventArgs) Handles HideQty.Click
        If HideQty.Checked = True Then
            HideQty.Checked = False
        Else
            HideQty.Checked = True
        End If
    End Sub

    Private Sub HidePrice_Click(sender As Object, e As EventArgs) Handles HidePrice.Click
        If HidePrice.Checked = True Then
            HidePrice.Checked = False
        Else
            HidePrice.Checked = True
        End If
    End Sub

    Private Sub FrmExportNote_Click(sender As Object, e As EventArgs) Handles FrmExportNote.Click
        Try
            ' Writes one "ItemID@quantity" line per grid row with an ItemID, where quantity is
            ' QuantityAv times QtyFill; for example, 2 packs of 12 give "1001@24". Separator and
            ' total rows have no ItemID and are skipped.
            If DGVINVOICE.RowCount = 0 Then Exit Sub
            Dim strFolder As String = ""
            Dim dlg As New FolderBrowserDialog()
            With dlg
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "C:\windows"
                .Description = Clsmain.GetMsg("SelectfolderN")
                If .ShowDialog() = DialogResult.OK Then
                    strFolder = .SelectedPath
                End If
            End With

            ' Cancelling the folder dialog leaves strFolder empty and stops the export.
            If strFolder = "" Then Exit Sub
            If Not System.IO.Directory.Exists(strFolder) Then
                System.IO.Directory.CreateDirectory(strFolder)
            End If
            Dim FileNameString As String = strFolder & "\InventoryStockQty.txt"
            ' Deletes any earlier export first, so the appending StreamWriter below starts a fresh
            ' file rather than adding to old content.
            If System.IO.File.Exists(FileNameString) Then
                My.Computer.FileSystem.DeleteFile(FileNameString, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            End If
            Using sw As New IO.StreamWriter(FileNameString, True)

                Dim ISCX As String = ""
                Dim ResDes As String = ""
                Dim litm As Integer = 0
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If row.Cells("ItemID").Value.ToString <> "" Then
                        If ResDes = "" Then
                            ResDes = Convert.ToString(row.Cells("ItemID").Value) & "@" & Val(row.Cells("QuantityAv").Value) * Val(row.Cells("QtyFill").Value) & ""

                        Else
                            ResDes = ResDes & vbNewLine & Convert.ToString(row.Cells("ItemID").Value) & "@" & Val(row.Cells("QuantityAv").Value) * Val(row.Cells("QtyFill").Value) & ""

                        End If

                    End If

                Next
                ' Lines are joined with vbNewLine and written in one call, which ends the file
                ' with a newline.
                sw.WriteLine(ResDes)
                MessageBox.Show(Clsmain.GetMsg("FinishedExport"), Clsmain.GetMsg("HeaderRepN"))
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmShowPriceTax_Click(sender As Object, e As EventArgs) Handles FrmShowPriceTax.Click
        ' Toggles whether FillGridSearch adds AmountVan percent to the chosen price.
        If FrmShowPriceTax.Checked = True Then
            FrmShowPriceTax.Checked = False
        Else
            FrmShowPriceTax.Checked = True
        End If
    End Sub

    Private Sub FrmOpenQtyOnly_Click(sender As Object, e As EventArgs) Handles FrmOpenQtyOnly.Click
        ' Toggles whether QtyRead uses QuantityIn instead of QuantityAv on the next search.
        If FrmOpenQtyOnly.Checked = True Then
            FrmOpenQtyOnly.Checked = False
        Else
            FrmOpenQtyOnly.Checked = True
        End If
    End Sub
End Class
