' Copies item units and stock records from a chosen source branch and warehouse to the branches
' and warehouses ticked in a grid, or updates unit prices in the ticked branches. Load fills the
' source branch combo, then the warehouse combo and the target grid. The search button or F7 fills
' the "Items" and "Units" tables of the shared DataSet. The run button or F5 reads the "Units"
' table, not the items grid, for every database write, so a search must be run before a copy.
Option Compare Text
Imports System.Data.SqlClient

Public Class FrmCopyItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared DataSet for the "Items", "Units" and "Branches" tables. Each loader clears its own
    ''' table before filling it, because Fill into an existing table adds rows to it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim CostHide As Boolean = True
    Private Sub FrmCopyItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Option Compare Text makes this check ignore case, so "ar-SA" also matches. Only the two
        ' culture codes fill the combo.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbBranchFrom)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbBranchFrom)
        End If
        ' The handler is called directly because it fills the warehouse combo and the target grid
        ' from the branch that was just selected.
        CmbBranchFrom_SelectionChangeCommitted(sender, e)
        Call FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        Dim sSQL As String
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        ' This local DataSet hides the form-level Tb, so the groups data stays out of the tables
        ' the copy routines read.
        Dim Tb As New DataSet

        sSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, sSQL, "1")
        ' A selected value of 0 is the "no group filter" case tested in both grid loaders.
        CmbGroups.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' F7 and F5 run their actions only while the matching button is enabled, so disabling a button
    ''' also turns off its shortcut key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnRun.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function
    ''' <summary>
    ''' All three parameters are added every time, so the SQL text can use any of them or none. The
    ''' name gets % on both sides for a contains-match with LIKE, so "pen" also matches "open".
    ''' </summary>
    Private Sub AddSearchParameters(ByVal Adapter As SqlDataAdapter)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
        Adapter.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
    End Sub
    Private Sub FillGridSearch()
        Try
            Dim StrSearch As String = ""
            ' Both bounds give a range. A single bound gives an exact match on that value, so From
            ' "A10" with an empty To selects only ItemID A10.
            If Not CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Not CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID = @ItemToNo"
            End If

            If Not CmbItemName.Text.Trim = "" Then
                StrSearch = StrSearch & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The group result is placed into the SQL text as written, inside IN ( ).
                Dim GroupID As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrSearch = StrSearch & " And MDCodeGroup  in (" & GroupID & ") "
            End If
            Dim Strname As String = ""
            If currentLanguage = "ar-Sa" Then Strname = "ItemName" Else If currentLanguage = "en-Us" Then Strname = "ItemNameEng"
            ' The ItemID <> '' condition is always true for the filters that follow, so each of
            ' them can begin with " And". Sr numbers the rows by ID for display.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ItemID," & Strname & " as ItemName FROM Items where  ItemID <>'' " & StrSearch & " ", SqlConstring)
            AddSearchParameters(Ad)
            cmd = New SqlCommandBuilder(Ad)
            If Tb.Tables.Contains("Items") Then Tb.Tables("Items").Clear()
            Ad.Fill(Tb, "Items")
            DGVITEMS.DataSource = Tb.Tables("Items")
            ' The units are loaded with the same filters so that the "Units" table matches the
            ' item list shown in the grid.
            Call FillGridUnit()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Repeats the item filters from FillGridSearch and limits the rows to the selected source
    ''' branch and warehouse. An item that has no row in the source warehouse is listed in the grid
    ''' but is not copied.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim StrSearch As String = ""
            If Not CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Not CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID = @ItemToNo"
            End If
            If Not CmbItemName.Text.Trim = "" Then
                StrSearch = StrSearch & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim GroupID As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrSearch = StrSearch & " And MDCodeGroup  in (" & GroupID & ") "
            End If
            ' The aliases rename the view columns to the UnitsItems column names, so the insert
            ' and update code can read each value under its target name. ItemID1 avoids a clash
            ' with the ItemID filter column.
            Ad = New SqlDataAdapter("Select ItemID as ItemID1 ,UnitID,Qty,UnitPriceCostOpen,PriceCost as UnitPriceCost," & _
                                    "PriceAverage as UnitPriceAverage,PriceSales as UnitSalesPrice " & _
                                    ",MinPrice as UnitMinSalesPrice,WholePrice as UnitWholePrice,UnitBarcode,UnitDefaut,BatchNo,ColorID,SizeID  from ViewIndexOfItems where  BranchID=@BranchFrom and WarehouseID=@WarehouseFrom " & StrSearch & " ", SqlConstring)
            AddSearchParameters(Ad)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchFrom", CmbBranchFrom.SelectedValue)
            Ad.SelectCommand.Parameters.AddWithValue("@WarehouseFrom", CmbWarehouseFrom.SelectedValue)
            cmd = New SqlCommandBuilder(Ad)
            If Tb.Tables.Contains("Units") Then Tb.Tables("Units").Clear()
            Ad.Fill(Tb, "Units")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Lists every warehouse row (BWType=1) with its branch name, ordered by branch and then
    ''' warehouse. The copy and update loops depend on this order to skip rows of a branch they have
    ''' already handled.
    ''' </summary>
    Private Sub FillBranchesWarehouses()
        Try
            Dim StrName1 As String = ""
            If currentLanguage = "ar-Sa" Then StrName1 = "BWBrWaName" Else If currentLanguage = "en-Us" Then StrName1 = "BWBrWaNameEng"
            Dim StrSQL As String = ""
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY BranchID,WarehouseID) As SrNo," & _
                                    "BranchID,(Select " & StrName1 & " from BranchsAndWarehouse where BWCode=ViewWarwHouseRelted.BranchID) As BranchName," & _
                                    " WarehouseID," & StrName1 & " As WarehouseName from ViewWarwHouseRelted Where  " & _
                                    "BWType=1  Order By BranchID,WarehouseID", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            If Tb.Tables.Contains("Branches") Then Tb.Tables("Branches").Clear()
            Ad.Fill(Tb, "Branches")
            DGVBRANCHES.DataSource = Tb.Tables("Branches")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Update mode only rewrites existing unit rows. Copy mode first inserts unit rows for each
    ''' branch and then stock rows for each warehouse.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If RbUnitCopyItems.Checked = True Then
                Call UPDATEPRICEITEMBRANCH()
            Else
                Call InsertUnitDefualet()
                Call InsertWareDefualet()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stops before any write when no target row is ticked or the item grid is empty. Each check
    ''' shows its own message.
    ''' </summary>
    Function Validations() As Boolean
        Try
            Validations = True
            If Not CHECKANYCOULMES() Then
                MessageBox.Show(Clsmain.GetMsg("SelectMinBranch"), Clsmain.GetMsg("HeaderRepN"))
                Validations = False
                Exit Function
            End If
            If DGVITEMS.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectCopyN"), Clsmain.GetMsg("HeaderRepN"))
                Validations = False
                Exit Function
            End If
        Catch ex As Exception
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Inserts one UnitsItems row for each "Units" row, once per ticked branch. Example: ticked
    ''' rows (B1,W1), (B1,W2), (B2,W3) give inserts for B1 and B2 only, because units are stored per
    ''' branch and not per warehouse.
    ''' </summary>
    Private Sub InsertUnitDefualet()
        Dim oldbranchID As String = ""
        Dim cn As New SqlConnection()
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try
            For Each gridrow As DataGridViewRow In DGVBRANCHES.Rows
                If gridrow.Cells("ChBranch").Value = True Then
                    ' oldbranchID changes only on ticked rows. So two ticked warehouses of the
                    ' same branch with unticked rows between them still insert only once, as long
                    ' as the grid stays sorted by branch.
                    If Not oldbranchID = gridrow.Cells("BranchID").Value.ToString Then
                        Dim j1 As Integer = Tb.Tables("Units").Rows.Count - 1
                        For k As Integer = 0 To j1
                            Try
                                ' The same command is reused for every row, so the old parameters
                                ' must be removed first, or AddWithValue would add duplicate
                                ' names.
                                cmd.Parameters.Clear()
                                Dim UnitRow As DataRow = Tb.Tables("Units").Rows(k)
                                cmd.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID]" _
                                    & ",[Qty],[UnitSalesPrice],[UnitMinSalesPrice]" _
                                    & ",[UnitWholePrice],[UnitBarcode],[UnitPriceCost]" _
                                    & ",[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID,@UnitID" _
                                    & ",@Qty,@UnitSalesPrice,@UnitMinSalesPrice" _
                                    & ",@UnitWholePrice,@UnitBarcode,@UnitPriceCost" _
                                    & ",@UnitPriceAverage,@UnitPriceCostOpen,@BranchID,@UnitDefaut) "
                                cmd.Parameters.AddWithValue("@ItemID", UnitRow.Item("ItemID1").ToString)
                                cmd.Parameters.AddWithValue("@UnitID", UnitRow.Item("UnitID"))
                                ' Val of the ToString value turns a DBNull (which gives "") into
                                ' 0, and reads a numeric string such as "12.5" as 12.5.
                                cmd.Parameters.AddWithValue("@Qty", Val(UnitRow.Item("Qty").ToString))
                                ' Prices and costs are copied only when RbUnitPrice is checked.
                                ' Otherwise the new branch gets all six price fields set to 0,
                                ' while quantity, barcode and default flag are still copied.
                                If RbUnitPrice.Checked Then
                                    cmd.Parameters.AddWithValue("@UnitSalesPrice", Val(UnitRow.Item("UnitSalesPrice").ToString))
                                    cmd.Parameters.AddWithValue("@UnitMinSalesPrice", Val(UnitRow.Item("UnitMinSalesPrice").ToString))
                                    cmd.Parameters.AddWithValue("@UnitWholePrice", Val(UnitRow.Item("UnitWholePrice").ToString))
                                    cmd.Parameters.AddWithValue("@UnitPriceCost", Val(UnitRow.Item("UnitPriceCost").ToString))
                                    cmd.Parameters.AddWithValue("@UnitPriceAverage", Val(UnitRow.Item("UnitPriceAverage").ToString))
                                    cmd.Parameters.AddWithValue("@UnitPriceCostOpen", Val(UnitRow.Item("UnitPriceCostOpen").ToString))
                                Else
                                    cmd.Parameters.AddWithValue("@UnitSalesPrice", 0)
                                    cmd.Parameters.AddWithValue("@UnitMinSalesPrice", 0)
                                    cmd.Parameters.AddWithValue("@UnitWholePrice", 0)
                                    cmd.Parameters.AddWithValue("@UnitPriceCost", 0)
                                    cmd.Parameters.AddWithValue("@UnitPriceAverage", 0)
                                    cmd.Parameters.AddWithValue("@UnitPriceCostOpen", 0)
                                End If
                                cmd.Parameters.AddWithValue("@UnitBarcode", UnitRow.Item("UnitBarcode").ToString)
                                cmd.Parameters.AddWithValue("@BranchID", gridrow.Cells("BranchID").Value)
                                cmd.Parameters.AddWithValue("@UnitDefaut", UnitRow.Item("UnitDefaut").ToString)


                                ' Each insert is in its own Try, so a row the database rejects is
                                ' skipped and the remaining units and branches are still
                                ' processed.
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception

                            End Try
                        Next

                    End If
                    oldbranchID = gridrow.Cells("BranchID").Value.ToString

                End If
            Next

        Catch ex As Exception

        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Inserts a Quantity row with zero stock for each "Units" row into every ticked warehouse,
    ''' with no skipping by branch. Example: 3 unit rows and 2 ticked warehouses give 6 insert
    ''' attempts, since an item with two units appears twice.
    ''' </summary>
    Private Sub InsertWareDefualet()
        Dim cn As New SqlConnection()
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand()
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            For Each gridrow As DataGridViewRow In DGVBRANCHES.Rows
                If gridrow.Cells("ChBranch").Value = True Then
                    Dim j1 As Integer = Tb.Tables("Units").Rows.Count - 1
                    For k As Integer = 0 To j1
                        Try
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@WarehouseID", gridrow.Cells("WarehouseID").Value)
                            cmd.Parameters.AddWithValue("@ItemID", Tb.Tables("Units").Rows(k).Item("ItemID1").ToString)
                            cmd.Parameters.AddWithValue("@BranchID", gridrow.Cells("BranchID").Value)
                            ' With ChAddBacthNo checked, the batch, colour and size come from the
                            ' source row. Otherwise they are written as '' and 0.
                            If ChAddBacthNo.Checked = True Then
                                cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID]" _
                                    & ",[BranchID],[QuantityAv],[QuantityIn],[Note]" _
                                    & ",[ExpireDate],[RequestQuantity],[RequestPoint]" _
                                    & ",[ExpireDayNo],[BatchNo],[ColorID]" _
                                    & ",[SizeID]) VALUES (@WarehouseID,@ItemID" _
                                    & ",@BranchID,0,0,'','',0,0,0,@BatchNo" _
                                    & ",@ColorID,@SizeID) "
                                cmd.Parameters.AddWithValue("@BatchNo", Tb.Tables("Units").Rows(k).Item("BatchNo").ToString)
                                cmd.Parameters.AddWithValue("@ColorID", Tb.Tables("Units").Rows(k).Item("ColorID"))
                                cmd.Parameters.AddWithValue("@SizeID", Tb.Tables("Units").Rows(k).Item("SizeID"))
                            Else
                                cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID]" _
                                    & ",[BranchID],[QuantityAv],[QuantityIn],[Note]" _
                                    & ",[ExpireDate],[RequestQuantity],[RequestPoint]" _
                                    & ",[ExpireDayNo],[BatchNo],[ColorID]" _
                                    & ",[SizeID]) VALUES (@WarehouseID,@ItemID" _
                                    & ",@BranchID,0,0,'','',0,0,0,'',0,0) "
                            End If


                            cmd.ExecuteNonQuery()

                            ' The log call follows the insert inside the same Try, so it runs only
                            ' when the insert succeeded.
                            Clsmain.SaveAllTransfer("نسخ صنف", 5, 1, Tb.Tables("Units").Rows(k).Item("ItemID1").ToString, gridrow.Cells("BranchID").Value.ToString)

                        Catch ex As Exception

                        End Try
                    Next

                End If
            Next
            ' The finish message appears once after all rows have been tried, whatever the number
            ' of rows skipped.
            MessageBox.Show(Clsmain.GetMsg("FininshCopyN"), Clsmain.GetMsg("HeaderRepN"))
            cmd.Dispose()
        Catch ex As Exception

        End Try
        cn.Close()
    End Sub
    ''' <summary>
    ''' Updates the existing UnitsItems rows matched by item, unit and branch in each ticked branch,
    ''' with the same branch skipping as the insert. Rows with no match in a branch are left
    ''' unchanged, and nothing is inserted.
    ''' </summary>
    Private Sub UPDATEPRICEITEMBRANCH()
        Dim oldbranchID As String = ""
        Dim cn As New SqlConnection()
        cn.ConnectionString = SqlConstring
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New SqlCommand()
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try
            For Each gridrow As DataGridViewRow In DGVBRANCHES.Rows
                If gridrow.Cells("ChBranch").Value = True Then
                    If Not oldbranchID = gridrow.Cells("BranchID").Value.ToString Then
                        Dim j1 As Integer = Tb.Tables("Units").Rows.Count - 1
                        ' This loop has no Try of its own. A failing update ends the whole run in
                        ' the outer Catch, without the finish message, and leaves the earlier
                        ' updates in place.
                        For k As Integer = 0 To j1
                            cmd.Parameters.Clear()
                            Dim UnitRow As DataRow = Tb.Tables("Units").Rows(k)
                            ' With ChUpdatePriceSales checked, the sales, minimum and wholesale
                            ' prices are also overwritten. Otherwise only cost, average cost,
                            ' opening cost, barcode and default flag change.
                            If ChUpdatePriceSales.Checked = True Then
                                cmd.CommandText = "Update  UnitsItems set [UnitPriceCost]=@UnitPriceCost" _
                                   & " ,[UnitPriceAverage]=@UnitPriceAverage" _
                                   & " ,[UnitSalesPrice]=@UnitSalesPrice" _
                                   & " ,[UnitMinSalesPrice]=@UnitMinSalesPrice" _
                                   & ",[UnitWholePrice]=@UnitWholePrice" _
                                   & ",[UnitPriceCostOpen]=@UnitPriceCostOpen" _
                                   & ",[UnitBarcode]=@UnitBarcode" _
                                   & ",[UnitDefaut]=@UnitDefaut Where ItemID=@ItemID" _
                                   & " and UnitID=@UnitID and BranchID=@BranchID"
                                cmd.Parameters.AddWithValue("@UnitSalesPrice", Val(UnitRow.Item("UnitSalesPrice").ToString))
                                cmd.Parameters.AddWithValue("@UnitMinSalesPrice", Val(UnitRow.Item("UnitMinSalesPrice").ToString))
                                cmd.Parameters.AddWithValue("@UnitWholePrice", Val(UnitRow.Item("UnitWholePrice").ToString))
                            Else
                                cmd.CommandText = "Update  UnitsItems set [UnitPriceCost]=@UnitPriceCost" _
                                  & " ,[UnitPriceAverage]=@UnitPriceAverage" _
                                  & " ,[UnitPriceCostOpen]=@UnitPriceCostOpen" _
                                  & ",[UnitBarcode]=@UnitBarcode" _
                                  & ",[UnitDefaut]=@UnitDefaut  where ItemID=@ItemID" _
                                  & " and UnitID=@UnitID and BranchID=@BranchID"
                            End If
                            cmd.Parameters.AddWithValue("@UnitPriceCost", Val(UnitRow.Item("UnitPriceCost").ToString))
                            cmd.Parameters.AddWithValue("@UnitPriceAverage", Val(UnitRow.Item("UnitPriceAverage").ToString))
                            cmd.Parameters.AddWithValue("@UnitPriceCostOpen", Val(UnitRow.Item("UnitPriceCostOpen").ToString))
                            cmd.Parameters.AddWithValue("@UnitBarcode", UnitRow.Item("UnitBarcode").ToString)
                            cmd.Parameters.AddWithValue("@UnitDefaut", UnitRow.Item("UnitDefaut").ToString)
                            cmd.Parameters.AddWithValue("@ItemID", UnitRow.Item("ItemID1").ToString)
                            cmd.Parameters.AddWithValue("@UnitID", UnitRow.Item("UnitID"))
                            cmd.Parameters.AddWithValue("@BranchID", gridrow.Cells("BranchID").Value)
                            cmd.ExecuteNonQuery()
                            ' A log entry is written for every unit row that is processed, even
                            ' when the update matched no row.
                            Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, 1, Tb.Tables("Units").Rows(k).Item("ItemID1").ToString, gridrow.Cells("BranchID").Value.ToString)

                        Next
                    End If
                    oldbranchID = gridrow.Cells("BranchID").Value.ToString

                End If
            Next
            MessageBox.Show(Clsmain.GetMsg("FininshCopyN"), Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception

        End Try

        cmd.Dispose()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Runs on load and on every change of source branch. It refills the source warehouse combo and
    ''' reloads the target grid.
    ''' </summary>
    Private Sub CmbBranchFrom_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchFrom.SelectionChangeCommitted
        Try
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, CmbWarehouseFrom)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, CmbWarehouseFrom)
            End If

            Call FillBranchesWarehouses()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' ChUpdatePriceSales only affects update mode. It is cleared when it is disabled so that it
    ''' does not stay checked in copy mode.
    ''' </summary>
    Private Sub RbUnitCopyItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbUnitCopyItems.CheckedChanged
        If RbUnitCopyItems.Checked = True Then
            ChUpdatePriceSales.Enabled = True
        Else
            ChUpdatePriceSales.Enabled = False
            ChUpdatePriceSales.Checked = False
        End If
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click on the header of the first column sets every row to the opposite of the first row's
    ''' tick. Example: first row ticked and others unticked gives all rows unticked. On an empty
    ''' grid, Rows(0) throws, and the Catch ignores it.
    ''' </summary>
    Private Sub DGVBRANCHES_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVBRANCHES.ColumnHeaderMouseClick
        Try
            If e.ColumnIndex = 0 Then
                Dim chvalue As Boolean = DGVBRANCHES.Rows(0).Cells("ChBranch").Value
                For Each gird As DataGridViewRow In DGVBRANCHES.Rows
                    gird.Cells("ChBranch").Value = Not chvalue
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True at the first ticked row and otherwise False. Validations uses it to require at
    ''' least one target.
    ''' </summary>
    Function CHECKANYCOULMES() As Boolean
        CHECKANYCOULMES = False
        For Each gridrow As DataGridViewRow In DGVBRANCHES.Rows
            If gridrow.Cells("ChBranch").Value = True Then
                CHECKANYCOULMES = True
                Exit For
            End If
        Next

    End Function

    Private Sub DGVBRANCHES_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBRANCHES.CellContentClick

    End Sub
End Class
