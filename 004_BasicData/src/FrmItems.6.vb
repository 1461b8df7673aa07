' Validates the item form, saves a new item through the Insert_Items stored procedure, renames an
' item code across related tables, recalculates stock balances and copies the item's unit rows to
' branches. Validations runs the field checks in a fixed order. In edit mode (X True) with a
' changed code it also writes the rename through UpdateItemNo before returning. After a successful
' insert, SAVERECORD calls InsertUnitInBracnhes, the warehouse inserts and EditQtyStock, which
' builds its SQL with GetSum. Form-level state (X, ITE, BranchID, FinancialID, SqlConstring) links
' these steps. Option Compare Text makes every = test on strings here case-insensitive, so "ar-SA"
' matches "ar-Sa".
Option Compare Text
Imports Accounting
Imports Reports
Imports Classes
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form
#Region "Validations"
    ''' <summary>
    ''' Returns True unless a check fails. The first failing check shows a message, moves focus to
    ''' the offending control and returns False, so later checks are not run. This is not read-only:
    ''' in edit mode with a changed item number it rewrites that number in the database. If an
    ''' exception is caught, the method returns the last value assigned, which after the first
    ''' assignment is True.
    ''' </summary>
    Public Function Validations() As Boolean
        Try
            TestLanguege()
            Validations = True
            ' Both a blank item number and the literal "0" are rejected.
            If TxtItemNo.Text.Trim = "" Or TxtItemNo.Text.Trim = "0" Then
                MessageBox.Show(GetMsg("SelectNoN"), GetMsg("HeaderRepN"))
                TxtItemNo.Focus()
                Validations = False
                Exit Function
            End If
            ' Only the name for the current language is required, and the other may stay blank. If
            ' currentLanguage matches neither value, no name is checked.
            If currentLanguage = "ar-Sa" Then

                If TxtItemNameArb.Text.Trim = "" Then
                    MessageBox.Show(GetMsg("SelectNameN"), GetMsg("HeaderRepN"))
                    TxtItemNameArb.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtItemNameEng.Text.Trim = "" Then
                    MessageBox.Show(GetMsg("SelectNameN"), GetMsg("HeaderRepN"))
                    TxtItemNameEng.Focus()
                    Validations = False
                    Exit Function
                End If

            End If
            ' Only the displayed text is tested, not SelectedValue, so typed text that matches no
            ' list entry passes this check.
            If Len(CmbGruopName.Text) = 0 Then
                MessageBox.Show(GetMsg("SelectNameGroupN"), GetMsg("HeaderRepN"))
                CmbGruopName.Focus()
                Validations = False
                Exit Function
            End If
            If Len(CmbUnitName.Text) = 0 Then
                MessageBox.Show(GetMsg("SelectNameUnitN"), GetMsg("HeaderRepN"))
                CmbUnitName.Focus()
                Validations = False
                Exit Function
            End If
            ' Val reads the leading number, so "abc" gives 0 and is rejected, and "15%" gives 15
            ' and passes.
            If CmbCategoriesVat.SelectedValue = "S" Then
                If Val(TxtTaxAmount.Text) = 0 Then
                    MessageBox.Show(GetMsg("SelectPerTax"), GetMsg("HeaderRepN"))
                    TxtTaxAmount.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            ' Categories "E" and "Z" need an exemption reason. "0" in that combo counts as no
            ' choice.
            If CmbCategoriesVat.SelectedValue = "E" Or CmbCategoriesVat.SelectedValue = "Z" Then
                If CmbTaxExempReason.SelectedValue = "0" Then
                    MessageBox.Show(GetMsg("SelectExempReason"), GetMsg("HeaderRepN"))
                    CmbTaxExempReason.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            ' For a new record, the only result accepted is "0" from the count of Items rows with
            ' this ItemID.
            If X = False Then
                If GetCount3("Items", "ItemID", TxtItemNo.Text) = "0" Then

                Else
                    MessageBox.Show(GetMsg("RepetItems"), GetMsg("HeaderRepN"))
                    TxtItemNo.Focus()
                    Validations = False
                    Exit Function
                End If
            Else
                ' ITE holds the code the record had when loaded. The duplicate check runs only if
                ' the user changed it, and it excludes this record's own ID. UpdateItemNo then
                ' runs at once, inside validation and before any save.
                If ITE <> TxtItemNo.Text Then
                    If GetCountNot5("Items", "ItemID", TxtItemNo.Text, "ID", TxtID.Text) = "0" Then
                        UpdateItemNo()
                    Else
                        MessageBox.Show(GetMsg("RepetItems"), GetMsg("HeaderRepN"))
                        TxtItemNo.Focus()
                        Validations = False
                        Exit Function
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Moves the item from the code in ITE to the code in TxtItemNo. Items is matched by row ID,
    ''' and the dependent tables are matched by the old code. The six updates run in sequence on one
    ''' connection. If one throws, the inner Catch skips the remaining ones, and the earlier updates
    ''' stay applied.
    ''' </summary>
    Private Sub UpdateItemNo()
        Try
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            Dim Exc As Integer
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Try
                ' One parameter set is shared by all six statements. The first statement does not
                ' reference @OldItem, which is harmless.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NewItem", TxtItemNo.Text)
                cmd.Parameters.AddWithValue("@OldItem", ITE)
                cmd.Parameters.AddWithValue("@ID", TxtID.Text)
                cmd.CommandText = "Update Items set ItemID=@NewItem where ID=@ID"
                Exc = cmd.ExecuteNonQuery()
                cmd.CommandText = "Update ItemsJoin set JoinItem=@NewItem where JoinItem=@OldItem"
                Exc = cmd.ExecuteNonQuery()
                cmd.CommandText = "Update ItemsProduction set ProductItem=@NewItem where ProductItem=@OldItem"
                Exc = cmd.ExecuteNonQuery()
                cmd.CommandText = "Update ItemsAlternative set AlterItem=@NewItem where AlterItem=@OldItem"
                Exc = cmd.ExecuteNonQuery()
                cmd.CommandText = "Update AllInvoicesDetails set ProductItem=@NewItem where ProductItem=@OldItem"
                Exc = cmd.ExecuteNonQuery()
                cmd.CommandText = "Update AllInvoicesDetails set OfferItem=@NewItem where OfferItem=@OldItem"
                Exc = cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "SAVERECORD"
    ''' <summary>
    ''' Inserts the item through Insert_Items. On a positive row count it rebuilds the unit rows and
    ''' warehouse quantities, recalculates balances and reloads the item list.
    ''' </summary>
    Private Sub SAVERECORD()
        Try
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlClient.SqlCommand
            Dim Exc As Integer
            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            Try
                cmd.Parameters.Clear()
                cmd.CommandText = "Insert_Items"
                cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input

                cmd.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@ReasonCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


                ' Values are assigned by position, so index n must match the n-th Add above (0 is
                ' @ItemID and 31 is @ReasonCode). Inserting a new Add anywhere shifts every later
                ' index.
                cmd.Parameters(0).Value = TxtItemNo.Text
                cmd.Parameters(1).Value = CmbGruopName.SelectedValue
                cmd.Parameters(2).Value = CmbUnitName.SelectedValue
                cmd.Parameters(3).Value = TxtItemNameArb.Text
                cmd.Parameters(4).Value = TxtManufactureNo.Text
                cmd.Parameters(5).Value = TxtExtraDate.Text
                cmd.Parameters(6).Value = txtEncoded.Text
                ' An empty file name and "-1" both send DBNull. Any other name is read from disk
                ' in full.
                If OpenFileDialog1.FileName <> "" Then
                    If OpenFileDialog1.FileName <> "-1" Then
                        Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                        Dim br As New BinaryReader(fs)
                        ' VB array bounds are inclusive, so a 2048-byte file gives imgb(2047),
                        ' which is 2048 elements and exactly the file length.
                        Dim imgb(fs.Length - 1) As Byte
                        br.Read(imgb, 0, fs.Length)
                        cmd.Parameters(7).Value = imgb
                    Else
                        cmd.Parameters(7).Value = DBNull.Value
                    End If
                Else
                    cmd.Parameters(7).Value = DBNull.Value
                End If
                cmd.Parameters(8).Value = 19
                cmd.Parameters(9).Value = TxtLocation.Text
                cmd.Parameters(10).Value = 0
                cmd.Parameters(11).Value = 0
                cmd.Parameters(12).Value = Val(TxtProfit.Text)
                cmd.Parameters(13).Value = True
                cmd.Parameters(14).Value = True
                ' @NotIm is 0 whenever a file name is set, "-1" included, even though that case
                ' stores no image. An empty name gives 1.
                If OpenFileDialog1.FileName <> "" Then
                    cmd.Parameters(15).Value = 0
                Else
                    cmd.Parameters(15).Value = 1
                End If
                cmd.Parameters(16).Value = CmbCompany.SelectedValue
                cmd.Parameters(17).Value = CmbGruopNameS.SelectedValue
                cmd.Parameters(18).Value = 0
                cmd.Parameters(19).Value = 0

                ' The combo positions are stored, not their values. Reordering the CmbType items
                ' changes the stored TypeItems codes, which EditQtyStock and its SQL test as 1 and
                ' 6.
                cmd.Parameters(20).Value = CmbType.SelectedIndex
                cmd.Parameters(21).Value = CmbStats.SelectedIndex

                cmd.Parameters(22).Value = Val(TxtTaxAmount.Text)
                ' @StatsTax is 1 only for VAT category "S".
                If CmbCategoriesVat.SelectedValue = "S" Then
                    cmd.Parameters(23).Value = 1
                Else
                    cmd.Parameters(23).Value = 0
                End If

                cmd.Parameters(24).Value = TxtItemNameEng.Text
                cmd.Parameters(25).Value = CmbModeName.SelectedValue
                cmd.Parameters(26).Value = TxtWeight.Text
                cmd.Parameters(27).Value = 0

                ' @StatusSerialNo is True only when the first CmbNotes entry is selected.
                If CmbNotes.SelectedIndex = 0 Then
                    cmd.Parameters(28).Value = True
                Else
                    cmd.Parameters(28).Value = False
                End If

                cmd.Parameters(29).Value = ChFav.Checked
                cmd.Parameters(30).Value = CmbCategoriesVat.SelectedValue
                cmd.Parameters(31).Value = CmbTaxExempReason.SelectedValue

                ' SaveAllTransfer runs whether or not a row was reported. ExecuteNonQuery returns
                ' -1 when the procedure suppresses row counts, and that would skip the block
                ' below.
                Exc = cmd.ExecuteNonQuery()
                SaveAllTransfer("إضافة صنف", 5, 0, TxtItemNo.Text, 0)
                If Exc > 0 Then
                    BtnNew.Focus()
                    ' The steps below run in order: unit rows per branch, then warehouse
                    ' quantities, then the file name is reset, then balances are recalculated,
                    ' then the list is refilled and the last record is shown.
                    TxtItemNo.ReadOnly = True
                    InsertUnitInBracnhes()
                    InsertItemWareQuantity()
                    InsertItemWareQuantityBranches()
                    BTNENABLEDTRUE()
                    ' After this reset, a later save sends no image and @NotIm 1 unless a new file
                    ' is chosen.
                    OpenFileDialog1.FileName = ""
                    EditQtyStock()
                    FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, TxtItemNo.Text, PermissionString)
                    BTNLASTRECORD()
                End If
            Catch ex As Exception

            End Try
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Item types at combo index 1 or 6 get the single-argument UpdateBalanceQty. Other types are
    ''' recalculated per warehouse and batch in the current branch. Diff is QuantityIn plus
    ''' GetSum("I") minus GetSum("O"), each rounded to 3 decimals. For example, 10 + 5 - 3 gives 12.
    ''' </summary>
    Public Function EditQtyStock()
        Try
            If CmbType.SelectedIndex = 1 Or CmbType.SelectedIndex = 6 Then
                UpdateBalanceQty(TxtItemNo.Text)
            Else
                Dim DS7 As New DataSet
                DS7.Clear()
                ' The inner filter returns rows only when the stored TypeItems is also not 1 or 6,
                ' so it matches the combo check above only if the two agree. BranchID and
                ' FinancialID are concatenated into the SQL, while the item code is a parameter.
                Dim daM As New SqlClient.SqlDataAdapter("Select WareHouseID,ItemID ,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0)+isnull(Round( " & GetSum("I") & ",3),0)-isnull(Round( " & GetSum("O") & ",3),0)  as Diff from Quantity Where ItemID in (Select ItemID from Items where TypeItems not in (1,6))  and BranchID=" & BranchID & " and ItemID=@ItemID ", SqlConstring)
                daM.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                Dim CmM As New SqlClient.SqlCommandBuilder(daM)
                DS7.Clear()
                daM.Fill(DS7, "OP")
                For I = 0 To DS7.Tables("OP").Rows.Count - 1
                    ' Each term is wrapped in isnull, so Diff is never NULL and Val gets a number.
                    ' The grid is refreshed after every row.
                    UpdateBalanceQty(Val(DS7.Tables("OP").Rows(I)("Diff").ToString), DS7.Tables("OP").Rows(I)("WareHouseID").ToString, DS7.Tables("OP").Rows(I)("ItemID").ToString, DS7.Tables("OP").Rows(I)("BatchNo").ToString, BranchID)
                    FillGridWaBranch()
                Next
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns SQL text, not a number. The text is a correlated subquery that refers to the outer
    ''' Quantity table, so it only works inside a query that selects from Quantity. "I" gives the
    ''' incoming total and "O" the outgoing total. Any other argument reaches the end without a
    ''' Return and yields Nothing.
    ''' </summary>
    Public Function GetSum(NoR As String)
        If NoR = "I" Then
            ' The first sum takes (Quantity+QuantityBouns)*QuantityFull over lines with the same
            ' item, warehouse and batch, in invoices of the same branch and financial period. The
            ' FrmValue list and the ProductItem and OfferItem conditions decide which lines count.
            ' For FrmValue 25, lines with ProductItem '0' or null count here, and the rest count
            ' as outgoing. FrmValue 26 and 28 are the reverse. The FrmValue 7 part adds
            ' QuantityBouns-Quantity when it is not negative, so Quantity 4 with QuantityBouns 10
            ' adds 6.
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue =7))"
        End If
        If NoR = "O" Then
            ' This mirrors the incoming text. For FrmValue 7, a negative QuantityBouns-Quantity
            ' adds Quantity-QuantityBouns, so Quantity 10 with QuantityBouns 4 adds 6 here. Every
            ' FrmValue 7 line therefore lands in exactly one of the two totals. FrmValue 23 counts
            ' here only with a non-zero ProductItem, and FrmValue 31 only with a non-zero
            ' OfferItem.
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7))"
        End If
    End Function

#Region "Inserte in Bracnh"

    ''' <summary>
    ''' Picks the target branches first. A new record (X False) follows the AddWarehouseAuto
    ''' setting, and an edit follows UpdateWarehouseAuto. When the setting is True, every BWType 0
    ''' row is used; otherwise only the row whose BWCode is the current BranchID.
    ''' </summary>
    Public Function InsertUnitInBracnhes()
        If X = False Then
            If GetEnter2("SettingSystem", "AddWarehouseAuto") = True Then
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0", SqlConstring)
            Else
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0 and BWCode=" & BranchID & "", SqlConstring)
            End If
        Else
            If GetEnter2("SettingSystem", "UpdateWarehouseAuto") = True Then
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0", SqlConstring)
            Else
                AdBR = New SqlClient.SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0 and BWCode=" & BranchID & "", SqlConstring)
            End If
        End If
        cmdBR = New SqlClient.SqlCommandBuilder(AdBR)
        ' TbBR is a shared field, so it is cleared before filling. Without this, rows from an
        ' earlier call would be processed again.
        TbBR.Clear()
        AdBR.Fill(TbBR)
        ' Unlike the loop below, opening the connection is outside any Try here, so a failure
        ' propagates to the caller.
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlClient.SqlCommand
        Dim Exc As Integer
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try
            For I = 0 To TbBR.Rows.Count - 1
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                ' The item's units for this branch are deleted first, so re-running on an edit
                ' replaces the rows instead of adding copies.
                cmd.CommandText = "DELETE FROM [UnitsItems]   WHERE [ItemID]=@ItemID and BranchID=" & TbBR.Rows(I)("BWCode").ToString & " "
                Exc = cmd.ExecuteNonQuery()
                For Each row As DataGridViewRow In DataGridViewU.Rows
                    ' The grid's placeholder row for new entries is skipped.
                    If Not row.IsNewRow Then
                        Try
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                            ' A null cell makes ToString throw. The Catch then skips only that
                            ' grid row, and the other rows are still inserted.
                            cmd.Parameters.AddWithValue("@UnitID", row.Cells("UnitID").Value.ToString)
                            cmd.Parameters.AddWithValue("@UnitBarcode", row.Cells("UnitBarcode").Value.ToString)
                            cmd.Parameters.AddWithValue("@UnitDefaut", row.Cells("UnitDefaut").Value.ToString)
                            ' Val turns an empty or non-numeric price into 0, so those cells are
                            ' stored as zero instead of failing.
                            cmd.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID,@UnitID," & Val(row.Cells("Qty").Value.ToString) & "," & Val(row.Cells("UnitSalesPrice").Value.ToString) & "," & Val(row.Cells("UnitMinSalesPrice").Value.ToString) & "," & Val(row.Cells("UnitWholePrice").Value.ToString) & ",@UnitBarcode," & Val(row.Cells("UnitPriceCost").Value.ToString) & "," & Val(row.Cells("UnitPriceAverage").Value.ToString) & "," & Val(row.Cells("UnitPriceCostOpen").Value.ToString) & "," & TbBR.Rows(I)("BWCode").ToString & ",@UnitDefaut) "
                            Exc = cmd.ExecuteNonQuery()
                        Catch ex As Exception
                        End Try
                    End If
                Next
                Try
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    ' After the grid rows, the base unit from CmbUnitName is added for each branch
                    ' with Qty 1, zero prices, an empty barcode and UnitDefaut 'True'. Its own
                    ' Catch means a failure here does not stop the remaining branches.
                    cmd.CommandText = "Insert into [UnitsItems]  ([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID," & CmbUnitName.SelectedValue & ",1,0,0,0,'',0,0,0," & TbBR.Rows(I)("BWCode").ToString & ",'True') "
                    Exc = cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
        ' The command and connection are released only after every branch has been processed.
        cmd.Dispose()
        cn.Close()
    End Function
#End Region
End Class
