' Builds a per-item profit summary from ViewProfitItems, filtered by the user's choices, shows it
' in a grid and hands the same data to a printed report. Load sets the filter defaults and fills
' the lookup combos, then Shown loads permissions and runs the query once; Show or F7 run it
' again, and Print or F4 print it. LoadDispaySearchAddItem builds the WHERE and ORDER BY text,
' fills Tb, computes Per for each row, drops rows by profit sign, binds the grid and appends a
' separator row and a totals row. Tb is the one table shared by the grid, the totals and the
' report, so a printout shows the last query's rows, totals included. The shared ItemNo carries an
' item code in from GetItem before Load and out to FrmProfitItems on double-click.
Imports BasicData
Imports Classes
Imports Reports
Imports System.Data.SqlClient


Public Class FrmProfitItemsSum
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single "ViewProfitItems" table; it is cleared and refilled on every query and is
    ''' the data source for the grid, SumTotal and the report.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Replaced with a new adapter on every run of the query.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Default selections: CmbOrderDoc 0 includes all three FrmValue codes, DUOrder 1 sorts by
    ''' NetTotal ascending, and CmbTypeInvoice 0 and CmbBalance 0 apply no filter. An error while
    ''' setting any of them is swallowed, so the later defaults are skipped but the combos are still
    ''' filled.
    ''' </summary>
    Private Sub FrmProfitItemsSum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try
            DTFrom.Text = Clsmain.GetSetting("D")
            CmbOrderDoc.SelectedIndex = 0
            DUOrder.SelectedIndex = 1
            CmbTypeInvoice.SelectedIndex = 0
            CmbBalance.SelectedIndex = 0

        Catch ex As Exception

        End Try
        ' Runs outside the Try, so a failure while filling the combos is not caught here.
        FillComboBoxes()
        ' ItemNo is set beforehand through GetItem when a caller wants the form opened on one
        ' item; the name is read from the column for the current language and stays blank for any
        ' other language value.
        If ItemNo <> "" Then
            CmbItemNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then

                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then

                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Item codes are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Item names are typed in the layout of the current UI language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then

            Call Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then

            Call Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Ctrl opens the item search; both code and name are copied from the dialog without the "0"
    ''' check the other lookups use.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Only stores the code in the shared ItemNo; the Load handler reads it, so it must be called
    ''' before the form is shown.
    ''' </summary>
    Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function

    ''' <summary>
    ''' Ctrl opens the search dialog for this combo; a returned "0" means nothing was chosen, so the
    ''' selection is left as it was. The other lookup handlers below follow the same pattern with
    ''' their own search kind.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "20"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Opens the per-item detail form, passing the code through the shared ItemNo rather than a
    ''' parameter. The separator and totals rows have a null ItemID, which gives "", so they open
    ''' nothing; a missing current row throws and is ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm As New FrmProfitItems
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each lookup is filled with code, Arabic and English name columns and then set to value 0,
    ''' which LoadDispaySearchAddItem reads as "no filter". All of the fills reuse the one DataSet
    ''' Ds.
    ''' </summary>
    Sub FillComboBoxes()

        Dim Ds As New DataSet
        Dim Sql As String
        Sql = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, Ds, Sql, "1")
        CmbWarehouse.SelectedValue = 0
        ' Links item code and item name autocomplete.
        Call Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, Sql, "1")
        CmbGroups.SelectedValue = 0
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, Sql, "1")
        CmbClass.SelectedValue = 0

        Sql = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Ds, Sql, "1")
        CmbCustomerName.SelectedValue = 0

        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, Sql, "1")
        CmbCompany.SelectedValue = 0

        Sql = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, Ds, Sql, "1")
        CmbEmpName.SelectedValue = 0

        Sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Ds, Sql, "1")
        CmbNameSalesman.SelectedValue = 0

        ' When the session is bound to a salesman, the combo is locked to that salesman, so every
        ' query is limited to them.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "2")
        CmbCostCenter.SelectedValue = 0
        ' Same lock for a session bound to a cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub

    ''' <summary>
    ''' Selects the whole clicked row; a header click gives row index -1, and the error is
    ''' swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads PermissionString, which Shown loads for the user and branch before calling this.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim P As New ClsPermissions
        BtnShow.Enabled = P.HasPermission(PermissionString, 238)
        BtnPrint.Enabled = P.HasPermission(PermissionString, 239)
    End Sub

    ''' <summary>
    ''' Sums one column of the loaded table with DataTable.Compute, converts it through Val and
    ''' rounds to 2 places; for example, 10.25 + 4.5 gives 14.75. Null cells are ignored by Compute,
    ''' and any error, such as a missing table, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewProfitItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a separator row and then a totals row to Tb after filtering and binding, so both
    ''' appear at the bottom of the grid. The separator text is what the RowsAdded numbering stops
    ''' at.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Profit As String
            Dim NetCostPriceTotal As String
            Dim NetTotal As String
            Dim RowT As DataRow
            ' The sums are taken before either row is added, so the new rows never count toward
            ' the totals.
            Profit = SumTotal("Profit")
            NetCostPriceTotal = SumTotal("NetCostPriceTotal")
            NetTotal = SumTotal("NetTotal")
            RowT = Tb.Tables("ViewProfitItems").NewRow
            RowT("ItemName") = "=========="
            Tb.Tables("ViewProfitItems").Rows.Add(RowT)
            RowT = Tb.Tables("ViewProfitItems").NewRow
            RowT("ItemName") = Clsmain.GetMsg("TotalN")
            RowT("Profit") = Val(Profit)
            RowT("NetCostPriceTotal") = Val(NetCostPriceTotal)
            RowT("NetTotal") = Val(NetTotal)
            RowT("NetQuantity") = SumTotal("NetQuantity")
            ' Per for the totals comes from the summed values, not from the row percentages:
            ' profit 30 on cost 120 gives 25. A zero total cost gives 0, which avoids a division
            ' by zero.
            If Val(NetCostPriceTotal) = 0.0 Then
                RowT("Per") = 0
            Else
                RowT("Per") = Math.Round((Val(Profit) * 100) / Val(NetCostPriceTotal), 2)

            End If

            Tb.Tables("ViewProfitItems").Rows.Add(RowT)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The return value is never set, so the function returns False and every key still goes
    ''' through normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then LoadDispaySearchAddItem()

        ' Printing by key is allowed only when the Print button is enabled.
        If keyData = Keys.F4 Then If BtnPrint.Enabled Then BTNPRINTED()

        If keyData = Keys.Escape Then Me.Close()

    End Function
    ''' <summary>
    ''' Runs the report query from the current filters and rebuilds the grid contents.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()

        ' The wait form is painted with DoEvents before the blocking query, and it is closed after
        ' the Try even when the query fails.
        Dim frk As New FrmPleaseWait
        frk.Show()
        Application.DoEvents()
        Try
            Dim Str As String
            Dim STR2 As String
            Dim ItemLang As String
            Dim GroupLang As String
            Str = ""
            STR2 = ""
            Dim date1 As String = ""
            Dim date2 As String = ""
            ' Date and time texts are combined and passed as @Date1 and @Date2 parameters.
            date1 = Format(DTFrom.Text & " " & FromTime.Text, "yyyy/MM/dd HH:mm")
            date2 = Format(DTTo.Text & " " & ToTime.Text, "yyyy/MM/dd HH:mm")
            ' The range applies only when neither date box shows the blank text "/  /". The SQL
            ' compares DateGr and TimeIN joined as text.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then Str = Str & " And DateGr +' '+ TimeIN  BETWEEN @Date1 AND @Date2"
            ' Each filter clause starts with " And" because it is appended after the BranchID
            ' condition. A value of "0" means all; otherwise LoadTreeGroup supplies the code list
            ' for IN (...).
            If CmbGroups.SelectedValue = "0" Then

            Else
                Str = Str & " And MDCodeGroup  in (" & Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", "2") & ") "
            End If
            If CmbClass.SelectedValue = 0 Then

            Else
                Str = Str & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbCompany.SelectedValue = "0" Then

            Else
                Str = Str & " And MDCodeGroup1  in (" & Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", "6") & ") "
            End If



            ' Code and name go through parameters; the name matches as a substring of either the
            ' Arabic or the English item name.
            If CmbItemNo.Text.Trim <> "" Then Str = Str & " And ItemID = @ItemID "
            If CmbItemName.Text.Trim <> "" Then Str = Str & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"

            If CmbCostCenter.SelectedValue = "0" Then

            Else
                Dim x = " And CostCenterID  in (" & Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "") & ") "
                Str = Str & x
            End If

            If CmbNameSalesman.SelectedValue = "0" Then

            Else
                Str = Str & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbCustomerName.SelectedValue = "0" Then

            Else
                Str = Str & " And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If


            ' Index 0 gives no pay-type filter, 1 gives PayType 0 and 2 gives PayType 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Str = Str & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Str = Str & "  And PayType=1"
            End If
            If CmbWarehouse.SelectedValue = "0" Then

            Else
                Str = Str & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbEmpName.SelectedValue = "0" Then

            Else
                Str = Str & "  And EmployeeID= " & CmbEmpName.SelectedValue & ""

            End If

            ' Index 0 takes FrmValue 5, 9 and 10, index 1 only 9 and 10, and index 2 only 5.
            If CmbOrderDoc.SelectedIndex = 0 Then
                Str = Str & " And FrmValue in (5,9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                Str = Str & " And FrmValue in (9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                Str = Str & " And FrmValue in (5)"
            End If

            ' Indexes go in pairs over NetTotal, NetCostPriceTotal, Profit and NetQuantity, with
            ' even indexes descending and odd indexes ascending; for example, 5 is Profit
            ' ascending.
            If DUOrder.SelectedIndex = 0 Then
                STR2 = " ORDER BY NetTotal DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                STR2 = " Order By NetTotal  ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                STR2 = " Order By NetCostPriceTotal  DESC"
            ElseIf DUOrder.SelectedIndex = 3 Then
                STR2 = " Order By NetCostPriceTotal  ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                STR2 = " Order By Profit  DESC"
            ElseIf DUOrder.SelectedIndex = 5 Then
                STR2 = " Order By Profit  ASC"
            ElseIf DUOrder.SelectedIndex = 6 Then
                STR2 = " Order By NetQuantity  DESC"
            ElseIf DUOrder.SelectedIndex = 7 Then
                STR2 = " Order By NetQuantity  ASC"
            End If

            ItemLang = ""
            GroupLang = ""
            ' The name subqueries read the item and group columns for the current language.
            If currentLanguage = "ar-Sa" Then
                ItemLang = "ItemName"
                GroupLang = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ItemLang = "ItemNameEng"
                GroupLang = "MNameEng"

            End If
            ' Produces one row per ItemID and MDCodeGroup pair. NetQuantity is NetQuantity times
            ' QuantityFull summed, and Per is a 0.00 placeholder that SumQty fills in.
            Ad = New SqlDataAdapter("SELECT ItemID,(Select " & ItemLang & " from Items where ItemID=ViewProfitItems.ItemID) as ItemName,(Select " & GroupLang & " from MainData where MDCode=ViewProfitItems.MDCodeGroup)  as Groups,Round(sum(NetQuantity*QuantityFull),2) as NetQuantity,Round(sum(NetTotal),2) as NetTotal,Round(sum(NetCostPriceTotal),2) as NetCostPriceTotal, Round(sum(Profit),2) as Profit,0.00 as Per  FROM ViewProfitItems where BranchID=" & BranchID & Str & " Group By ItemID,MDCodeGroup" & STR2, SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@Date1", date1)
            Ad.SelectCommand.Parameters.AddWithValue("@Date2", date2)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first drops the previous results and their separator and totals rows, so
            ' repeated runs do not pile up.
            Tb.Clear()
            Ad.Fill(Tb, "ViewProfitItems")
            ' Per is computed for every row before the profit filter runs.
            SumQty()
            ' Rows are only marked Deleted inside the loop, so the indexes stay valid, and
            ' AcceptChanges then removes them. Index 1 keeps zero profit, 2 nonzero, 3 positive, 4
            ' zero or positive, 5 negative and 6 zero or negative.
            If CmbBalance.SelectedIndex = 1 Then
                For IK As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(IK).Item("Profit")) = 0 Then Continue For
                    Tb.Tables("ViewProfitItems").Rows(IK).BeginEdit()
                    Tb.Tables("ViewProfitItems").Rows(IK).Delete()
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 2 Then

                For IK As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Not Val(Tb.Tables("ViewProfitItems").Rows(IK).Item("Profit")) = 0 Then Continue For
                    Tb.Tables("ViewProfitItems").Rows(IK).BeginEdit()
                    Tb.Tables("ViewProfitItems").Rows(IK).Delete()
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 3 Then

                For IK As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(IK).Item("Profit")) > 0 Then Continue For
                    Tb.Tables("ViewProfitItems").Rows(IK).BeginEdit()
                    Tb.Tables("ViewProfitItems").Rows(IK).Delete()
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 4 Then

                For IK As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(IK).Item("Profit")) >= 0 Then Continue For
                    Tb.Tables("ViewProfitItems").Rows(IK).BeginEdit()
                    Tb.Tables("ViewProfitItems").Rows(IK).Delete()
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 5 Then

                For IK As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(IK).Item("Profit")) < 0 Then Continue For
                    Tb.Tables("ViewProfitItems").Rows(IK).BeginEdit()
                    Tb.Tables("ViewProfitItems").Rows(IK).Delete()
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            ElseIf CmbBalance.SelectedIndex = 6 Then

                For IK As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
                    If Val(Tb.Tables("ViewProfitItems").Rows(IK).Item("Profit")) <= 0 Then Continue For
                    Tb.Tables("ViewProfitItems").Rows(IK).BeginEdit()
                    Tb.Tables("ViewProfitItems").Rows(IK).Delete()
                Next
                Tb.Tables("ViewProfitItems").AcceptChanges()
            End If
            ' Bound before ADDTotal, so the two added rows reach the grid through the binding and
            ' fire RowsAdded.
            DGVINVOICE.DataSource = Tb.Tables("ViewProfitItems")
            ADDTotal()
            ' Moves to the last row, which is the totals row, and clears ItemNo so a later refresh
            ' is not narrowed by an item passed in earlier.
            MoveRow()
            ItemNo = ""
            MoveRow()

        Catch ex As Exception
        End Try
        ' Called after every run, whether the query succeeded or failed.
        Clsmain.DBOperation()
        frk.Close()
    End Sub

    ''' <summary>
    ''' Puts the current cell in the ItemID column of the last row, which scrolls the grid to the
    ''' bottom; errors are ignored.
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
    ''' Sets each row's Per to Profit * 100 / NetCostPriceTotal, rounded to 2 places; for example,
    ''' profit 15 on cost 60 gives 25. A zero cost gives 0.
    ''' </summary>
    Sub SumQty()
        For RR As Integer = 0 To Tb.Tables("ViewProfitItems").Rows.Count - 1
            If Val(Tb.Tables("ViewProfitItems").Rows(RR).Item("NetCostPriceTotal")) = 0.0 Then
                Tb.Tables("ViewProfitItems").Rows(RR).Item("Per") = 0
            Else
                Tb.Tables("ViewProfitItems").Rows(RR).Item("Per") = Math.Round((Val(Tb.Tables("ViewProfitItems").Rows(RR).Item("Profit")) * 100) / Val(Tb.Tables("ViewProfitItems").Rows(RR).Item("NetCostPriceTotal")), 2)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Handling this event keeps the DataGridView from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints Tb as last loaded, without running the query again, so the output includes the
    ''' separator and totals rows and ignores any filter changes made since. The .rpt file and the
    ''' title text, which includes the date range, depend on the current language.
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim date1 As String = ""
            Dim date2 As String = ""
            date1 = Format(DTFrom.Text & " " & FromTime.Text, "yyyy/MM/dd HH:mm")
            date2 = Format(DTTo.Text & " " & ToTime.Text, "yyyy/MM/dd HH:mm")

            Dim TheNameReport As String = ""
            Dim PATHR As String = ""
            Dim PWR As String = ""
            If currentLanguage = "ar-Sa" Then
                PATHR = Application.StartupPath & "\ProfitItemsSum.rpt"
                PWR = " تقرير أرباح الاصناف تجميعي من تاريخ : " & date1 & " إلى تاريخ :" & date2 & ""
            ElseIf currentLanguage = "en-Us" Then
                PATHR = Application.StartupPath & "\ProfitItemsSumEng.rpt"
                PWR = " Report Of Profit Items Summary From Date : " & date1 & " To Date : " & date2 & ""
            End If

            Dim frm As New ClsReport
            frm.SetvaluesForReport(TheNameReport, Tb, PATHR, "ViewProfitItems")
            Dim frmViewReport As New FrmMainReport
            frmViewReport.GetValue(2, PWR, "", "", "")
            frmViewReport.Show()

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Renumbers Sr from 1 on every add, walking the rows until the separator row, so the totals
    ''' row after it gets no number. A null ItemName gives "" and is numbered like any other row.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim A As Integer = 1

            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not (row.IsNewRow) Then
                    If row.Cells("ItemName").Value.ToString <> "==========" Then
                        row.Cells("Sr").Value = A
                        A = A + 1
                    Else
                        Exit Sub
                    End If

                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Colors the Per cell green when positive and red when negative; zero and null values keep the
    ''' default color. Errors such as a header row index are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If IsDBNull(DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value) Then
            Else
                If DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value > 0 Then
                    Me.DGVINVOICE.Item(Me.DGVINVOICE.Columns("Per").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.GreenYellow
                ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value < 0 Then
                    Me.DGVINVOICE.Item(Me.DGVINVOICE.Columns("Per").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.OrangeRed
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Permissions are loaded for this user and branch, and then the query runs once with the
    ''' default filters, so the form opens with results.
    ''' </summary>
    Private Sub FrmProfitItemsSum_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "9"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbEmpName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

End Class
