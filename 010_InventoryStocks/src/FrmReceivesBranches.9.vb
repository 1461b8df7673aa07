' Handles the branch-transfer receiving form's item lookup, keyboard navigation and branch balance
' display, and rewrites stored unit prices from the received lines. BtnEditPrice leads through
' UpdatePriceItems to UpdateCostPriceItems, which runs UpdateAllPrice, UpdatePriceAverAge and
' UpdatePriceCostOnly in turn and then flags the invoice through UpdatePriceInvoice. Each of the
' three price methods walks the DGVINVOICE rows and calls FillGridUnit, which refills the shared
' TbU table with that item's units; the inner loops read TbU immediately afterwards, so that call
' must come first for every row. Line prices are converted between units with the line's
' QuantityFull factor and each unit's Qty factor.
Imports BasicData.Clsmain
Imports Accounting.ClsMainAcc
Imports BasicData.ClsPer
Imports Accounting.ClsTree
Imports Reports
Imports BasicData
Imports System.Data.SqlClient
Imports Reports.ClsReports
Imports System.Drawing.Imaging
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports Classes.ClassConstants
Imports PointOfSales.FrmPointOfSales
Imports Classes
Partial Public Class FrmReceivesBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the typed item name to an item ID, matching on the name column for the current
    ''' language. With no match it opens the item search dialog; with a match it fills the item
    ''' number and unit list directly. SearchAutoItem runs in both cases.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim() <> "" Then
                Dim vaa As String
                vaa = ""
                ' Only "ar-Sa" and "en-Us" pick a column, so with any other language vaa stays
                ' empty and the search dialog opens.
                If currentLanguage = "ar-Sa" Then
                    vaa = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    vaa = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If vaa = "" Then

                    Dim FrmS As New FrmSearchItemsAll
                    FrmS.GETITEMSNO(CmbItemName.Text, "")
                    FrmS.ShowDialog()
                    ' Each row returned in the dialog's "T" table is loaded into the entry
                    ' controls and added as its own invoice line through BtnAddItem_Click, so
                    ' picking three rows adds three lines.
                    If FrmS.TbI.Tables("T").Rows.Count > 0 Then
                        For i = 0 To FrmS.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = FrmS.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                            CmbBatchNo.Text = FrmS.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmS.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        ' An empty ItemSearchNo means nothing was picked, so the entry is cleared
                        ' and focus returns to the name box.
                        If FrmS.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = FrmS.ItemSearchNo
                            CmbItemName.Text = FrmS.ItemSearchName
                            ' Focus moves twice and ends on the unit combo.
                            CmbItemNo.Focus()
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = FrmS.WareSearchNo
                            CmbBatchNo.SelectedValue = FrmS.BacthSearchNo
                        End If
                    End If
                Else
                    ' An exact name match loads that item's units for the current branch into
                    ' CmbUnitName.
                    CmbItemNo.Text = vaa
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    ' A WarehousePosID of "0" leaves the warehouse free to choose; any other value
                    ' locks the combo to that warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' These handlers are called directly because SelectionChangeCommitted fires
                    ' only on a user selection, not when SelectedValue is set in code. Without the
                    ' calls the batch list and unit fields would not refresh.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If
            Call SearchAutoItem()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' When the date picker is disabled, Enter skips it and goes straight to the source branch.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbBranchFrom.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Enter keeps focus here while the transfer number is empty. Otherwise it moves to the item
    ''' number, or to the note box when item entry is disabled.
    ''' </summary>
    Private Sub TxtTransferNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTransferNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtTransferNo.Text.Trim() = "" Then
                    TxtTransferNo.Focus()
                    Exit Sub
                End If
                If CmbItemNo.Enabled = False Then
                    TxtNote.Focus()
                Else
                    CmbItemNo.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Val turns non-numeric text into 0, so "abc" becomes 0 and "3.1234567" becomes 3.123457.
    ''' </summary>
    Private Sub TxtQty_Leave(sender As Object, e As EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub

    ''' <summary>
    ''' Prices keep four decimals, for example 2.123456 becomes 2.1235.
    ''' </summary>
    Private Sub TxtPrice_Leave(sender As Object, e As EventArgs) Handles TxtPrice.Leave
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub

    ''' <summary>
    ''' Leaving a non-empty transfer number loads the transfer, and the line display is refreshed
    ''' only when ReceiveTransfer returns True.
    ''' </summary>
    Private Sub TxtTransferNo_Leave(sender As Object, e As EventArgs) Handles TxtTransferNo.Leave
        If TxtTransferNo.Text.ToString <> "" Then
            If ReceiveTransfer() = True Then
                LoadDispayInvoicesReturn()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the quantity and price boxes, so editing either one recomputes the net. For
    ''' example, price 2.5 and quantity 3 give 7.5.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged
        Try
            TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 4)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The item card opens as an MDI child only while BtnSave is disabled and the user holds
    ''' permission 22.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = False Then
                Exit Sub
            End If
            Dim frmS As New FrmItems With {.MdiParent = MdiParent}
            frmS.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            frmS.Show()
        End If
    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemNo.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Pressing F5 opens the search dialog in mode 16. A returned NOR of "0" means nothing was
    ''' chosen and leaves the selection as it was.
    ''' </summary>
    Private Sub CmbBranchFrom_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchFrom.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTransferNo.Focus()
            Case Keys.F5
                Dim FrmS As FrmSearchData
                FrmS = New FrmSearchData
                FrmS.Frm = 16
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then
                    Exit Sub
                Else
                    Me.CmbBranchFrom.SelectedValue = FrmS.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Maps the selected branch code to its account ID through BranchsAndWarehouse. It then reads
    ''' that account's Balance for the current branch and financial period and formats it with
    ''' GetDis. The label colour follows GetBalanceAcc, and an empty selection shows 0.
    ''' </summary>
    Public Function BalanceBranch()
        Try
            If CmbBranchFrom.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            Else
                Dim CustomerNo As String = Clsmain.GetEnter4("BranchsAndWarehouse", "BWAccID", "BWCode", CmbBranchFrom.SelectedValue)
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", CustomerNo, "BranchID", BranchID, "FinancialID", FinancialID)))
                If Clsmain.GetBalanceAcc(CustomerNo, PermissionStringAcc) = True Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy
                End If
            End If
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Same navigation as the source branch combo, but F5 opens the search dialog in mode 25 for
    ''' warehouses.
    ''' </summary>
    Private Sub CmbWarehouseFrom_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouseFrom.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTransferNo.Focus()
            Case Keys.F5
                Dim FrmS As FrmSearchData
                FrmS = New FrmSearchData
                FrmS.Frm = 25
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then
                    Exit Sub
                Else
                    Me.CmbWarehouseFrom.SelectedValue = FrmS.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs only while CmbUpdatePrice is at index 0. UpdatePr set to "True" skips the Yes/No
    ''' confirmation.
    ''' </summary>
    Public Sub UpdatePriceItems()

        If CmbUpdatePrice.SelectedIndex = 0 Then
            If UpdatePr = "True" Then
                UpdateCostPriceItems()
            Else
                Dim rressss As String
                rressss = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If rressss = vbYes Then
                    UpdateCostPriceItems()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The order is sales price, average cost, cost, then the invoice flag. Setting index 1 and
    ''' disabling the button makes later UpdatePriceItems calls do nothing. dAmPrice is 0, so the
    ''' factor (1 + AmPrice) leaves line prices unchanged. One log entry is written per grid line,
    ''' so an item on two lines is logged twice.
    ''' </summary>
    Public Function UpdateCostPriceItems()
        Dim dAmPrice As Double = 0.0
        UpdateAllPrice(dAmPrice)
        UpdatePriceAverAge(dAmPrice)
        UpdatePriceCostOnly(dAmPrice)
        UpdatePriceInvoice()
        BtnEditPrice.Enabled = False
        CmbUpdatePrice.SelectedIndex = 1
        For Each RowP As DataGridViewRow In DGVINVOICE.Rows
            If Not RowP.IsNewRow Then
                Clsmain.SaveAllTransfer("تحديث أسعار الاصناف / إستلام تحويل", 64, 1, RowP.Cells("ItemID").Value.ToString, BranchID)
            End If
        Next
    End Function
    Private Sub BtnEditPrice_Click(sender As Object, e As EventArgs) Handles BtnEditPrice.Click
        UpdatePriceItems()
    End Sub
    ''' <summary>
    ''' Blends the received line price with the value PricsItems returns for selector 2, weighted by
    ''' stock on hand, and writes UnitPriceAverage for each of the item's units.
    ''' </summary>
    Public Sub UpdatePriceAverAge(AmPrice As Double)
        Dim i As Integer
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        If SqlConn.State = ConnectionState.Closed Then
            SqlConn.Open()
        End If
        Dim SQLCMD As New SqlCommand
        SQLCMD.Connection = SqlConn
        SQLCMD.CommandType = CommandType.Text
        SQLCMD.Parameters.Clear()
        Dim PriceAver As Double = 0
        Dim PriceAverMOfLine As Double = 0
        Dim QuantityMOfLine As Double = 0
        Dim PriceInv As Double = 0
        Dim QtyInv As Double = 0
        Dim UnitQtyInv As Double = 0
        Try

            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    FillGridUnit(Row.Cells("ItemID").Value.ToString)
                    For i = 0 To TbU.Rows.Count - 1
                        ' This is the line's price per line unit. For example, NetDetails 100 over
                        ' Quantity 10 gives 10.
                        UnitQtyInv = Val(Row.Cells("NetDetails").Value.ToString) / Val(Row.Cells("Quantity").Value)
                        ' Converts to the target unit by dividing by the line unit's QuantityFull
                        ' and multiplying by that unit's Qty. For example, 24 per box of 12
                        ' becomes 2 per base unit, which is 12 for a unit of 6.
                        PriceAverMOfLine = (UnitQtyInv + (UnitQtyInv * AmPrice)) / Val(Row.Cells("QuantityFull").Value) * Val(TbU.Rows(i)("Qty"))
                        QuantityMOfLine = Val(Row.Cells("Quantity").Value.ToString) * Val(Row.Cells("QuantityFull").Value) / Val(TbU.Rows(i)("Qty"))
                        PriceInv = Val(Clsmain.PricsItems(Row.Cells("ItemID").Value.ToString, TbU.Rows(i)("UnitID"), BranchID, 2))
                        ' Stock is the branch quantity minus the same item's quantities on later
                        ' grid lines, expressed in the target unit.
                        QtyInv = (Val(GetQuantity(Row.Cells("ItemID").Value.ToString)) - Val(SumQtyRepet(Row.Cells("ItemID").Value.ToString, Row.Index.ToString))) / Val(TbU.Rows(i)("Qty"))

                        ' When stock does not exceed the received quantity, the average is simply
                        ' the received price. Otherwise, with price 10 on 10 received, stock 30
                        ' and existing price 8, the result is (100 + 8×20) / 30 = 8.6667.
                        If (QtyInv - QuantityMOfLine <= 0) Then
                            PriceAver = (Val(PriceAverMOfLine) * Val(QuantityMOfLine)) / Val(QuantityMOfLine)
                        Else
                            PriceAver = ((Val(PriceAverMOfLine) * Val(QuantityMOfLine)) + (Val(PriceInv) * Val(QtyInv - QuantityMOfLine))) / Val(QtyInv)
                        End If
                        ' Parameters are cleared on every pass because the same command object is
                        ' reused for each unit.
                        SQLCMD.Parameters.Clear()
                        SQLCMD.CommandText = "Update UnitsItems Set UnitPriceAverage=@Price where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                        SQLCMD.Parameters.AddWithValue("@Price", Math.Round(Val(PriceAver), 4))
                        SQLCMD.Parameters.AddWithValue("@ItemID", Row.Cells("ItemID").Value.ToString)
                        SQLCMD.Parameters.AddWithValue("@UnitID", TbU.Rows(i)("UnitID"))
                        SQLCMD.Parameters.AddWithValue("@BranchID", BranchID)
                        Dim irowaffected As Integer = SQLCMD.ExecuteNonQuery()
                        If irowaffected > 0 Then
                        End If
                    Next
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Treats the PricsItems selector 5 value as a percentage markup on the line's per-unit price.
    ''' For example, 10 with 25 gives 12.5, which is then scaled to each unit. Items whose markup is
    ''' 0 keep their stored sales price.
    ''' </summary>
    Public Sub UpdateAllPrice(AmPrice As Double)
        Dim i As Integer
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        If SqlConn.State = ConnectionState.Closed Then
            SqlConn.Open()
        End If
        Dim SQLCMD As New SqlCommand
        SQLCMD.Connection = SqlConn
        SQLCMD.CommandType = CommandType.Text
        SQLCMD.Parameters.Clear()
        Dim IPrice As Double = 0
        Dim SPrice As Double = 0
        Dim PriceT As Double = 0
        Try

            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    SPrice = Val(Clsmain.PricsItems(Row.Cells("ItemID").Value.ToString, Row.Cells("UnitID").Value.ToString, BranchID, 5))
                    PriceT = Val(Row.Cells("NetDetails").Value.ToString) / Val(Row.Cells("Quantity").Value)
                    IPrice = Val(PriceT + (PriceT * AmPrice))
                    If SPrice <> 0 Then
                        FillGridUnit(Row.Cells("ItemID").Value.ToString)
                        For i = 0 To TbU.Rows.Count - 1
                            SQLCMD.Parameters.Clear()
                            SQLCMD.CommandText = "Update UnitsItems Set UnitSalesPrice=@Price where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                            SQLCMD.Parameters.AddWithValue("@Price", Math.Round(Val((IPrice + ((IPrice * SPrice) * 0.01))) / Val(Row.Cells("QuantityFull").Value) * Val(TbU.Rows(i)("Qty")), 4))
                            SQLCMD.Parameters.AddWithValue("@ItemID", Row.Cells("ItemID").Value.ToString)
                            SQLCMD.Parameters.AddWithValue("@UnitID", TbU.Rows(i)("UnitID"))
                            SQLCMD.Parameters.AddWithValue("@BranchID", BranchID)
                            Dim irowaffected As Integer = SQLCMD.ExecuteNonQuery()
                            If irowaffected > 0 Then
                            End If
                        Next
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets UnitPriceCost to the line's per-unit price scaled to each unit. For example, net 120
    ''' for 10 boxes of 12 gives 12 per box, 1 per base unit, and 6 for a unit of 6.
    ''' </summary>
    Public Sub UpdatePriceCostOnly(AmPrice As Double)
        Dim i As Integer
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        If SqlConn.State = ConnectionState.Closed Then
            SqlConn.Open()
        End If
        Dim SQLCMD As New SqlCommand
        SQLCMD.Connection = SqlConn
        SQLCMD.CommandType = CommandType.Text
        SQLCMD.Parameters.Clear()
        Dim PriceT As Double = 0
        Try

            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    PriceT = Val(Row.Cells("NetDetails").Value.ToString) / Val(Row.Cells("Quantity").Value)
                    FillGridUnit(Row.Cells("ItemID").Value.ToString)
                    For i = 0 To TbU.Rows.Count - 1
                        SQLCMD.Parameters.Clear()
                        SQLCMD.CommandText = "Update UnitsItems Set UnitPriceCost=@Price Where ItemID=@ItemID and UnitID=@UnitID and BranchID=@BranchID"
                        SQLCMD.Parameters.AddWithValue("@Price", Math.Round(Val((PriceT + (PriceT * AmPrice))) / Val(Row.Cells("QuantityFull").Value) * Val(TbU.Rows(i)("Qty")), 4))
                        SQLCMD.Parameters.AddWithValue("@ItemID", Row.Cells("ItemID").Value.ToString)
                        SQLCMD.Parameters.AddWithValue("@UnitID", TbU.Rows(i)("UnitID"))
                        SQLCMD.Parameters.AddWithValue("@BranchID", BranchID)
                        Dim irowaffected As Integer = SQLCMD.ExecuteNonQuery()
                        If irowaffected > 0 Then
                        End If
                    Next
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds up Quantity × QuantityFull over rows after index i1 that hold item i. For example,
    ''' later rows of 2 boxes of 12 and 1 single give 25 base units. The return type is unspecified,
    ''' so the result comes back as Object.
    ''' </summary>
    Public Function SumQtyRepet(i As String, i1 As Integer)
        Try
            SumQtyRepet = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Index > i1 And row.Cells("ItemID").Value = i Then
                    SumQtyRepet = (Val(row.Cells("Quantity").Value)) * Val(row.Cells("QuantityFull").Value) + Val(SumQtyRepet)
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Sums QuantityAv over every Quantity row for the item in this branch. When no rows match, SUM
    ''' gives NULL, whose empty text Val turns into 0.
    ''' </summary>
    Public Function GetQuantity(ItemR As String) As String
        Try
            GetQuantity = "0"
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim CMD As New SqlCommand
            CMD.Connection = SqlConn
            SqlConn.Open()
            CMD.CommandText = "SELECT sum(QuantityAv) As Quantity  FROM Quantity Where  ItemID=@ItemID and BranchID=@BranchID "
            CMD.Parameters.AddWithValue("@ItemID", ItemR)
            CMD.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlDataReader = CMD.ExecuteReader()
            If reader.Read() Then
                GetQuantity = Val(reader("Quantity").ToString)
            End If
            reader.Close()
            SqlConn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Replaces the contents of the shared TbU with the item's UnitsItems rows for this branch.
    ''' Clearing first stops units of the previously loaded item from being mixed in. AdU and cmdU
    ''' are reassigned on every call.
    ''' </summary>
    Public Function FillGridUnit(ItemID As String)
        AdU = New SqlDataAdapter("Select * from UnitsItems where ItemID =@ItemID and BranchID=@BranchID", SqlConstring)
        AdU.SelectCommand.Parameters.AddWithValue("@ItemID", ItemID)
        AdU.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmdU = New SqlCommandBuilder(AdU)
        TbU.Clear()
        AdU.Fill(TbU)
    End Function
    ''' <summary>
    ''' Marks the AllInvoices record with FrmValue 6 and the code in TxtID as price-updated.
    ''' </summary>
    Public Sub UpdatePriceInvoice()
        Try
            Dim Result As Integer
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            If SqlConn.State = ConnectionState.Closed Then
                SqlConn.Open()
            End If
            Dim SQLCMD As New SqlCommand
            SQLCMD.Connection = SqlConn
            SQLCMD.CommandType = CommandType.Text
            SQLCMD.Parameters.Clear()
            SQLCMD.CommandText = "Update AllInvoices set UpdatePrice=1 where InvoiceCode=@InvoiceCode and FrmValue=6"
            SQLCMD.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Result = SQLCMD.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Warehouses are reloaded for the new branch before its account balance is shown.
    ''' </summary>
    Private Sub CmbBranchFrom_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchFrom.SelectionChangeCommitted
        ShowWarehouse()
        BalanceBranch()
    End Sub

    ''' <summary>
    ''' While the price box is masked with "*", the grid's Price and NetDetails cells show one
    ''' asterisk per character, so "12.5" displays as "****". Only the formatted display changes,
    ''' and the cell value stays as it was.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*", e.Value.ToString.Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbPrice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbPrice.KeyPress
    End Sub
    ''' <summary>
    ''' Enter moves to the cost center only when that combo is enabled, and otherwise focus stays
    ''' put.
    ''' </summary>
    Private Sub CmbPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCostCenter.Enabled = True Then
                    CmbCostCenter.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Any change of price type, whether by the user or from code, runs PriceType.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPrice.SelectedIndexChanged
        PriceType()
    End Sub

    ''' <summary>
    ''' Enter moves from the batch number to the quantity box.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the batch list for the current item number and the chosen warehouse in this branch.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
    End Sub

    ''' <summary>
    ''' The browse button runs the same handler as clicking the LblGaidNo label.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

End Class
