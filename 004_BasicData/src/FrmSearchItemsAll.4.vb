' Runs an item search dialog. Each change to the filter boxes or combos calls FillGridSearch,
' which builds a filtered query against ViewItems and binds the result to DGVINVOICE. Repainting
' that grid calls FillGridSearchUnit, which loads the unit prices of the current row into
' DataGridViewUnit; cost columns are masked unless the user has permission 344, using the
' PermissionString read in the Shown handler. GetSetting supplies the price decimals and the
' ShowBatch flag used by the name expressions. Picking a row writes its ID, name, warehouse, tax
' and batch into the shared search variables and closes the form, and Escape or Undo clear them.
' With Option Compare Text, string "=" ignores case, so for example currentLanguage "ar-SA" still
' matches "ar-Sa".
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmSearchItemsAll
    Inherits Form

    ''' <summary>
    ''' Reads the first SettingSystem row into Price3, Price3D and ShowBatch, then gives seven price
    ''' columns an "N" format with Price3D decimals. An exception before the formats are set skips
    ''' them all and is silently swallowed.
    ''' </summary>
    Public Sub GetSetting()
        Try

            Dim cnn As New SqlClient.SqlConnection()
            cnn.ConnectionString = SqlConstring

            Dim cmd As New SqlClient.SqlCommand()

            cmd.Connection = cnn
            cnn.Open()
            cmd.CommandText = "SELECT PriceDeci,QtyDeci,ShowNameBatch FROM  SettingSystem"

            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader()
            ' Only the first row is used. If the table is empty, Price3 and ShowBatch keep their
            ' earlier values and the formats below still use the current Price3D.
            If reader.Read Then
                Price3 = reader.Item("PriceDeci")


                ' Decimals are taken as the text length of PriceDeci minus two. For example, a
                ' value whose text is 0.000 (length 5) gives 3, so columns format as N3.
                Price3D = Val(Len(Price3)) - 2

                ' ShowBatch decides whether item names in FillGridSearch and FillGridAlter append
                ' colour and size or the batch number.
                ShowBatch = reader.Item("ShowNameBatch")


            End If


            cmd.Dispose()
            reader.Close()
            cnn.Close()
            ' "N" plus the digit count is the standard numeric format. For example, N2 shows
            ' 1234.5 as 1,234.50.
            DataGridViewUnit.Columns("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitPriceCost").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitWholePrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitMinSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitPriceAverage").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewUnit.Columns("UnitSalesPriceTax").DefaultCellStyle.Format = "N" & Price3D


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Ctrl opens the lookup form in mode "14" and applies its result unless it is "0". Setting
    ''' SelectedValue fires SelectedIndexChanged, which re-runs the search. Return moves on to
    ''' CmbType.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = frm.NOR
                End If
            Case Keys.Return
                CmbType.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Copies the two arguments into the same shared fields that the selection and cancel paths
    ''' write.
    ''' </summary>
    Function GETITEMSNO(ItemNa As String, ItemNo As String)
        ItemSearchName = ItemNa
        ItemSearchNo = ItemNo
    End Function
    ''' <summary>
    ''' GetDataSelectedM closes the form itself when a row is accepted, so no Close is needed here.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            GetDataSelectedM()


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The form closes right after GetDataSelectedA, even when that call cleared the values because
    ''' nothing was selected.
    ''' </summary>
    Private Sub DGVINVOICEALTER_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICEALTER.CellDoubleClick
        Try

            GetDataSelectedA()
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Masks cost columns character by character when permission 344 is missing. For example, a
    ''' value whose text is 125.5 shows as five asterisks. The permission object is created anew for
    ''' every formatted cell.
    ''' </summary>
    Private Sub DataGridViewUnit_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridViewUnit.CellFormatting
#Enable Warning IDE1006 ' Naming Styles
        Try
            Dim perClass As New Classes.ClsPermissions()
            ' PermissionString is loaded in FrmSearchItemsAll_Shown, so formatting depends on that
            ' text.
            If perClass.HasPermission(PermissionString, 344) = False Then

                If (DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceAverage") Or DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceCost") Or DataGridViewUnit.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen")) Then
                    If (e.Value IsNot Nothing) Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Renumbers the whole grid from 1 on every add, skipping the placeholder new row, so Sr1 stays
    ''' consecutive after each rebind.
    ''' </summary>
    Private Sub DataGridViewUnit_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridViewUnit.RowsAdded
#Enable Warning IDE1006 ' Naming Styles
        Try
            Dim i As Integer
            Dim row As DataGridViewRow
            i = 1
            For Each row In DataGridViewUnit.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr1").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the units of the item in DGVINVOICE's current row for the current branch. It throws,
    ''' and is swallowed, when there is no current row.
    ''' </summary>
    Private Sub FillGridSearchUnit()
        Try
            Dim LangRe As String = ""
            ' Only these two culture strings choose the unit-name column.
            If currentLanguage = "ar-Sa" Then
                LangRe = "MName"
            ElseIf currentLanguage = "en-Us" Then
                LangRe = "MNameEng"
            End If
            ' The tax-inclusive price is rounded to two places. For example, UnitSalesPrice 100
            ' with AmountVan 15 gives 100 + 100*15*0.01 = 115.00. Rows are ordered by Qty.
            AdU = New SqlClient.SqlDataAdapter("SELECT " & LangRe & " as  MName,Qty,UnitPriceCostOpen,UnitPriceAverage,UnitPriceCost,UnitWholePrice,UnitMinSalesPrice,UnitSalesPrice,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2) as UnitSalesPriceTax  FROM    ViewUnits   where  ItemID =@ItemID and BranchID=@BranchID order by Qty ", SqlConstring)
            AdU.SelectCommand.Parameters.AddWithValue("@ItemID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("ItemID").Value))
            AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmdU = New SqlClient.SqlCommandBuilder(AdU)
            ' Fill adds rows to an existing table "T", so clearing the DataSet first stops rows
            ' from piling up across calls.
            TbU.Clear()
            AdU.Fill(TbU, "T")
            DataGridViewUnit.DataSource = TbU.Tables("T")

        Catch ex As Exception

        End Try

    End Sub
    '==================================
    Private Sub FillGridSearch()
        ' Each filter adds an " And ..." clause after the fixed BranchID and StatsItems=0
        ' conditions. User text goes in as LIKE parameters, while the group list and type index
        ' are joined into the SQL text directly.
        Try
            Dim CmdWhere As String = ""
            Dim LangRe As String = ""
            Dim LangWar As String = ""
            '   ' =============== Group
            If CmbGroups.SelectedValue = "0" Then
            Else

                ' Group value "0" means every group. Any other value's text from LoadTreeGroup is
                ' placed inside IN (...), so it must be a valid SQL value list.
                Dim transId As String = CmbGroups.SelectedValue
                Dim strNodes As String = Clsmain.LoadTreeGroup(transId, "", 2)
                CmdWhere = CmdWhere & " And MDCodeGroup  in (" & strNodes & ") "
            End If


            ' Index 0 means no type filter. Index n maps to TypeItems = n-1, so index 2 filters
            ' TypeItems=1.
            If Not CmbType.SelectedIndex = 0 Then
                CmdWhere = CmdWhere & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            ' Each parameter is added further down under the identical test. The two tests must
            ' stay matched, or the query names an undeclared parameter.
            If Not TxtItemNo.Text = "" Then
                CmdWhere = CmdWhere & "  And ItemID Like @ItemNo"
            End If
            If Not TxtItemName.Text = "" Then
                CmdWhere = CmdWhere & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If Not TxtFuctoryNo.Text = "" Then
                CmdWhere = CmdWhere & "  And FactoryNo Like @FactoryNo"
            End If
            If Not TxtLocation.Text = "" Then
                CmdWhere = CmdWhere & "  And Location Like @Location"
            End If
            ' Warehouse value 0 means all warehouses.
            If Not CmbWarehouse.SelectedValue = 0 Then
                CmdWhere = CmdWhere & "  And WareHouseID =@WareHouseID"
            End If
            If currentLanguage = "ar-Sa" Then
                LangRe = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                LangRe = "ItemNameEng"

            End If

            ' Builds the display-name expression. With ShowBatch the colour and size are appended
            ' unless ColorName is '0'; otherwise a non-empty batch is appended, so item "Shirt"
            ' with batch "B7" shows "Shirt # B7".
            If currentLanguage = "ar-Sa" Then
                If ShowBatch Then
                    LangRe = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                Else
                    LangRe = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                End If
                LangWar = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                If ShowBatch Then
                    LangRe = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                Else
                    LangRe = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                End If
                LangWar = "WarehouseNameEng"
            End If
            ' Index 0 applies no balance filter. Indexes 1, 2 and 3 keep positive, negative and
            ' zero available quantity.
            If CmbQtyBalance.SelectedIndex = 1 Then
                CmdWhere = CmdWhere & "  And QuantityAv > 0"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                CmdWhere = CmdWhere & "  And QuantityAv < 0"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                CmdWhere = CmdWhere & "  And QuantityAv = 0"
            End If
            ' The name expression appears twice: as ItemName for display and as ItemName1, which
            ' GetDataSelectedM returns to the caller. Sr is numbered in ItemID order.
            Ad = New SqlClient.SqlDataAdapter("SELECT  ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID," & LangRe & " as ItemName,UnitID, Units, " & LangWar & " as WarehouseName,WareHouseID,QuantityAv,BatchNo,AmountVan , " & LangRe & " as ItemName1,Location,StatusItem FROM    ViewItems   where  BranchID=@BranchID and  StatsItems=0 " & CmdWhere & " ORDER BY ItemID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            If Not TxtItemNo.Text = "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", "%" & TxtItemNo.Text & "%")
            End If
            If Not TxtItemName.Text = "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & TxtItemName.Text & "%")
            End If
            If Not TxtFuctoryNo.Text = "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@FactoryNo", "%" & TxtFuctoryNo.Text & "%")
            End If
            If Not TxtLocation.Text = "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@Location", "%" & TxtLocation.Text & "%")
            End If
            If Not CmbWarehouse.SelectedValue = 0 Then
                Ad.SelectCommand.Parameters.AddWithValue("@WareHouseID", CmbWarehouse.SelectedValue)
            End If
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing before Fill keeps the results from adding onto the previous search.
            Tb.Clear()
            Ad.Fill(Tb, "T")
            DGVINVOICE.DataSource = Tb.Tables("T")
            ColorStatusItems()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Escape clears the shared item number and name and closes the form. F6 picks the selection
    ''' only while BtnOk is enabled, then clears TbI. No result is assigned, so the keys still go on
    ''' to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            ItemSearchNo = ""
            ItemSearchName = ""

            Me.Close()
        End If
        If keyData = Keys.F6 Then

            If BtnOk.Enabled = True Then
                GetDataSelectedM()
                TbI.Clear()
            End If
        End If
    End Function
    ''' <summary>
    ''' An empty handler stops the grid's default error dialog for values it cannot display.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the user's permission text for this branch before the grid is used, then focuses the
    ''' item number box if it was prefilled, otherwise the name box.
    ''' </summary>
    Private Sub FrmSearchItemsAll_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        If TxtItemNo.Text <> "" Then
            TxtItemNo.Focus()

        Else
            TxtItemName.Focus()

        End If

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub DGVINVOICE_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyDown
#Enable Warning IDE1006 ' Naming Styles

        ' Suppressing Enter keeps the grid from moving down a row, so the KeyUp handler picks the
        ' row the user was on.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub DGVINVOICE_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyUp
#Enable Warning IDE1006 ' Naming Styles
        If e.KeyData = Keys.Escape Then
            BTNUNDOSAVE()
        End If
        If e.KeyData = Keys.Enter Then
            GetDataSelectedM()
        End If

    End Sub
    ''' <summary>
    ''' Clears only the item number and name, plus TbI; warehouse, tax and batch keep their values.
    ''' </summary>
    Sub BTNUNDOSAVE()
        ItemSearchNo = ""
        ItemSearchName = ""

        TbI.Clear()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Needs both a current row and a selected row. Nothing happens, and the form stays open, when
    ''' the item's StatusItem is not "False" while BInAddOnly is enabled.
    ''' </summary>
    Private Sub GetDataSelectedM()
        Try

            If DGVINVOICE.CurrentRow Is Nothing Then
                Return
            End If


            If (DGVINVOICE.Rows.Count > 0) And (DGVINVOICE.SelectedRows.Count > 0) Then
                ' Boolean cells give "False" from ToString, and Option Compare Text makes the
                ' check ignore case.
                If DGVINVOICE.SelectedRows(0).Cells("StatusItem").Value.ToString() = "False" Or Me.BInAddOnly.Enabled = False Then
                    ItemSearchNo = DGVINVOICE.SelectedRows(0).Cells("ItemID").Value.ToString()
                    ItemSearchName = DGVINVOICE.SelectedRows(0).Cells("ItemName1").Value.ToString()
                    WareSearchNo = DGVINVOICE.SelectedRows(0).Cells("WareHouseID").Value.ToString()
                    ' Val reads the leading number from the text, so an empty or non-numeric
                    ' AmountVan gives 0.
                    ItemTax = Val(DGVINVOICE.SelectedRows(0).Cells("AmountVan").Value.ToString())

                    BacthSearchNo = DGVINVOICE.SelectedRows(0).Cells("BatchNo").Value.ToString()
                    Me.Close()
                End If

            Else
                ' With no rows the form stays open but the previous number and name are cleared.
                ItemSearchNo = ""
                ItemSearchName = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the column aliases produced by FillGridAlter (ItemIDA, ItemName2, WareHouseIDS,
    ''' AmountVanR, BatchNoR). There is no status check, and closing is left to the caller.
    ''' </summary>
    Private Sub GetDataSelectedA()
        Try

            If DGVINVOICEALTER.CurrentRow Is Nothing Then
                Return
            End If


            If (DGVINVOICEALTER.Rows.Count > 0) And (DGVINVOICEALTER.SelectedRows.Count > 0) Then
                ItemSearchNo = DGVINVOICEALTER.SelectedRows(0).Cells("ItemIDA").Value.ToString()
                ItemSearchName = DGVINVOICEALTER.SelectedRows(0).Cells("ItemName2").Value.ToString()
                WareSearchNo = DGVINVOICEALTER.SelectedRows(0).Cells("WareHouseIDS").Value.ToString()
                ItemTax = Val(DGVINVOICEALTER.SelectedRows(0).Cells("AmountVanR").Value.ToString())

                BacthSearchNo = DGVINVOICEALTER.SelectedRows(0).Cells("BatchNoR").Value.ToString()
            Else
                ItemSearchNo = ""
                ItemSearchName = ""
            End If

        Catch ex As Exception

        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Each row paint reloads the units grid for the current row, which is how that grid follows
    ''' the selection.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
#Enable Warning IDE1006 ' Naming Styles
        FillGridSearchUnit()

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
#Enable Warning IDE1006 ' Naming Styles

        GetDataSelectedM()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Enter moves through the filters in order: number, name, factory number, location, then the
    ''' results grid.
    ''' </summary>
    Private Sub TxtItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtItemNo.KeyUp
#Enable Warning IDE1006 ' Naming Styles
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemName.Focus()
        End Select

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' The code-like fields share one handler that switches the keyboard to English.
    ''' </summary>
    Private Sub TxtItemNo_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNo.GotFocus, TxtLocation.GotFocus, TxtFuctoryNo.GotFocus
#Enable Warning IDE1006 ' Naming Styles
        Try
            Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception

        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' The name box follows the interface language for typing.
    ''' </summary>
    Private Sub TxtItemName_GotFocus(sender As Object, e As EventArgs) Handles TxtItemName.GotFocus
#Enable Warning IDE1006 ' Naming Styles
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")


        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub TxtItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtItemName.KeyUp
#Enable Warning IDE1006 ' Naming Styles
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                TxtFuctoryNo.Focus()

        End Select

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub TxtFuctoryNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtFuctoryNo.KeyUp
#Enable Warning IDE1006 ' Naming Styles
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtLocation.Focus()


        End Select

    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Enter moves from the type combo to the groups combo.
    ''' </summary>
    Private Sub CmbType_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbType.KeyUp
#Enable Warning IDE1006 ' Naming Styles
        On Error Resume Next
        Select Case e.KeyCode


            Case Keys.Enter
                CmbGroups.Focus()

        End Select

    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub txtLocation_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtLocation.KeyUp
#Enable Warning IDE1006 ' Naming Styles
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                DGVINVOICE.Focus()


        End Select
    End Sub

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Any filter change re-runs the search. CmbType is not among the handled controls, so a type
    ''' change takes effect only with the next search started by another filter.
    ''' </summary>
    Private Sub CmbItemNo_TextChange(sender As Object, e As EventArgs) Handles TxtItemNo.TextChanged, TxtItemName.TextChanged, TxtFuctoryNo.TextChanged, TxtLocation.TextChanged, CmbGroups.SelectedIndexChanged, CmbWarehouse.SelectedIndexChanged, CmbQtyBalance.SelectedIndexChanged
#Enable Warning IDE1006 ' Naming Styles
        ' Returning to the first tab keeps the detail tabs from showing data for a row that the
        ' new search may drop. Index 0 loads nothing in the tab handler.
        If TabControl1.SelectedIndex <> 0 Then
            TabControl1.SelectedIndex = 0
            TxtItemNo.Focus()
        End If

        FillGridSearch()
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
#Enable Warning IDE1006 ' Naming Styles


        BTNUNDOSAVE()
    End Sub
    '=========================================== Tab ======================================================================
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Each detail tab is loaded only on switching: 1 loads components by item and unit, 2 loads
    ''' alternatives by item and warehouse, and 3 loads branches by item. Moving the selection while
    ''' a tab is open does not refresh it.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
#Enable Warning IDE1006 ' Naming Styles
        Try

            If DGVINVOICE.CurrentRow Is Nothing Then
                Return
            End If

            If TabControl1.SelectedIndex = 1 Then
#Disable Warning BC42016 ' Conversion from 'Object' to 'String' implicit
                ' Cell values are converted to String implicitly; a DBNull cell would throw here,
                ' and the exception is swallowed.
                FillGridJoin(DGVINVOICE.CurrentRow.Cells("ItemID").Value, DGVINVOICE.CurrentRow.Cells("UnitID").Value)
#Enable Warning BC42016 ' Conversion from 'Object' to 'String' implicit
            ElseIf TabControl1.SelectedIndex = 2 Then
#Disable Warning BC42016 ' Conversion from 'Object' to 'String' implicit
                FillGridAlter(DGVINVOICE.CurrentRow.Cells("ItemID").Value, DGVINVOICE.CurrentRow.Cells("WarehouseID").Value)
#Enable Warning BC42016 ' Conversion from 'Object' to 'String' implicit
            ElseIf TabControl1.SelectedIndex = 3 Then
#Disable Warning BC42016 ' Conversion from 'Object' to 'String' implicit
                FillGridBranch(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
#Enable Warning BC42016 ' Conversion from 'Object' to 'String' implicit
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the ItemsJoin rows whose JoinItem and JoinUnitID match, looking up the item and unit
    ''' names through correlated subqueries in the chosen language. A fresh table is bound on each
    ''' call.
    ''' </summary>
    Private Sub FillGridJoin(ItemNoS As String, UnitIDS As String)
        Try

            Dim TbJ As New DataTable
            Dim Ad As SqlClient.SqlDataAdapter
            Dim CmDB As SqlClient.SqlCommandBuilder
            Dim LangNa As String = ""
            Dim LangCo As String = ""
            If currentLanguage = "ar-Sa" Then
                LangNa = "ItemName"
                LangCo = "MName"
            ElseIf currentLanguage = "en-Us" Then
                LangNa = "ItemNameEng"
                LangCo = "MNameEng"
            End If
            Ad = New SqlClient.SqlDataAdapter("Select ItemID as ItemIDJ,(select " & LangNa & " from items where items.ItemID=ItemsJoin.ItemID) as CmbItemNameD,UnitID as UnitIDJ,(select " & LangCo & " from MainData where MainData.MDCode=ItemsJoin.UnitID) as CmbUnitD,BatchNo as BatchNoJ,Quantity,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@ItemNoS and JoinUnitID=@UnitIDS", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNoS", ItemNoS)
            Ad.SelectCommand.Parameters.AddWithValue("@UnitIDS", UnitIDS)
            CmDB = New SqlClient.SqlCommandBuilder(Ad)
            TbJ.Clear()
            Ad.Fill(TbJ)
            DGVINVOICEJ.DataSource = TbJ
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' First finds items whose AlterItem is this item. If none are found, it falls back to the
    ''' items this item names as alternatives, plus other items sharing one of those. Results are
    ''' limited to the branch, the warehouse and StatsItems=0.
    ''' </summary>
    Private Sub FillGridAlter(ItemNoS As String, WarIDS As String)
        Try

            Dim TbJ As New DataTable
            Dim AdAlter As SqlClient.SqlDataAdapter
            Dim CmDB As SqlClient.SqlCommandBuilder
            Dim LangNa As String = ""
            Dim LangCo As String = ""
            If currentLanguage = "ar-Sa" Then
                If ShowBatch Then
                    LangNa = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                Else
                    LangNa = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                End If
                LangCo = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                If ShowBatch Then
                    LangNa = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                Else
                    LangNa = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                End If
                LangCo = "WarehouseNameEng"
            End If

            AdAlter = New SqlClient.SqlDataAdapter("SELECT  ItemID as ItemIDA, " & LangNa & "  as CmbItemNameAlter,(Select AlterNotes from ItemsAlternative where ItemID=ViewItems.ItemID) as AlterNotes," & LangCo & " as WarehouseNameS,WareHouseID as WareHouseIDS,BatchNo as BatchNoR,QuantityAv as QtySper,AmountVan as AmountVanR," & LangNa & " as ItemName2 FROM    ViewItems   where  BranchID=@BranchID and  StatsItems=0 and  (ItemID in (Select ItemID from ItemsAlternative where  AlterItem=@ItemNoS))  And WareHouseID =@WarIDS ORDER BY ItemID ", SqlConstring)
            AdAlter.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            AdAlter.SelectCommand.Parameters.AddWithValue("@ItemNoS", ItemNoS)
            AdAlter.SelectCommand.Parameters.AddWithValue("@WarIDS", WarIDS)
            CmDB = New SqlClient.SqlCommandBuilder(Ad)
            TbJ.Clear()
            AdAlter.Fill(TbJ)

            ' For example, with rows A→X and B→X and item A, the first query finds nothing, and
            ' the fallback returns X and B, if they are stocked in that warehouse.
            If TbJ.Rows.Count = 0 Then
                AdAlter = New SqlClient.SqlDataAdapter("SELECT  ItemID as ItemIDA," & LangNa & " as CmbItemNameAlter,(Select AlterNotes from ItemsAlternative where ItemID=ViewItems.ItemID) as AlterNotes," & LangCo & " as WarehouseNameS,WareHouseID as WareHouseIDS,BatchNo as BatchNoR,QuantityAv as QtySper,AmountVan as AmountVanR," & LangNa & " as ItemName2 FROM    ViewItems   where  BranchID=@BranchID and  StatsItems=0 and  ((ItemID in (Select AlterItem from ItemsAlternative where  ItemID=@ItemNoS)) OR (ItemID in ((Select ItemID from ItemsAlternative where ItemID<>@ItemNoS and  AlterItem in (Select AlterItem from ItemsAlternative where  ItemID=@ItemNoS)))))  And WareHouseID =@WarIDS ORDER BY ItemID ", SqlConstring)
                AdAlter.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                AdAlter.SelectCommand.Parameters.AddWithValue("@ItemNoS", ItemNoS)
                AdAlter.SelectCommand.Parameters.AddWithValue("@WarIDS", WarIDS)
                CmDB = New SqlClient.SqlCommandBuilder(Ad)
                TbJ.Clear()
                AdAlter.Fill(TbJ)

            End If


            DGVINVOICEALTER.DataSource = TbJ
        Catch ex As Exception

        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Keeps the SS column numbered 1..n after each add, skipping the placeholder row.
    ''' </summary>
    Private Sub DGVINVOICEALTER_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEALTER.RowsAdded
#Enable Warning IDE1006 ' Naming Styles
        Try

            Dim i As Integer
            Dim row As DataGridViewRow
            i = 1
            For Each row In DGVINVOICEALTER.Rows
                If Not row.IsNewRow Then
                    row.Cells("SS").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' Same numbering for the components grid, using column S.
    ''' </summary>
    Private Sub DGVINVOICEJ_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICEJ.RowsAdded
#Enable Warning IDE1006 ' Naming Styles
        Try

            Dim i As Integer
            Dim row As DataGridViewRow
            i = 1
            For Each row In DGVINVOICEJ.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' An empty handler suppresses the default DataError dialog for the components grid.
    ''' </summary>
    Private Sub DGVINVOICEJ_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEJ.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    ''' <summary>
    ''' Likewise for the alternatives grid.
    ''' </summary>
    Private Sub DGVINVOICEALTER_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEALTER.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

End Class
