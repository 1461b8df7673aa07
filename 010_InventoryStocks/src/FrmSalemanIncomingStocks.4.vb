' Fills and manages the invoice grid of the salesman incoming-stocks form. Rows reach the shared
' table Tb in one of three ways: from a source invoice (FillPurchase, which prices lines by the
' CmbPrice choice and limits quantities to stock), from the totals held in DB
' (FillCollectingItems), or from a saved invoice (LoadDispayInvoices through FillGridAdju). Each
' path rebinds DGVINVOICE to Tb and then calls SUMTotal and FillData. Item entry goes through
' CmbItemNo_Leave, which tries the typed text as an item ID, then a unit barcode, then a batch
' number, and finally opens a search dialog. PostDone runs after a load and sets the edit and
' delete buttons and a security label.
Imports Accounting.ClsMain
Imports System.Data.SqlClient
Imports BasicData.ClsMain
Imports Classes.ClsMain

Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the detail lines of invoice PurchNo to Tb. Prices come from UnitsItems, using the
    ''' column chosen in CmbPrice, rounded to 4 places. Unless the user holds permission 283, each
    ''' line's quantity is limited to the whole units in stock. Lines that are cut or dropped are
    ''' collected into one message, which is shown at the end.
    ''' </summary>
    Private Sub FillPurchase()
        Dim PriceID As String = ""
        ' Index mapping: 0 is sales price, 1 is cost, 2 is average, 3 is minimum sales price and 4
        ' is wholesale price. The chosen column name is spliced into the subquery text rather than
        ' passed as a parameter.
        If CmbPrice.SelectedIndex = 0 Then
            PriceID = "UnitSalesPrice"

        ElseIf CmbPrice.SelectedIndex = 1 Then
            PriceID = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            PriceID = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            PriceID = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            PriceID = "UnitWholePrice"
        End If
        Dim TXTA As String
        Dim TXTQ2 As String
        TXTA = "(Select Round(" & PriceID & ",4) from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"

        ' The cost price always comes from the average price column, whatever CmbPrice shows.
        TXTQ2 = "(Select Round(UnitPriceAverage,4) from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"

        'حساب الكمية في المخزن 
        Dim TX01 As String = "isnull((Select Sum(QuantityAv) from Quantity where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and  BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID),0)"


        Dim MName As String = ""
        ' The item name column follows the UI language. The query appends " # " and the batch
        ' number when a batch exists, so a name reads like "Item # B12".
        If currentLanguage = "ar-Sa" Then
            MName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            MName = "ItemNameEng"
        End If
        Dim ItemNameTranfer As String = ""
        Dim namelen As String = "0"
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cn.Open()
        ' The totals, discount and tax columns come back as zero placeholders and are recomputed
        ' below from quantity and price. Qty is the stock for the same item, warehouse and batch,
        ' or 0 when there is none.
        cmd.CommandText = "Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & MName.ToString & " else " & MName.ToString & "+' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull,Round(" & TXTA & ",4) as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails,Round(" & TXTQ2 & ",4) as CostPrice,0 as OfferItem,0 as ProductItem,SerialNo,NotesItem,AmountVan as TaxPerItem,EmployeeID, ItemSpID," & TX01 & " As Qty,TypeItems from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID  Order By ID"
        cmd.Parameters.AddWithValue("@InvoiceCode", "" & PurchNo)
        cmd.Parameters.AddWithValue("@BranchID", BranchID)

        Dim re As SqlDataReader
        re = cmd.ExecuteReader
        While re.Read
            ' namelen starts as the requested quantity. It stays unchanged when the user holds
            ' permission 283, or when the item type is 1 or 6.
            namelen = Val(re("Quantity"))
            If ClsPer.HasPermission(PermissionString, 283) = False Then
                If Not re("TypeItems").ToString = 1 And Not re("TypeItems").ToString = 6 Then
                    Dim SumofBatch As String = SumQty(re("ItemID").ToString, re("WarehouseID").ToString, re("BatchNo").ToString)

                    ' Worked example: Qty 25, SumofBatch 3 and QuantityFull 10 give (25-3)\10 = 2
                    ' whole units. The backslash is integer division, so the remainder is dropped.
                    Dim Tr As Decimal = Math.Round((Val(re("Qty")) - (Val(SumofBatch))) \ Math.Round(Val(re("QuantityFull"))), 0)
                    If Tr > 0 Then
                        ' If the requested Quantity is 5, then 2 < 5, so the line is cut to 2 and
                        ' the message reports 3 as not transferred. When stock covers the request,
                        ' namelen keeps the requested amount.
                        If Math.Round((Val(re("Qty")) - Val(SumofBatch)) \ Math.Round(Val(re("QuantityFull"))), 0) < Val(re("Quantity")) Then
                            namelen = Math.Round((Val(re("Qty")) - Val(SumofBatch)) \ Math.Round(Val(re("QuantityFull"))), 0)
                            ItemNameTranfer = ItemNameTranfer & vbNewLine & re("ItemID") & ":" & re("CmbItemNameD") & vbNewLine & Clsmain.GetMsg("ItemNotTransferdLoss") & "=" & Val(re("Quantity")) - Val(namelen)
                        End If
                    Else
                        ' With no whole unit available, the line is dropped completely and its
                        ' full quantity is reported.
                        namelen = 0
                        ItemNameTranfer = ItemNameTranfer & vbNewLine & re("ItemID") & ":" & re("CmbItemNameD") & vbNewLine & Clsmain.GetMsg("ItemNotTransferZero") & "=" & Val(re("Quantity"))
                    End If
                End If
            End If
            ' Only lines with a positive quantity are added, so zeroed lines never reach the grid.
            If Val(namelen) > 0 Then
                Dim Rows As DataRow = Tb.NewRow
                Rows("ItemID") = re("ItemID")
                Rows("CmbItemNameD") = re("CmbItemNameD")
                Rows("UnitID") = re("UnitID")
                Rows("WarehouseID") = Val(re("WarehouseID"))
                Rows("QuantityBouns") = 0
                Rows("QuantityFull") = Val(re("QuantityFull"))
                Rows("Quantity") = Math.Round(Val(namelen), 4)
                Rows("Price") = Math.Round(Val(re("Price")), 4)
                ' The total is quantity times price, for example 2 × 12.5 = 25. There is no
                ' discount, so the net equals the total.
                Rows("TotalDetails") = Math.Round(Val(Rows("Quantity")) * Val(Rows("Price")), 4)
                Rows("DiscountDetails") = 0
                Rows("NetDetails") = Math.Round(Val(Rows("TotalDetails")), 4)
                Rows("CostPrice") = Math.Round(Val(re("CostPrice")), 4)
                Rows("OfferItem") = Val(re("OfferItem"))
                Rows("ProductItem") = Val(re("ProductItem"))
                Rows("SerialNo") = re("SerialNo")
                Rows("NotesItem") = re("NotesItem")
                Rows("BatchNo") = re("BatchNo")
                Tb.Rows.Add(Rows)
            End If
        End While
        re.Close()
        cn.Close()
        ' The grid is rebound after all rows are added, so SUMTotal and FillData see the complete
        ' table.
        DGVINVOICE.DataSource = Tb
        SUMTotal()
        FillData()
        ' The message appears only when at least one line was cut or dropped.
        If ItemNameTranfer <> "" Then
            MessageBox.Show(Clsmain.GetMsg("ItemNotTransferd") & vbCr & ItemNameTranfer, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
    ''' <summary>
    ''' Turns each row of DB that has a positive NetQuantity into a grid row. The values are pushed
    ''' through the entry controls so that their handlers load units, warehouses and batches. The
    ''' loop stops at Count - 3, so the last two rows of DB are never read. Errors are swallowed,
    ''' and rows added before a failure stay in Tb.
    ''' </summary>
    Private Sub FillCollectingItems()
        Try
            Dim i As Integer
            For i = 0 To DB.Rows.Count - 3
                If Val(DB.Rows.Item(i)("NetQuantity").ToString) > 0 Then
                    CmbItemNo.Text = DB.Rows.Item(i)("ItemID").ToString
                    ' Moving focus from the item box to the unit box raises CmbItemNo_Leave. That
                    ' handler fills the item's name, unit list and warehouse list before the unit
                    ' is set.
                    CmbItemNo.Focus()
                    CmbUnitName.Focus()
                    CmbUnitName.SelectedValue = DB.Rows.Item(i)("UnitID").ToString
                    TxtQty.Text = Val(DB.Rows.Item(i)("NetQuantity").ToString)
                    ' NetTotal is used as the unit price, so TotalDetails below becomes
                    ' NetQuantity × NetTotal.
                    TxtPrice.Text = Val(DB.Rows.Item(i)("NetTotal").ToString)
                    Dim Rows As DataRow = Tb.NewRow
                    Rows("ItemID") = CmbItemNo.Text
                    ' The name gets the batch suffix only when a batch is selected.
                    If CmbBatchNo.SelectedValue = "" Then
                        Rows("CmbItemNameD") = CmbItemName.Text
                    Else
                        Rows("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                    End If

                    Rows("UnitID") = CmbUnitName.SelectedValue
                    Rows("WarehouseID") = CmbWarehoseName.SelectedValue
                    Rows("QuantityBouns") = 0
                    Rows("Quantity") = Val(TxtQty.Text)
                    Rows("Price") = Math.Round(Val(TxtPrice.Text), 4)
                    Rows("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                    Rows("DiscountDetails") = 0
                    Rows("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                    Rows("QuantityFull") = Val(TxtQtyFill.Text)
                    ' The cost price here is the same value as the price.
                    Rows("CostPrice") = Val(TxtPrice.Text)
                    Rows("OfferItem") = 0
                    Rows("ProductItem") = 0
                    Rows("SerialNo") = ""
                    Rows("NotesItem") = ""
                    Rows("BatchNo") = CmbBatchNo.SelectedValue
                    Tb.Rows.Add(Rows)
                End If
            Next
            DGVINVOICE.DataSource = Tb
            Call ClearText()
            CmbItemNo.Focus()
            MoveRow()
            SUMTotal()
            FillData()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the saved invoice whose code is in TxtID for the current branch. The header goes into
    ''' the controls, the details go into Tb through FillGridAdju, and then permissions, posting
    ''' state and totals are applied. If no header row is found, CLEARDATA resets the form, but the
    ''' detail load and the later steps still run. Errors are silently ignored.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try

            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim re As SqlDataReader
            re = cmd.ExecuteReader
            If re.Read Then
                LblID.Text = re("InvoiceCode").ToString
                TxtInvoiceNo.Text = re("InvoiceID").ToString
                DTInvoice.Text = re("DateGr").ToString
                TxtNote.Text = re("Note").ToString
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(re("NetInv").ToString), 2))
                TxtTime.Text = re("TimeIN").ToString
                ' The stored PriceID is used directly as the CmbPrice index, with the same mapping
                ' that FillPurchase uses.
                CmbPrice.SelectedIndex = re("PriceID").ToString
                ' A non-zero PayType charges the invoice to an account, and zero charges it to a
                ' salesman. The selector that is not used is set to 0.
                If Not re("PayType").ToString = 0 Then
                    RbCostCenter.Checked = True
                    CmbNameSalesman.SelectedValue = 0
                    CmbAccountName.SelectedValue = re("AccID").ToString
                Else
                    CmbNameSalesman.SelectedValue = re("SalesManCode").ToString
                    CmbAccountName.SelectedValue = 0
                    RbSalesman.Checked = True
                End If
                ' BalanceAccount runs after the account or salesman is selected, so it sees the
                ' loaded choice.
                Call BalanceAccount()
                CmbCostCenter.SelectedValue = re("CostCenterID").ToString
                TxtDtTo.Text = re("DateEnd").ToString
                TxtType.Text = re("TypeReturn").ToString
                LblCopyNo.Text = Val(re("CopyNo").ToString)
                ' UserOldNo keeps the ID of the user who created the invoice.
                UserOldNo = re("UserID").ToString
                PostGaid(re("UserID").ToString)
            Else
                CLEARDATA()
            End If
            re.Close()
            cn.Close()
            Call FillGridAdju()
            FillData()
            SetThisFormPermissions()

            ' PostDone runs after SetThisFormPermissions because it can only disable buttons. It
            ' therefore narrows what the permissions allowed.
            Call PostDone()
            SUMTotal()
            ' These three selectors are locked after a load, so a saved invoice's price basis and
            ' party cannot be changed.
            CmbPrice.Enabled = False
            CmbNameSalesman.Enabled = False
            CmbAccountName.Enabled = False

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Disables edit and delete once the invoice is older than PostDayNo days. It also disables
    ''' them when DocmentPost returns non-zero and the user lacks permission 342. It then labels the
    ''' security level from whichever buttons remain enabled.
    ''' </summary>
    Public Sub PostDone()

        Dim NowD As String
        Dim DateD As String
        NowD = Format(Now, "yyyy/MM/dd")
        ' The deadline is the invoice date plus PostDayNo days. Both dates are formatted
        ' year/month/day and compared as text, so a later day compares greater. With PostDayNo of
        ' 3, the buttons are disabled from the fourth day after the invoice date.
        DateD = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")

        If NowD > DateD Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 4) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' If delete is still enabled, the label is pink and shows the low level. If only edit is
        ' enabled, it is khaki and shows the medium level. If neither is enabled, it is green and
        ' shows the high level.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If

    End Sub
    ''' <summary>
    ''' Reloads Tb from AllInvoicesDetails for the invoice code in TxtID, ordered by ID, with the
    ''' item name in the UI language. The command builder attached to Ad lets Ad later write changes
    ''' in Tb back to that table.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim MName As String = ""
        If currentLanguage = "ar-Sa" Then
            MName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            MName = "ItemNameEng"
        End If

        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & MName.ToString & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & MName.ToString & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Tb is cleared before Fill so rows from a previously shown invoice do not remain.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub

    ''' <summary>
    ''' Shared by the quantity and price boxes. It accepts digits (48–57), the dot (46) and
    ''' backspace (8), and swallows every other key.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Then
            ElseIf Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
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
    ''' Resolves the CmbItemNo text in order: item ID, unit barcode, batch number, then the search
    ''' dialog. For a known item, it fills the name, unit list and warehouse list, and locks the
    ''' warehouse when WarehousePosID is not "0". It then runs the warehouse and unit change
    ''' handlers. SearchAutoItem runs afterwards in every case, including empty text.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim ItemNames As String = ""
                If currentLanguage = "ar-Sa" Then
                    ItemNames = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemNames = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If ItemNames = "" Then
                    ' When GetUnitBarcode returns 1, the text is treated as a unit barcode.
                    ' Otherwise it is tried as a batch number.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim sf As New BasicData.FrmSearchItemsAll
                            sf.GETITEMSNO("", CmbItemNo.Text)
                            sf.ShowDialog()
                            ' Each row picked in the dialog is added in turn. This handler is
                            ' called again with the picked ID to load the lists. Then the unit,
                            ' warehouse, batch and quantity are set, and BtnAddItem_Click adds the
                            ' line.
                            If sf.TbI.Tables("T").Rows.Count > 0 Then
                                Dim j As Integer
                                For j = 0 To sf.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = sf.TbI.Tables("T").Rows(j)("ItemIDI").ToString
                                    Call CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = sf.TbI.Tables("T").Rows(j)("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = sf.TbI.Tables("T").Rows(j)("WarehouseIDI").ToString
                                    CmbBatchNo.Text = sf.TbI.Tables("T").Rows(j)("BatchNoI").ToString
                                    TxtQty.Text = Val(sf.TbI.Tables("T").Rows(j)("QtyI").ToString)
                                    Call BtnAddItem_Click(sender, e)
                                Next

                            Else
                                ' When nothing was picked and the dialog reports no item, the
                                ' inputs are cleared. Otherwise the found item, warehouse and
                                ' batch are loaded so the user can finish the line.
                                If sf.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Text = ""
                                    CmbItemName.Text = ""
                                    CmbItemNo.Focus()
                                Else

                                    CmbItemNo.Text = sf.ItemSearchNo
                                    CmbItemName.Text = sf.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = sf.WareSearchNo
                                    CmbBatchNo.SelectedValue = sf.BacthSearchNo

                                End If
                            End If
                        End If


                    End If
                Else
                    CmbItemName.Text = ItemNames
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    If Not WarehousePosID = "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    Call CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    Call CmbUnitName_SelectionChangeCommitted(sender, e)
                End If
            End If
            Call SearchAutoItem()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Looks up the CmbItemNo text in ViewIndexOfItems for the branch: as a unit barcode when Ty is
    ''' "0", otherwise as a batch number. On a match, it replaces the text with the item ID, fills
    ''' the name, unit, warehouse and batch lists, selects the unit and batch, and returns True.
    ''' With no match or on an error, it returns False.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try

            GetBarcodeUnitItems = False
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            If Ty = "0" Then
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo" & " FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else

                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo" & " FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim re As SqlDataReader
            re = cmd.ExecuteReader
            If re.Read Then
                CmbItemNo.Text = re("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = re("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = re("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                CmbUnitName.SelectedValue = re("UnitID").ToString

                If Not WarehousePosID = "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list depends on the selected warehouse, so the warehouse is fixed
                ' first.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = re("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If

            re.Close()
            cn.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' The keyboard is switched to the UI language for typing item names.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
End Class
