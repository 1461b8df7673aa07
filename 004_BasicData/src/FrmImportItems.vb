' Imports a semicolon-separated item file into a grid, then saves each grid row as an item, a
' default unit row and a warehouse quantity row. Browsing validates the path, rebuilds the empty
' Items table in the shared dataset Tb, and fills it from the file. The grid is bound to that
' table. Confirming checks the warehouse, group and unit boxes, then runs the item, unit and
' quantity inserts in that order, each over every grid row. Option Compare Text makes string
' comparisons here case-insensitive, so "ar-Sa" also matches "ar-SA".
Option Compare Text
Imports System.Data.SqlClient
Imports Classes

Public Class FrmImportItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single "Items" table that FillDataIems shapes, ReadFileSql fills and the grid
    ''' displays; the save methods read the grid, not this table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmImportItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language picks whether the combo boxes show the Arabic or the English name column;
        ' both branches use the same key columns and filters, and any other language leaves these
        ' three boxes unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouse)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6TREE("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouse)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6TREE("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
        End If
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        ' Loads the company list from MainData rows with MFrmValue 6, then selects value 0. That
        ' selects the entry whose MDCode is 0, if there is one. The chosen company is later sent
        ' as the item's @MDCodeGroup1.
        Dim str1 As String, newDs As New DataSet
        str1 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, newDs, str1, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        ' Pressing Ctrl opens the shared search dialog with code "13". A returned NOR of "0" means
        ' nothing was picked and the current choice is kept; On Error Resume Next ignores any
        ' error raised here.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData
                SearchFrm.Frm = "13"
                SearchFrm.ShowDialog()
                If Not SearchFrm.NOR = "0" Then
                    CmbCompany.SelectedValue = SearchFrm.NOR
                End If
        End Select
    End Sub
    Private Sub FillDataIems()
        Try
            ' The query is run only for its result shape. AmountVan is aliased four times and
            ' RequestPoint once, giving the price and quantity columns that ReadFileSql writes
            ' into. The empty UnitBarcode string column holds the barcode text.
            Ad = New SqlDataAdapter("Select ItemID,ItemName,ItemNameEng,AmountVan as PriceSales,AmountVan as PriceCost,AmountVan as WholePrice,AmountVan as MinPrice,RequestPoint as QuantityAv,'' as UnitBarcode   from Items Where ID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first drops rows from an earlier browse, so choosing a second file replaces
            ' the grid contents instead of appending to them.
            Tb.Clear()
            Ad.Fill(Tb, "Items")
            DataGridView1.DataSource = (Tb.Tables("Items"))
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        ' Same Ctrl shortcut as the company box, using search code "14" for the warehouse list.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData
                SearchFrm.Frm = "14"
                SearchFrm.ShowDialog()
                If Not SearchFrm.NOR = "0" Then
                    CmbWarehouse.SelectedValue = SearchFrm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbGruopName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGruopName.KeyUp
        ' Same Ctrl shortcut, using search code "10" for the group tree.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData
                SearchFrm.Frm = "10"
                SearchFrm.ShowDialog()
                If Not SearchFrm.NOR = "0" Then
                    CmbGruopName.SelectedValue = SearchFrm.NOR
                End If
        End Select
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so it moves focus to the next control, and Escape closes the
        ' form; other keys are not handled here.
        If keyData = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        ' The filter offers .CSV files, but ReadFileSql splits each line on semicolons, not
        ' commas.
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"
        If OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim FILE_NAME As String = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString()
        End If
        ' This runs even when the dialog is cancelled. TxtPath then still holds any earlier path,
        ' and that file is read again; an empty path stops at the validation message.
        If Validations1() = True Then
            FillDataIems()
            ReadFileSql()
        End If
        ' The confirm button is enabled only when the grid holds rows after the read, and MoveRow
        ' then scrolls to the last one.
        If DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If
        MoveRow()
    End Sub
    Public Function ReadFileSql()
        ' The wait form is shown and DoEvents lets it paint before the file is read on the same
        ' thread.
        Dim sp As New Classes.FrmPleaseWait
        sp.Show()
        Application.DoEvents()

        Try
            Dim s_line() As String
            Dim o_reader As IO.StreamReader = IO.File.OpenText(TxtPath.Text)
            Dim n As Integer = 0
            Dim str_data As String
            Do
                str_data = o_reader.ReadLine
                If Not (IsNothing(str_data)) Then
                    ' Each line is split on ";". Line "A1;Pen;Pen;10;7;8;9;5;123" gives ItemID A1,
                    ' both names Pen, PriceSales 10, PriceCost 7, MinPrice 8, WholePrice 9,
                    ' QuantityAv 5 and UnitBarcode 123.
                    s_line = str_data.Split(";"c)
                    ' n is still 0 only for the first non-null line, so exactly one header line is
                    ' skipped and every later line is read as data.
                    If n <> 0 Then
                        Try
                            ' A line with fewer than nine fields throws on the missing index, and
                            ' that line alone is skipped by the empty Catch. Val turns non-numeric
                            ' text into 0, so "abc" as a price becomes 0 and "12.5x" becomes 12.5.
                            Dim NewRow As DataRow = Tb.Tables("Items").NewRow
                            NewRow("ItemID") = s_line(0)
                            NewRow("ItemName") = s_line(1)
                            NewRow("ItemNameEng") = s_line(2)
                            NewRow("PriceSales") = Val(s_line(3))
                            NewRow("PriceCost") = Val(s_line(4))
                            NewRow("MinPrice") = Val(s_line(5))
                            NewRow("WholePrice") = Val(s_line(6))
                            NewRow("QuantityAv") = Val(s_line(7))
                            NewRow("UnitBarcode") = s_line(8)
                            Tb.Tables("Items").Rows.Add(NewRow)
                        Catch ex As Exception

                        End Try
                    End If
                    n = 1
                End If
            Loop Until str_data Is Nothing
            o_reader.Close()
            FileSystem.FileClose(1)
            ' Rebinding after the loop shows the rows added to the table.
            DataGridView1.DataSource = (Tb.Tables("Items"))
        Catch ex As Exception

        End Try
        ' DBOperation and closing the wait form run even when opening or reading the file failed,
        ' because they sit outside the Try.
        Clsmain.DBOperation()
        sp.Close()
    End Function
    Function Validations1() As Boolean
        ' True unless the path box is empty, in which case the user is told to choose a file and
        ' focus returns to the box.
        Validations1 = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            Validations1 = False
        Else
        End If
    End Function
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                ' Making the last row's ItemID cell current scrolls the grid down to the newest
                ' imported row.
                DataGridView1.CurrentCell = DataGridView1("ItemID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Function Validations() As Boolean
        ' The warehouse and group checks run independently, but the unit is checked only when a
        ' group is present. With all three boxes blank, two messages appear: warehouse, then
        ' group.
        Validations = True
        If CmbWarehouse.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("WareStockN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehouse.Focus()
            Validations = False
        End If
        If Len(CmbGruopName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameGroupN"), Clsmain.GetMsg("HeaderRepN"))
            CmbGruopName.Focus()
            Validations = False
        Else
            If Len(CmbUnitName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameUnitN"), Clsmain.GetMsg("HeaderRepN"))
                CmbUnitName.Focus()
                Validations = False
            Else
            End If
        End If
    End Function

    Private Sub BbtCancelDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub
    Private Sub BtnOkDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOkDevice.Click
        ' The save steps are ordered so the items exist before their unit and quantity rows are
        ' written. Disabling the button afterwards stops the same grid from being inserted a
        ' second time.
        If DataGridView1.Rows.Count > 0 Then
            If Validations() = True Then
                Call SAVERECORD()
                InsertUnitDefualet()
                InsertWareDefualet()
                MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
                BtnOkDevice.Enabled = False
            End If
        Else
            BtnOkDevice.Enabled = False
        End If


    End Sub
    Private Sub SAVERECORD()
        ' One connection and one command serve all rows; the parameters are created once and only
        ' their values change per row.
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmdDB As New SqlClient.SqlCommand
        cmdDB.Connection = cn
        cmdDB.CommandType = CommandType.StoredProcedure
        cmdDB.Parameters.Clear()
        cmdDB.CommandText = "Insert_Items"
        ''@ItemId,
        cmdDB.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        ''@MDCodeGroup,
        cmdDB.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
        ''@MDCodeUnit,
        cmdDB.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input
        ''@ItemName,
        cmdDB.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
        ''@FactoryNo
        cmdDB.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        ''@OtherData,
        cmdDB.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input
        ''@Barcode,
        cmdDB.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input
        ''@Images,
        cmdDB.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
        ''@BarcodeValue ,
        cmdDB.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input
        ''@Location ,
        cmdDB.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input
        ''@RequestQuantity,
        cmdDB.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
        ''@RequestPoint,
        cmdDB.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input
        ''@ProfitSales ,
        cmdDB.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input
        ' Values are assigned by index further down, so this Add order is the mapping. Index 16 is
        ' @MDCodeGroup1, 20 is @TypeItems, 24 is @ItemNameEng, and 30 and 31 are @TaxCode and
        ' @ReasonCode.
        cmdDB.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
        '@TypeItems
        cmdDB.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input

        cmdDB.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
        cmdDB.Parameters.Add("@ReasonCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

        Dim n As Integer
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not (row.IsNewRow) Then
                Try
                    ' Only the ItemID, the names, the group, the unit and the company come from
                    ' the form. Every other item field gets a fixed value, so the imported prices
                    ' and quantity do not reach this procedure.
                    cmdDB.Parameters(0).Value = row.Cells("ItemID").Value.ToString
                    cmdDB.Parameters(1).Value = CmbGruopName.SelectedValue
                    cmdDB.Parameters(2).Value = CmbUnitName.SelectedValue
                    cmdDB.Parameters(3).Value = row.Cells("ItemName").Value.ToString
                    cmdDB.Parameters(4).Value = ""
                    cmdDB.Parameters(5).Value = ""
                    cmdDB.Parameters(6).Value = ""
                    cmdDB.Parameters(7).Value = DBNull.Value

                    cmdDB.Parameters(8).Value = 19
                    cmdDB.Parameters(9).Value = ""
                    cmdDB.Parameters(10).Value = 0
                    cmdDB.Parameters(11).Value = 0
                    cmdDB.Parameters(12).Value = 0
                    cmdDB.Parameters(13).Value = True
                    cmdDB.Parameters(14).Value = True
                    cmdDB.Parameters(15).Value = 0
                    ' The company chosen in CmbCompany fills @MDCodeGroup1, the seventeenth
                    ' parameter.
                    cmdDB.Parameters(16).Value = CmbCompany.SelectedValue
                    cmdDB.Parameters(17).Value = 0
                    cmdDB.Parameters(18).Value = 0
                    cmdDB.Parameters(19).Value = 0
                    cmdDB.Parameters(20).Value = 0
                    cmdDB.Parameters(21).Value = 0
                    cmdDB.Parameters(22).Value = 0
                    cmdDB.Parameters(23).Value = 0
                    cmdDB.Parameters(24).Value = row.Cells("ItemNameEng").Value.ToString
                    cmdDB.Parameters(25).Value = 0
                    cmdDB.Parameters(26).Value = ""
                    cmdDB.Parameters(27).Value = 0
                    cmdDB.Parameters(28).Value = False
                    cmdDB.Parameters(29).Value = False
                    cmdDB.Parameters(30).Value = "O"
                    cmdDB.Parameters(31).Value = "0"
                    ' ExecuteNonQuery returns the affected row count. Only a positive count writes
                    ' the "item added" transfer log entry for this ItemID and branch.
                    n = cmdDB.ExecuteNonQuery()
                    If n > 0 Then
                        Call Clsmain.SaveAllTransfer("إضافة صنف", 5, 0, row.Cells("ItemID").Value.ToString, BranchID)
                    End If
                Catch ex As Exception
                End Try
            End If
        Next
        cmdDB.Dispose()
        cn.Close()
    End Sub
    Private Sub InsertUnitDefualet()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmdDB As New SqlClient.SqlCommand
        cmdDB.Connection = cn
        cmdDB.CommandType = CommandType.Text


        Dim n As Integer
        ' Every grid row gets a unit row, whether or not its item insert succeeded. Each has Qty
        ' 1, the unit picked in CmbUnitName, UnitDefaut 'False' and UnitPriceCostOpen 0.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not (row.IsNewRow) Then
                Try
                    cmdDB.CommandText = "Insert into [UnitsItems]  " _
                   & "([ItemID] ,[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) " _
                   & "VALUES (@ItemID,@UnitID,1," _
                   & "@UnitSalesPrice,@UnitMinSalesPrice,@UnitWholePrice,@UnitBarcode,@UnitPriceCost,@UnitPriceAverage,0,@BranchID,'False') "
                    ' Clearing before each AddWithValue is needed because AddWithValue appends.
                    ' Without it, the second row would add duplicate parameter names and fail.
                    cmdDB.Parameters.Clear()
                    cmdDB.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                    cmdDB.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue)
                    cmdDB.Parameters.AddWithValue("@UnitSalesPrice", Val(row.Cells("PriceSales").Value.ToString))
                    cmdDB.Parameters.AddWithValue("@UnitMinSalesPrice", Val(row.Cells("MinPrice").Value.ToString))
                    cmdDB.Parameters.AddWithValue("@UnitWholePrice", Val(row.Cells("WholePrice").Value.ToString))
                    cmdDB.Parameters.AddWithValue("@UnitBarcode", row.Cells("UnitBarcode").Value.ToString)
                    ' PriceCost feeds both the cost and the average price, so a file cost of 7
                    ' stores 7 in both columns.
                    cmdDB.Parameters.AddWithValue("@UnitPriceCost", Val(row.Cells("PriceCost").Value.ToString))
                    cmdDB.Parameters.AddWithValue("@UnitPriceAverage", Val(row.Cells("PriceCost").Value.ToString))
                    cmdDB.Parameters.AddWithValue("@BranchID", BranchID)
                    n = cmdDB.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If
        Next
        cmdDB.Dispose()
        cn.Close()
    End Sub
    Private Sub InsertWareDefualet()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmdDB As New SqlClient.SqlCommand
        cmdDB.Connection = cn
        cmdDB.CommandType = CommandType.Text
        cmdDB.Parameters.Clear()

        Dim n As Integer
        ' Each row becomes a stock row in the selected warehouse for the current branch. The
        ' remaining columns get constant zeros, empty strings and StatusItem 'False'.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not (row.IsNewRow) Then
                Try
                    cmdDB.CommandText = "Insert into [Quantity]  " _
                   & "([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID],[StatusItem]) " _
                   & "VALUES (@WareHouseID,@ItemID,@BranchID,@QuantityAv" _
                   & ",@QuantityIn,'','',0,0,0,'',0,0,'False') "
                    cmdDB.Parameters.Clear()
                    cmdDB.Parameters.AddWithValue("@WareHouseID", CmbWarehouse.SelectedValue)
                    cmdDB.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString)
                    cmdDB.Parameters.AddWithValue("@BranchID", BranchID)
                    ' The file quantity fills both QuantityAv and QuantityIn, so a quantity of 5
                    ' stores 5 in each.
                    cmdDB.Parameters.AddWithValue("@QuantityAv", Val(row.Cells("QuantityAv").Value.ToString))
                    cmdDB.Parameters.AddWithValue("@QuantityIn", Val(row.Cells("QuantityAv").Value.ToString))
                    n = cmdDB.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End If
        Next
        cmdDB.Dispose()
        cn.Close()

    End Sub
    Private Sub BtnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        Try
            ' Opens Items.xlsx from the application folder with its associated program; if the
            ' file or program is missing, the error is ignored.
            Dim Filename As String = Application.StartupPath & "\Items.xlsx"
            System.Diagnostics.Process.Start(Filename)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim n As Integer = 1
            ' Every time rows are added, the whole Sr column is renumbered from 1, skipping the
            ' new-row placeholder. Rows keep a continuous sequence however many are added at once.
            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not (row.IsNewRow) Then
                    row.Cells("Sr").Value = n
                    n += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
