' Code-behind for a form that moves stock between branches as an invoice with a destination branch
' and warehouse. Lines come either from a source invoice (FillPurchase) or from a saved transfer
' (FillGridAdju); both fill the shared table TbD, bind it to DGVINVOICE, then recompute totals.
' LoadDispayInvoices loads a saved transfer's header and then calls FillGridAdju, SUMTotal and
' PostDone in that order. Button-state helpers switch between browse mode and edit mode, and those
' modes control what grid clicks and shortcut keys may do.
Imports System.Data.SqlClient
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the lines of the invoice with the given code into TbD. Without permission 283, each
    ''' line's quantity is capped at the stock still available, and any shortfall is collected into
    ''' one message shown at the end. Rows are appended to TbD without clearing it first, so lines
    ''' already in the grid stay.
    ''' </summary>
    Private Sub FillPurchase(ByVal InvoicePurhaseNo As String)
        Dim mPricItem As String = ""
        Dim DrowItems As DataRow
        ' The CmbPrice position selects which UnitsItems price column becomes the line price: 0
        ' sales, 1 cost, 2 average, 3 minimum sales, 4 wholesale.
        If CmbPrice.SelectedIndex = 0 Then
            mPricItem = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            mPricItem = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            mPricItem = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            mPricItem = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            mPricItem = "UnitWholePrice"
        End If
        Dim PriceItemSelect As String = "(Select Round(" & mPricItem & ",4) from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"
        ' The cost price always comes from the average price, whatever price column was chosen
        ' above.
        Dim CostPtic As String = "(Select Round(UnitPriceAverage,4) from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=@BranchID)"
        ' Total available quantity for the same item, warehouse, batch and branch, with 0 when
        ' there are no Quantity rows.
        Dim GetSumQty As String = "isnull((Select Sum(QuantityAv) from Quantity where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and  BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID),0)"
        Dim SingerLang As String = ""
        ' Picks the item-name column for the display name, which gets " # " plus the batch number
        ' when the line has a batch.
        If currentLanguage = "ar-Sa" Then
            SingerLang = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            SingerLang = "ItemNameEng"
        End If
        Dim ItemNotTransferd As String = ""
        Dim QtyAvb As String = "0"
        Dim Mycn As New SqlClient.SqlConnection
        Mycn.ConnectionString = SqlConstring
        Dim mycmd As New SqlClient.SqlCommand
        mycmd.Connection = Mycn
        Mycn.Open()
        ' The price, cost and stock subqueries are inlined as columns, so each line arrives with
        ' Price, CostPrice and Qty already resolved for this branch.
        mycmd.CommandText = "Select ID,InvoiceID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & SingerLang & " else " & SingerLang & "+' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull,Round(" & PriceItemSelect & ",4) as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails,Round(" & CostPtic & ",4) as CostPrice,0 as OfferItem,0 as ProductItem,SerialNo,NotesItem,AmountVan as TaxPerItem,EmployeeID, ItemSpID," & GetSumQty & " As Qty,TypeItems from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID  Order By ID"
        mycmd.Parameters.AddWithValue("@InvoiceCode", InvoicePurhaseNo)
        mycmd.Parameters.AddWithValue("@BranchID", BranchID)
        Dim dr As SqlClient.SqlDataReader
        dr = mycmd.ExecuteReader
        While dr.Read
            ' By default the whole invoiced quantity is taken. The stock check below may lower it
            ' or set it to zero.
            QtyAvb = Val(dr("Quantity"))
            ' Every row overwrites this box with the source invoice ID, so it ends up holding the
            ' value from the last row read.
            TxtTypeOrderNo.Text = dr("InvoiceID")
            If Not ClsPer.HasPermission(PermissionString, 283) Then
                ' Lines with TypeItems 1 or 6 skip the stock check and keep their full quantity.
                If dr("TypeItems").ToString <> 1 And dr("TypeItems").ToString <> 6 Then
                    Dim QtySum As String = SumQty(dr("ItemID").ToString, dr("WarehouseID").ToString, dr("BatchNo").ToString)
                    ' Whole units available = (stock − SumQty result) integer-divided by the
                    ' rounded units-per-pack. Example: stock 100, SumQty 10, QuantityFull 12 gives
                    ' 90 \ 12 = 7.
                    If Math.Round((Val(dr("Qty")) - Val(QtySum)) \ Math.Round(Val(dr("QuantityFull"))), 0) > 0 Then
                        ' Continuing the example, an invoiced quantity of 10 is cut to 7 and the
                        ' note records a loss of 3. If 7 or more units were invoiced, the invoiced
                        ' quantity is kept.
                        If Math.Round((Val(dr("Qty")) - Val(QtySum)) \ Math.Round(Val(dr("QuantityFull"))), 0) < Val(dr("Quantity")) Then
                            QtyAvb = Math.Round((Val(dr("Qty")) - Val(QtySum)) \ Math.Round(Val(dr("QuantityFull"))), 0)
                            ItemNotTransferd &= vbCrLf & dr("ItemID") & ":" & dr("CmbItemNameD") & vbCrLf & Clsmain.GetMsg("ItemNotTransferdLoss") & "=" & Val(dr("Quantity")) - Val(QtyAvb)
                        End If
                    Else
                        ' When no whole unit is available, the quantity is 0, so the line is not
                        ' added and is reported with its full invoiced quantity.
                        QtyAvb = 0
                        ItemNotTransferd &= vbCrLf & dr("ItemID") & ":" & dr("CmbItemNameD") & vbCrLf & Clsmain.GetMsg("ItemNotTransferZero") & "=" & Val(dr("Quantity"))
                    End If
                End If
            End If
            ' Only lines with a positive quantity become grid rows.
            If Val(QtyAvb) > 0 Then
                DrowItems = TbD.NewRow
                DrowItems("ItemID") = dr("ItemID")
                DrowItems("CmbItemNameD") = dr("CmbItemNameD")
                DrowItems("UnitID") = dr("UnitID")
                DrowItems("WarehouseID") = Val(dr("WarehouseID"))
                DrowItems("QuantityBouns") = 0
                DrowItems("QuantityFull") = Val(dr("QuantityFull"))
                DrowItems("Quantity") = Math.Round(Val(QtyAvb), 4)
                DrowItems("Price") = Math.Round(Val(dr("Price")), 4)
                ' Discount and tax are zero here, so the total is quantity × price and the net
                ' equals the total. Example: 7 × 2.5 = 17.5.
                DrowItems("TotalDetails") = Math.Round(Val(DrowItems("Quantity")) * Val(DrowItems("Price")), 4)
                DrowItems("DiscountDetails") = 0
                DrowItems("TaxPerItem") = 0
                DrowItems("TaxDetails") = 0
                DrowItems("NetDetails") = Math.Round(Val(DrowItems("TotalDetails")), 4)
                DrowItems("CostPrice") = Math.Round(Val(dr("CostPrice")), 4)
                DrowItems("OfferItem") = Val(dr("OfferItem"))
                DrowItems("ProductItem") = Val(dr("ProductItem"))
                DrowItems("SerialNo") = dr("SerialNo")
                DrowItems("NotesItem") = dr("NotesItem")
                DrowItems("BatchNo") = dr("BatchNo")
                TbD.Rows.Add(DrowItems)
            End If
        End While
        dr.Close()
        Mycn.Close()
        ' SUMTotal and FillData run after the grid is rebound, so header totals reflect the rows
        ' just added.
        DGVINVOICE.DataSource = TbD
        SUMTotal()
        FillData()
        If ItemNotTransferd <> "" Then
            MessageBox.Show(Clsmain.GetMsg("ItemNotTransferd") & vbCr & ItemNotTransferd, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    ''' <summary>
    ''' Loads the transfer header whose code is in TxtID for this branch. It then reloads the lines
    ''' and refreshes totals, button states, permissions and the posting label. If any step throws,
    ''' the remaining steps are skipped without a message.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim ComNo As New SqlClient.SqlConnection
            ComNo.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ComNo
            ComNo.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlClient.SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                TxtInvoiceNo.Text = dr("InvoiceID").ToString()
                DTInvoice.Text = dr("DateGr").ToString()
                TxtNote.Text = dr("Note").ToString()
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(dr("NetInv").ToString), 2))
                TxtTime.Text = dr("TimeIN").ToString()
                CmbCostCenter.SelectedValue = dr("CostCenterID").ToString()
                ' PriceID stores the CmbPrice position that was used, so the same price column is
                ' shown again. The list is locked at the end so it cannot be changed for a saved
                ' transfer.
                CmbPrice.SelectedIndex = dr("PriceID").ToString()
                CmbType.SelectedIndex = Val(dr("TypeReturn").ToString())
                ' The type position decides which reference column feeds TxtTypeOrderNo. Type 0
                ' has no reference and shows 0.
                If CmbType.SelectedIndex = 0 Then
                    TxtTypeOrderNo.Text = 0
                ElseIf CmbType.SelectedIndex = 1 Then
                    TxtTypeOrderNo.Text = dr("ReturnInvoiceID").ToString()
                ElseIf CmbType.SelectedIndex = 2 Then
                    TxtTypeOrderNo.Text = dr("BookingID").ToString()
                ElseIf CmbType.SelectedIndex = 3 Then
                    TxtTypeOrderNo.Text = dr("OrderPurchase").ToString()
                ElseIf CmbType.SelectedIndex = 4 Then
                    TxtTypeOrderNo.Text = dr("DeliveryID").ToString()
                End If
                ' The destination branch is read from the QutationID column and the destination
                ' warehouse from PayType. ShowWarehouse runs between the two, so the warehouse is
                ' selected only after that call.
                CmbBranchTo.SelectedValue = dr("QutationID").ToString()
                CmbCarrirGoods.SelectedValue = dr("CarrierGoodID").ToString()
                ShowWarehouse()
                CmbWarehouseTo.SelectedValue = dr("PayType").ToString()
                LblCopyNo.Text = Val(dr("CopyNo").ToString)
                UserOldNo = dr("UserID").ToString()
                PostGaid(dr("UserID").ToString())
                BalanceBranch()
            Else
                CLEARDATA()
                ShowWarehouse()
            End If
            dr.Close()
            ComNo.Close()
            FillGridAdju()
            SUMTotal()
            WareEnable()
            SetThisFormPermissions()
            GetReturnNo()
            PostDone()
            CmbPrice.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Locks a transfer against changes and sets a three-level indicator label. When today is later
    ''' than the invoice date plus PostDayNo days, Edit and Delete are disabled. The dates are
    ''' compared as zero-padded year/month/day strings, which sort in date order.
    ''' </summary>
    Sub PostDone()
        Dim Anow As Date = Now
        Dim Mynow As String = Format(Anow, "yyyy/MM/dd")
        Dim MypostDayNo As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If Mynow > MypostDayNo Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users with permission 342 skip this check. Otherwise a nonzero result from DocmentPost
        ' for document type 5 also disables Edit and Delete.
        If Not ClsPer.HasPermission(PermissionString, 342) Then

            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 5) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' Pink when Delete is still allowed, khaki when only Edit is allowed, green-yellow when
        ' neither is.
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
    ''' Reloads TbD with the saved lines of the transfer in TxtID. The item name is looked up per
    ''' row in the chosen language.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim SingerLang As String = ""
        If currentLanguage = "ar-Sa" Then
            SingerLang = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            SingerLang = "ItemNameEng"
        End If
        ' The adapter is kept in the form field Ad and gets a command builder in cmd, so later
        ' changes to TbD can be written back through Ad with generated insert, update and delete
        ' commands.
        Ad = New SqlClient.SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & SingerLang & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & SingerLang & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        ' TbD is cleared before filling, so rows from a previously shown transfer or source
        ' invoice are dropped.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' The navigation helpers move the selection in LisNo, then GetInvoiceShow loads the record at
    ''' that position.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()

    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()

    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Updates the "n of m" label and enables navigation buttons for the current LisNo position.
    ''' Example: 5 items with index 4 selected shows 5 of 5, enables First and Previous, and
    ''' disables Next and Last. With an empty list the index is −1, so all four buttons are
    ''' disabled, the label shows 0 of 0 and the form is cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim RecCount As Integer
            Dim IsFirst As Boolean = False
            Dim IsLast As Boolean = False
            RecCount = LisNo.Items.Count
            Dim CurrentRec As Integer = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurrentRec.ToString & Clsmain.GetMsg("ToN") & RecCount.ToString
            ' Despite the names, IsFirst means a record exists before this one and IsLast means
            ' one exists after it.
            If LisNo.SelectedIndex > 0 Then
                IsFirst = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                IsLast = True
            End If
            BtnFirst.Enabled = IsFirst
            BtnPrevious.Enabled = IsFirst
            BtnNext.Enabled = IsLast
            BtnLast.Enabled = IsLast
            If RecCount = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Quantity and price boxes accept only the digits 0–9, the decimal point and Backspace. Any
    ''' other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Refills the units-per-pack box and the catalog price for the chosen item and unit. The
        ' price uses the same CmbPrice position as FillPurchase.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 4)
    End Sub
    ''' <summary>
    ''' In edit mode, a click on the Delete column removes the row after confirmation, and a click
    ''' on any other column loads that row into the entry controls. In every mode, the BrSer column
    ''' opens the serial-number dialog.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                ' DeleteROW keeps the clicked row index as text, so other handlers can tell that a
                ' grid row is being edited.
                DeleteROW = ""

                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim wanna_delete As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If wanna_delete = vbYes Then
                        ' After removal, totals and derived fields are recomputed and the entry
                        ' controls are reset.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        BranchWarehouseEnbled()
                        CmbItemNo.Focus()
                    End If
                Else
                    ' The order matters: the leave handler and the unit handler fill dependent
                    ' lists and overwrite the price. That is why the row's own price is written
                    ' only after them, and the batch list is rebuilt before its value is selected.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString()
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString()
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString()
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString()
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString()
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString()), 4)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                    TxtQty.Focus()
                End If
            End If
            ' In edit mode, a click here has already loaded the row into the entry controls above.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                ' SerialNoR and NotesItemR are shared fields: they carry the row's values into the
                ' dialog and are read back into the row after it closes.
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                Dim F As New FrmInvoiceSerialNo
                ' The dialog can be edited only while this form is in edit mode.
                If BtnSave.Enabled = True Then
                    F.DGVINVOICE.ReadOnly = False
                    F.TxtNote.ReadOnly = False
                    F.BtnSave.Enabled = True
                    F.DGVINVOICE.AllowUserToAddRows = True
                Else
                    F.DGVINVOICE.ReadOnly = True
                    F.TxtNote.ReadOnly = True
                    F.BtnSave.Enabled = False
                    F.DGVINVOICE.AllowUserToAddRows = False
                End If
                F.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Having a handler keeps the grid from showing its default data-error dialog. Errors are
    ''' otherwise ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Maps function keys to toolbar actions, each only when its button is enabled: F8 delete, F2
    ''' new, F6 undo, F7 find, F3 edit, F4 print, F5 save, Esc close. The function returns False, so
    ''' each key is still passed on for normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Windows.Forms.Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Windows.Forms.Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode: Save and Undo are disabled, the other actions are enabled, and the grid fills
    ''' the form with headers shown. All text and combo boxes are disabled.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True

        BtnPrint.Enabled = True
        BtnInventoryDevice.Visible = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True

        EnableFalseTextBox(Me)

        BTNCONTRALTRUE()
        ' Permissions are applied after the buttons are enabled, so they can disable buttons
        ' again.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True

        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo stay active, the grid docks at the bottom under the entry
    ''' controls, and the inputs are enabled. Permission 725 allows editing the invoice number, 221
    ''' allows changing the price, and 726 allows changing the date.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False

        BtnPrint.Enabled = False
        BtnInventoryDevice.Visible = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False

        EnableTrueTextBox(Me)

        BTNCONTRALFALSE()
        If Not ClsPer.HasPermission(PermissionString, 725) Then
            TxtInvoiceNo.ReadOnly = True
        End If
        If Not ClsPer.HasPermission(PermissionString, 221) Then
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 726)
        TxtTime.Enabled = False
        ClearText()

        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        BranchWarehouseEnbled()
        ' When a cost center is fixed (CostCenterPosID other than "0"), it is locked together with
        ' the browse button. The selection is reset to that cost center, or to 0 when none is
        ' fixed, only when X is not True.
        If CostCenterPosID <> "0" Then
            If X <> True Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If X <> True Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and disables every TextBox and ComboBox at any nesting
    ''' level.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next ctl
        ' Runs at each recursion level, so the browse button ends up disabled even though the loop
        ' above reaches only text and combo boxes.
        BtnBrowse.Enabled = False
    End Sub


End Class
