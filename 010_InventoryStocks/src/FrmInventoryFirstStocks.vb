' Edits the opening stock quantity (QuantityIn) of each item, warehouse and batch in the current
' branch, shown in DGVINVOICE, which is bound to the shared table Tb. Tb is filled from one of
' three sources: a filtered item query, a device text file merged line by line, or summed
' inventory-page counts. Each source sets TyIN to "0", "1" or "2". The grid opens read-only; Edit
' unlocks QuantityIn and Save. Save writes every row back to Quantity, recomputes available
' quantities from invoice totals, and offers a cost-price update only when TyIN is "2". SUMTotal
' refreshes the quantity total and row count after each load and save.
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmInventoryFirstStocks
    Dim Clsmain As New Classes.ClsClasses()
    Dim X As Boolean = True
    ''' <summary>
    ''' Every loader clears this table and reuses it. ReadFileSql adds rows to it only after
    ''' FillGridInventory("BranchID=0", ...) has given it its columns, so NewRow has ItemID,
    ''' QuantityIn, BatchNo and the other fields.
    ''' </summary>
    Dim Tb As New DataTable
    Dim TbD As New DataTable
    ''' <summary>
    ''' Each grid load replaces the adapter, and the command builder is rebuilt on it.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim ClsPer As New Classes.ClsPermissions()
    ''' <summary>
    ''' Records which source filled the grid: "0" is the search dialog, "1" is the device file and
    ''' "2" is the inventory pages. BTNSAVEANDUPDATERECORD checks for "2" before offering the price
    ''' update.
    ''' </summary>
    Dim TyIN As String = "0"
    ''' <summary>
    ''' Holds the clicked row index as text. It is reset to "" after a confirmed delete.
    ''' </summary>
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' The Arabic layout is the designed default, so only "en-Us" needs the controls mirrored.
    ''' </summary>
    Private Sub FrmInventoryFirstStocks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors each direct child of every top-level Panel around the panel's vertical centre.
    ''' Example: panel width 800 and a control at Left 10 with width 100 gives a new Left of 800 -
    ''' 110 = 690. Controls outside panels, and controls nested deeper than one level, keep their
    ''' position.
    ''' </summary>
    Sub flipflop()
        'swap controls
        For Each c As Control In Me.Controls
            Dim newC As New Control
            newC = c
            newC = Nothing
            If TypeOf (c) Is Panel Then

                For Each Co As Control In c.Controls
                    With Co
                        .Location = New Point(Val(c.Width - (Co.Left + Co.Width)), Co.Top)
                        .RightToLeft = Windows.Forms.RightToLeft.Yes
                    End With

                Next
            End If

        Next
        ' Runs after the loop so the grid keeps left-to-right reading order whatever the panels
        ' were set to.
        DGVINVOICE.RightToLeft = Windows.Forms.RightToLeft.No

    End Sub

    Private Sub FrmInventoryFirstStocks_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' PermissionString must be loaded for this user and branch before SetThisFormPermissions
        ' reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()

        ' Puts the form into view mode, with Save off and QuantityIn read-only, until Edit is
        ' pressed.
        Call BTNENABLEDTRUE()
    End Sub

    Private Sub SetThisFormPermissions()
        ' Importing from a device file is allowed only when permission number 26 is granted in the
        ' string.
        BtnInventoryDevice.Enabled = ClsPer.HasPermission(PermissionString, 26)
    End Sub

    ''' <summary>
    ''' Returns True when at least one Quantity row exists for this item code in the current branch
    ''' and warehouse. ReadFileSql uses this to decide whether a scanned code is a plain item ID or
    ''' must be resolved as a unit barcode or a batch barcode. If an error occurs, the function
    ''' keeps its default value of False.
    ''' </summary>
    Function ChechItemNo(ItemID As String, WarID As String) As Boolean
        Try

            Dim Sql = New SqlConnection
            Sql.ConnectionString = SqlConstring
            Dim Com As New SqlCommand
            Com.Connection = Sql
            Sql.Open()
            Com.CommandText = "Select ItemID FROM dbo.Quantity where  ItemID=@ItemID and BranchID=" & BranchID & " and WarehouseID=@WarID"
            Com.Parameters.AddWithValue("@ItemID", ItemID)
            Com.Parameters.AddWithValue("@WarID", WarID)

            Dim R As SqlDataReader = Com.ExecuteReader()
            If R.Read Then
                ChechItemNo = True
            Else
                ChechItemNo = False
            End If
            R.Close()
            Sql.Close()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Reads the device export one line at a time. Each line is split on PathPoint into a code, a
    ''' quantity and an optional cost. The code is tried as an item ID, then as a unit barcode, then
    ''' as a batch barcode. A code that matches an existing grid row (same item, warehouse and
    ''' batch) adds its quantity to that row instead of creating a new one. Lines that match none of
    ''' the three forms are dropped without notice.
    ''' </summary>
    Function ReadFileSql(PathDoc As String, WareID As String, PathPoint As String)
        Dim frm As New Classes.FrmPleaseWait
        frm.Show()
        Application.DoEvents()
        Dim WareHouseName As String = ""
        Try

            ' The warehouse name is looked up once, in the current language, and stamped onto
            ' every new row.
            If currentLanguage = "ar-Sa" Then
                WareHouseName = Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", WareID)
            ElseIf currentLanguage = "en-Us" Then
                WareHouseName = Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", WareID)

            End If

            ' Clear removes the rows but keeps the columns, so NewRow below still has the full
            ' schema.
            Tb.Clear()
            Dim Re As String() 'عنصر مصفوفة لترقم اوف يحتوي النص اكثر من مكان
            Dim TxtSp As StreamReader
            TxtSp = File.OpenText(PathDoc)
            Dim TxtQ As String
            Dim RiQ As Integer = 1
            Do
                TxtQ = TxtSp.ReadLine
                If IsNothing(TxtQ) = False Then
                    ' Example: "1001,5,2.5" split on "," gives Re = {"1001", "5", "2.5"}, meaning
                    ' item 1001, quantity 5 and cost 2.5.
                    Re = TxtQ.Split(PathPoint) 'فاصل البحث عن الاسطر
                    ' A line with no separator, including a blank line, gives one field and is
                    ' skipped.
                    If Re.Length = 1 Then
                    Else


                        If ChechItemNo(Re(0), WareID) = True Then
                            Try
                                Dim RowC As DataRow = Tb.NewRow
                                ' IsValis returns "" when no grid row has this item, this
                                ' warehouse and an empty batch. Otherwise it returns that row's
                                ' index, so repeated lines accumulate on one row.
                                If IsValis(Re(0), WareID, "") = "" Then
                                    RowC.Item("ItemID") = Re(0)
                                    RowC.Item("WarehouseID") = WareID
                                    If currentLanguage = "ar-Sa" Then
                                        RowC.Item("ItemName") = Clsmain.GetEnter4("Items", "ItemName", "ItemID", RowC.Item("ItemID"))
                                        RowC.Item("Units") = GetItemUnitName("MName", RowC.Item("ItemID").ToString)
                                    ElseIf currentLanguage = "en-Us" Then
                                        RowC.Item("ItemName") = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", RowC.Item("ItemID"))
                                        RowC.Item("Units") = GetItemUnitName("MNameEng", RowC.Item("ItemID").ToString)
                                    End If
                                    RowC.Item("WareHouse") = WareHouseName
                                    ' Val reads the leading numeric part, so a quantity that is
                                    ' not a number becomes 0.
                                    RowC.Item("QuantityIn") = Val(Re(1))
                                    RowC.Item("BatchNo") = ""
                                    ' The cost is taken only when the line has exactly three
                                    ' fields; otherwise CostPrice stays empty.
                                    If Re.Length = 3 Then
                                        RowC.Item("CostPrice") = Math.Round(Val(Re(2)), 4)
                                    End If

                                    ' Rows added here get E = 1. FillGridInventoryBarcode selects
                                    ' the same value, while FillGridInventory selects 0.
                                    RowC.Item("E") = 1
                                    Tb.Rows.Add(RowC)
                                    DGVINVOICE.DataSource = Tb
                                Else
                                    EditInvoice(IsValis(Re(0), WareID, ""), Re(1))
                                End If
                            Catch ex As Exception

                            End Try
                        Else
                            'الباركود القادم هو وحدة
                            Dim UnBarcode As String = Clsmain.GetUnitBarcode(Re(0), "I")
                            ' A non-empty result means the code is a unit barcode, and UnBarcode
                            ' holds the item it belongs to.
                            If UnBarcode <> "" Then


                                ' The unit factor converts scanned units into base quantity.
                                ' Example: 3 units with factor 12 become a QuantityIn of 36.
                                Dim UnFactor As String = Clsmain.GetUnitBarcode(Re(0), "U")
                                Dim RowC As DataRow = Tb.NewRow
                                ' The code is replaced by the item ID so the duplicate check and
                                ' the new row use the item, not the barcode.
                                Re(0) = UnBarcode


                                If IsValis(Re(0), WareID, "") = "" Then
                                    RowC.Item("ItemID") = Re(0)
                                    RowC.Item("WarehouseID") = WareID
                                    If currentLanguage = "ar-Sa" Then
                                        RowC.Item("ItemName") = Clsmain.GetEnter4("Items", "ItemName", "ItemID", RowC.Item("ItemID"))
                                        RowC.Item("Units") = GetItemUnitName("MName", RowC.Item("ItemID").ToString)
                                    ElseIf currentLanguage = "en-Us" Then
                                        RowC.Item("ItemName") = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", RowC.Item("ItemID"))
                                        RowC.Item("Units") = GetItemUnitName("MNameEng", RowC.Item("ItemID").ToString)
                                    End If
                                    RowC.Item("WareHouse") = WareHouseName
                                    RowC.Item("QuantityIn") = Val(Re(1)) * Val(UnFactor)
                                    RowC.Item("BatchNo") = ""
                                    If Re.Length = 3 Then
                                        RowC.Item("CostPrice") = Math.Round(Val(Re(2)), 4)
                                    End If
                                    RowC.Item("E") = 1
                                    Tb.Rows.Add(RowC)
                                    DGVINVOICE.DataSource = Tb
                                Else
                                    ' An existing row receives the same factor-scaled quantity
                                    ' that a new row would get.
                                    EditInvoice(IsValis(Re(0), WareID, ""), Re(1) * Val(UnFactor))
                                End If
                            Else
                                'الباركو القادم هو باتش 
                                Dim RowC As DataRow = Tb.NewRow
                                ' The last option: the code is looked up as a batch barcode. An
                                ' empty result means the line matches nothing and is ignored.
                                Dim ItemBarcode As String = Clsmain.GetBatchBarcode(Re(0))
                                If ItemBarcode <> "" Then
                                    ' For batches, the duplicate key includes the scanned code as
                                    ' BatchNo, so different batches of one item stay on separate
                                    ' rows.
                                    If IsValis(ItemBarcode, WareID, Re(0)) = "" Then
                                        RowC.Item("ItemID") = ItemBarcode
                                        RowC.Item("WarehouseID") = WareID
                                        If currentLanguage = "ar-Sa" Then
                                            RowC.Item("ItemName") = Clsmain.GetEnter4("Items", "ItemName", "ItemID", RowC.Item("ItemID"))
                                            RowC.Item("Units") = GetItemUnitName("MName", RowC.Item("ItemID").ToString)
                                        ElseIf currentLanguage = "en-Us" Then
                                            RowC.Item("ItemName") = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", RowC.Item("ItemID"))
                                            RowC.Item("Units") = GetItemUnitName("MNameEng", RowC.Item("ItemID").ToString)
                                        End If
                                        RowC.Item("WareHouse") = WareHouseName
                                        RowC.Item("QuantityIn") = Val(Re(1))
                                        ' The scanned batch code itself becomes the row's BatchNo.
                                        RowC.Item("BatchNo") = Re(0)
                                        If Re.Length = 3 Then
                                            RowC.Item("CostPrice") = Math.Round(Val(Re(2)), 4)
                                        End If
                                        RowC.Item("E") = 1
                                        Tb.Rows.Add(RowC)
                                        DGVINVOICE.DataSource = Tb
                                    Else
                                        EditInvoice(IsValis(ItemBarcode, WareID, Re(0)), Re(1))
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            Loop While IsNothing(TxtQ) = False
            TxtSp.Close()
            FileClose(1)
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        ' The wait form is closed outside the Try, so it closes even when reading fails part way.
        frm.Close()
    End Function
    ''' <summary>
    ''' Returns the item's unit name by following the item's MDCodeUnit into MainData. The caller
    ''' picks the name column (MName or MNameEng), which is placed into the SQL text. Returns ""
    ''' when there is no match or the query fails.
    ''' </summary>
    Private Function GetItemUnitName(NameColumn As String, ItemID As String) As String
        Try
            Using Con As New SqlConnection(SqlConstring)
                Using Com As New SqlCommand("Select " & NameColumn & " from MainData where MDCode = (Select MDCodeUnit from Items Where ItemID=@ItemID)", Con)
                    Com.Parameters.AddWithValue("@ItemID", ItemID)
                    Con.Open()
                    Return Convert.ToString(Com.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Adds up QuantityIn over every grid row with Val, so empty cells count as 0. Example: rows of
    ''' 5 and 2.5 give 7.5. TxtCountItemNo gets Rows.Count, which also counts the new-row
    ''' placeholder if the grid shows one.
    ''' </summary>
    Function SUMTotal()

        TxtTotalQty.Text = 0


        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotalQty.Text = Val(Row.Cells("QuantityIn").Value) + Val(TxtTotalQty.Text)
        Next
        TxtCountItemNo.Text = DGVINVOICE.Rows.Count

    End Function

    ''' <summary>
    ''' Adds Qty to the QuantityIn cell of the given row. Example: a cell holding 4 plus Qty "3"
    ''' gives 7. A bad row index or a value that cannot be added is ignored.
    ''' </summary>
    Function EditInvoice(ROW As Integer, Qty As String)
        Try
            DGVINVOICE.Rows.Item(ROW).Cells("QuantityIn").Value = DGVINVOICE.Rows.Item(ROW).Cells("QuantityIn").Value + Val(Qty)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Scans the grid for the first row whose ItemID, WareHouseID and BatchNo all equal the
    ''' arguments, and returns that row's index as text. It returns "" when nothing matches or when
    ''' an error occurs before a match is found. ReadFileSql relies on "" to mean "add a new row".
    ''' </summary>
    Public Function IsValis(i As String, i2 As String, i3 As String) As String
        Try
            IsValis = ""
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.Cells("ItemID").Value = i And R.Cells("WareHouseID").Value = i2 And R.Cells("BatchNo").Value = i3 Then
                    IsValis = R.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Loads items from ViewItems using the caller's WHERE text, excluding TypeItems 1 and 6. S and
    ''' E are constant columns, both 0. TyOty adds a quantity filter: 1 is QuantityAv = 0, 2 is &gt;
    ''' 0, 3 is &lt; 0, 4 is &lt;&gt; 0, and any other value adds no filter. TyOrd sorts the view by
    ''' ItemID (0) or ItemName (1).
    ''' </summary>
    Private Sub FillGridInventory(CmdSql As String, TyOrd As Integer, TyOty As Integer)
        Dim frm As New Classes.FrmPleaseWait
        frm.Show()
        Application.DoEvents()

        Try

            If TyOty = 1 Then
                CmdSql = CmdSql & " And QuantityAv =0"

            ElseIf TyOty = 2 Then
                CmdSql = CmdSql & " And QuantityAv >0"
            ElseIf TyOty = 3 Then
                CmdSql = CmdSql & " And QuantityAv <0"
            ElseIf TyOty = 4 Then
                CmdSql = CmdSql & " And QuantityAv <>0"
            End If

            Tb.Clear()
            Dim ItemName As String = ""
            Dim Unite As String = ""
            Dim ItmeWareHouse As String = ""
            ' The selected column names follow the language. The table keeps the aliases ItemName,
            ' Units and WareHouse either way, so the grid columns stay the same.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Unite = "Units"
                ItmeWareHouse = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Unite = "UnitsEng"
                ItmeWareHouse = "WarehouseNameEng"
            End If

            Ad = New SqlDataAdapter("Select 0 as S,ItemID," & ItemName & " as ItemName," & Unite & " as Units,WareHouseID, " & ItmeWareHouse & " as WareHouse,BatchNo,QuantityIn,PriceAverage as CostPrice,0 as E from dbo.ViewItems where " & CmdSql & " And TypeItems not in (1,6)", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            ' The sort is set on DefaultView, which is what the bound grid displays.
            If TyOrd = 0 Then
                Tb.DefaultView.Sort = "ItemID"
            ElseIf TyOrd = 1 Then
                Tb.DefaultView.Sort = "ItemName"
            End If
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        frm.Close()
    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Rows can be deleted only in edit mode, which is when Save is enabled.
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString

                ' Only a click in the Delete column asks for confirmation. Clicks in other columns
                ' just record the row.
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim SelectN As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If SelectN = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                    End If
                Else

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog, so bad cell input
    ''' is rejected without a message.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so focus moves to the next field. F5, Escape and F3 act only when
    ''' Save, Exit or Edit is enabled, mirroring the buttons. The return value is never assigned, so
    ''' it is False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNUPDATERECORD()
            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' View mode: QuantityIn is read-only, Save is off, and Edit and Exit are on.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        DGVINVOICE.Columns("QuantityIn").ReadOnly = True

    End Sub

    Public Sub BTNUPDATERECORD()
        X = True
        Call BtnEnableFalse()
    End Sub


    ''' <summary>
    ''' Edit mode: Exit is off, so the form cannot be closed with the Exit button or Escape until
    ''' Save returns it to view mode.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        DGVINVOICE.Columns("QuantityIn").ReadOnly = False

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub

#Region "BtnSave Call BTNSAVEANDUPDATERECORD"
    ''' <summary>
    ''' After confirmation, the order matters. QuantityIn is written first, because EditQtyStock
    ''' recomputes each Diff from the saved QuantityIn. View mode and the totals come next. The
    ''' price update is offered last, and only for inventory-page data.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()

        ' An empty grid produces a message and nothing is saved.
        If DGVINVOICE.Rows.Count > 0 Then

            Dim Result As String = MessageBox.Show(Clsmain.GetMsg("EditOpenQty"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            If Result = vbYes Then

                UpdateQtyBalance()
                BTNENABLEDTRUE()
                EditQtyStock()
                SUMTotal()

                If TyIN = "2" Then
                    Dim ReSl As String = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItemsStock"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If ReSl = vbYes Then
                        UpdatePriceQtyBalance()
                    End If
                End If


            Else
                Exit Sub
            End If

        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub


#End Region

    ''' <summary>
    ''' For every grid row, sets UnitPriceAverage and UnitPriceCostOpen on the item's UnitsItems
    ''' rows in this branch to that unit's Qty times the row's CostPrice, rounded to 4 places.
    ''' Example: CostPrice 2.5 and a unit with Qty 12 gives 30. Each row is logged with
    ''' SaveAllTransfer code 14.
    ''' </summary>
    Private Sub UpdatePriceQtyBalance()
        Dim conInvoice As SqlConnection = New SqlConnection
        Dim comInvoice As SqlCommand

        conInvoice.ConnectionString = SqlConstring
        If conInvoice.State = ConnectionState.Closed Then
            conInvoice.Open()
        End If
        comInvoice = New SqlCommand
        comInvoice.Connection = conInvoice
        comInvoice.CommandType = CommandType.Text

        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Not Row.IsNewRow Then
                comInvoice.Parameters.Clear()


                comInvoice.CommandText = "Update  UnitsItems set UnitPriceAverage=Round(Qty*" & Val(Row.Cells("CostPrice").Value.ToString) & ",4),UnitPriceCostOpen=Round(Qty*" & Val(Row.Cells("CostPrice").Value.ToString) & ",4)  Where ItemID= @ItemID and BranchID=" & BranchID & ""
                comInvoice.Parameters.AddWithValue("@ItemID", Row.Cells("ItemID").Value.ToString)
                comInvoice.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, 1, Row.Cells("ItemID").Value.ToString, BranchID)
            End If
        Next


        comInvoice.Dispose()
        conInvoice.Close()
    End Sub

    ''' <summary>
    ''' For every Quantity row in the branch whose item is not TypeItems 1 or 6, computes Diff =
    ''' QuantityIn + inbound − outbound, each rounded to 3 places, using GetSum. When Diff differs
    ''' from QuantityAv, UpdateBalanceQty sets it. Example: QuantityIn 10, inbound 5 and outbound 3
    ''' give Diff 12; a QuantityAv of 11 is then updated. This covers the whole branch, not only the
    ''' grid rows.
    ''' </summary>
    Function EditQtyStock()
        Try
            Dim pds As New DataSet
            pds.Clear()
            Dim pAd As SqlDataAdapter
            pAd = New SqlDataAdapter("Select WareHouseID,ItemID ,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0)+isnull(Round( " & GetSum("I") & ",3),0)-isnull(Round( " & GetSum("O") & ",3),0)  as Diff from Quantity Where ItemID in (Select ItemID from Items where TypeItems not in (1,6))  and BranchID=" & BranchID & "", SqlConstring)
            Dim pCmd As SqlCommandBuilder = New SqlCommandBuilder(pAd)
            pds.Clear()
            pAd.Fill(pds, "OP")
            For i = 0 To pds.Tables("OP").Rows.Count - 1
                If Not (Val(pds.Tables("OP").Rows(i).Item("QtyAv").ToString) = Val(pds.Tables("OP").Rows(i).Item("Diff").ToString)) Then
                    Call Clsmain.UpdateBalanceQty(Val(pds.Tables("OP").Rows(i).Item("Diff").ToString), pds.Tables("OP").Rows(i).Item("WareHouseID").ToString, pds.Tables("OP").Rows(i).Item("ItemID").ToString, pds.Tables("OP").Rows(i).Item("BatchNo").ToString, BranchID)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns SQL text for a correlated subquery on the outer Quantity row's item, warehouse,
    ''' batch and branch, limited to the current FinancialID. "I" sums
    ''' (Quantity+QuantityBouns)*QuantityFull over one FrmValue set; "O" sums it over another.
    ''' FrmValue 25, 26 and 28 appear in both sets and are divided by ProductItem: 25 counts as
    ''' inbound when ProductItem is 0, while 26 and 28 count as inbound when it is not. FrmValue 7
    ''' adds its bonus-minus-quantity difference to "I" when that difference is at least 0, and adds
    ''' quantity minus bonus to "O" otherwise. Example: Quantity 4 with bonus 6 adds 2 to "I". Any
    ''' other argument returns Nothing.
    ''' </summary>
    Function GetSum(NoR As String)
        If NoR = "I" Then
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FinancialID=" & FinancialID & " and  FrmValue =7))"
        End If

        If NoR = "O" Then
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and FinancialID=" & FinancialID & " and  FrmValue =7))"
        End If

    End Function

    ''' <summary>
    ''' Writes each grid row's QuantityIn into the Quantity row with the same item, warehouse, batch
    ''' and branch, and logs it with SaveAllTransfer code 53. Each row has its own Try, so one
    ''' failing row does not stop the rest. A row with no matching Quantity record updates nothing.
    ''' </summary>
    Function UpdateQtyBalance()
        Dim conInvoice As SqlConnection = New SqlConnection
        Dim comInvoice As SqlCommand

        conInvoice.ConnectionString = SqlConstring
        If conInvoice.State = ConnectionState.Closed Then
            conInvoice.Open()
        End If
        comInvoice = New SqlCommand
        comInvoice.Connection = conInvoice
        comInvoice.CommandType = CommandType.Text

        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Not Row.IsNewRow Then
                Try
                    comInvoice.Parameters.Clear()


                    comInvoice.CommandText = "Update  Quantity  Set [QuantityIn]=" & Val(Row.Cells("QuantityIn").Value.ToString) & "   where ItemID= @ItemID and WareHouseID=@WareHouseID  and BranchID=" & BranchID & " and BatchNo=@BatchNo"
                    comInvoice.Parameters.AddWithValue("@ItemID", Row.Cells("ItemID").Value.ToString)
                    comInvoice.Parameters.AddWithValue("@WareHouseID", Row.Cells("WareHouseID").Value.ToString)
                    comInvoice.Parameters.AddWithValue("@BatchNo", Row.Cells("BatchNo").Value.ToString)
                    comInvoice.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("تعديل الكمية الافتتاحية للأصناف", 53, 1, Row.Cells("ItemID").Value.ToString, BranchID)
                Catch ex As Exception
                End Try
            End If
        Next

        ' Save is disabled once the rows have been written.
        BtnSave.Enabled = False


        comInvoice.Dispose()
        conInvoice.Close()
    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Allows only digits, Enter (13), Backspace (8) and character 0; every other key is marked
    ''' handled and dropped. This method has no Handles clause in this class.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii <> 13 Then

            If KeyAscii <> 0 Then
                If KeyAscii <> 8 Then
                    If Not IsNumeric(e.KeyChar) Then
                        KeyAscii = 0
                    End If
                End If
            End If
        End If

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnInventorySearchItems_Click(sender As Object, e As EventArgs) Handles BtnInventorySearchItems.Click
        TyIN = "0"
        Dim FrmSOR As New FrmInventorySearchItems()
        FrmSOR.ShowDialog()
        ' An empty CmdR1 means the search dialog returned no condition, so the grid is left as it
        ' was. Otherwise CmdR1 and CmdR are joined into the WHERE text.
        If FrmSOR.CmdR1 <> "" Then
            FillGridInventory(FrmSOR.CmdR1 & FrmSOR.CmdR, FrmSOR.TypOr, FrmSOR.TypQty)
            SUMTotal()
        End If
    End Sub

    Private Sub BtnInventoryDevice_Click(sender As Object, e As EventArgs) Handles BtnInventoryDevice.Click
        TyIN = "1"
        Dim FrmDevice As New BasicData.FrmDeviceInventory
        FrmDevice.ShowDialog()
        ' objRe carries the file path, the warehouse ID and the field separator, in that order.
        If FrmDevice.objRe(0) <> "" Then
            ' This load only prepares Tb's columns for the rows ReadFileSql will add.
            FillGridInventory("BranchID=0", 0, 0)
            ReadFileSql(FrmDevice.objRe(0), FrmDevice.objRe(1), FrmDevice.objRe(2))
            SUMTotal()
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub


    ''' <summary>
    ''' Sums the selected inventory pages per item, warehouse and batch. QuantityIn is the sum of
    ''' InventoryQuantity*QuantityFull. Example: counts of 2 at factor 12 and 1 at factor 1 give 25.
    ''' CostPrice is the summed cost divided by the summed QuantityFull, rounded to 4 places. Lines
    ''' with QuantityFull 0 are left out.
    ''' </summary>
    Private Sub FillGridInventoryBarcode(ByVal sql As String)
        Dim frm As New Classes.FrmPleaseWait
        frm.Show()

        Application.DoEvents()

        Try
            Dim ItemName As String = ""
            Dim Unite As String = ""
            Dim ItmeWareHouse As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Unite = "UnitName"
                ItmeWareHouse = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Unite = "UnitNameEng"
                ItmeWareHouse = "BWBrWaNameEng"
            End If

            Tb.Clear()
            Ad = New SqlDataAdapter("SELECT  ItemID, " & ItemName & " as ItemName," & Unite & " as Units,WareHouseID,(Select " & ItmeWareHouse & " from BranchsAndWarehouse where BranchsAndWarehouse.BWCode=View_PageNo.WareHouseID) as WareHouse ,BatchNo,  Sum(InventoryQuantity*QuantityFull) as QuantityIn,Round(Sum(CostPrice)/sum(QuantityFull),4) as CostPrice, 1 as E FROM View_PageNo where BranchID=" & BranchID & " and QuantityFull<>0 and InventoryID in (" & sql & ") GROUP BY BranchID, ItemID," & ItemName & "," & Unite & ", WareHouseID,BatchNo", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)

            DGVINVOICE.DataSource = Tb

        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        frm.Close()

    End Sub

    Private Sub BtnInventoryBarcodeNo_Click(sender As Object, e As EventArgs) Handles BtnInventoryBarcodeNo.Click
        TyIN = "2"
        Dim FrmBSearch As New FrmInventorySearchPages
        FrmBSearch.ShowDialog()
        ' The dialog returns the text placed inside InventoryID IN (...); an empty value leaves
        ' the grid unchanged.
        If FrmBSearch.Sql <> "" Then
            FillGridInventoryBarcode(FrmBSearch.Sql)
            SUMTotal()
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Each time rows are added, the whole S column is renumbered from 1, skipping the new-row
    ''' placeholder. Rows therefore stay numbered 1, 2, 3 in display order after any load or merge.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim rr As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("S").Value = rr
                    rr = rr + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

End Class
