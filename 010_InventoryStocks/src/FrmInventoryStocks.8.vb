' Handles the stock-count document form: putting it into edit mode or undoing edits, validating it
' before saving, printing it, loading counted items into the grid and keeping the totals current.
' Each grid row pairs a system Quantity with a counted QuantityBouns. Difference is counted minus
' system, and TotalDetails and NetDetails are Difference times Price. SUMTotal rolls these up into
' the footer fields and the add/subtract label. X marks edit mode for Validations, and T set to
' "1" stops the cell-change handler while rows are loaded in bulk. After rows are loaded, SUMTotal
' runs and then FillData copies the ID columns into the combo columns.
Imports Reports_ClsReport

Imports System.Data.SqlClient

Imports Classes.Cls_Main


Imports BasicData
Imports Accounting.ClsAccount
Imports System.Data
Imports Accounting.FrmAccountSearch
Imports Reports

Imports PointOfSales
Imports PointOfSales.ClsPOS
Imports Purchases
Imports Classes.Cls_Permissions


Partial Public Class FrmInventoryStocks
    Inherits Form

#Region "SaveEditUndoDelete"


    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim StrPrice As String = ""
        If CmbPrice.SelectedIndex = 0 Then
            StrPrice = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            StrPrice = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            StrPrice = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            StrPrice = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            StrPrice = "UnitWholePrice"
        ElseIf CmbPrice.SelectedIndex = 5 Then
            StrPrice = "UnitPriceCostOpen"
        End If
        ' One connection and one command serve every row, so parameters are cleared before each
        ' row.
        Dim d As New SqlConnection
        d.ConnectionString = SqlConstring
        If d.State = ConnectionState.Closed Then d.Open()
        Dim d1 As New SqlCommand
        d1.Connection = d
        d1.CommandType = Data.CommandType.Text
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                Try

                    d1.Parameters.Clear()
                    ' Only the column name is put into the SQL text; the price, item and branch go
                    ' in as parameters.
                    d1.CommandText = "Update  UnitsItems Set " & StrPrice & "=Round(Qty*@Price,4)  where ItemID= @ItemID and BranchID=@BranchID"
                    ' Val turns a price that is not numeric into 0.
                    d1.Parameters.AddWithValue("@Price", Val(row.Cells("Price").Value.ToString()))
                    d1.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString())
                    d1.Parameters.AddWithValue("@BranchID", BranchID)
                    d1.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, 1, row.Cells("ItemID").Value.ToString(), BranchID)
                Catch ex As Exception

                End Try
            End If
        Next
        d1.Dispose()
        d.Close()
    End Sub


    ''' <summary>
    ''' Puts the loaded document into edit mode. A document number must be present, and users
    ''' without permission 581 must confirm a PIN, where P = 0 means they did not.
    ''' </summary>
    Private Sub BTNEDITRECORD()

        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim FRMPASSWORD As New Classes.FrmConfimPasswordPIN
                FRMPASSWORD.ShowDialog()
                If FRMPASSWORD.P = 0 Then Return
            End If
            ' X = True makes Validations skip its check that the document number is not already
            ' used.
            X = True
            BtnEnableFalse()
            DGVINVOICE.Dock = DockStyle.Bottom
            ' Keeps the date, inventory total and row count as they stood when editing began.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtTotalInventory.Text
            RecordBefer = DGVINVOICE.Rows.Count
        End If

    End Sub
    ''' <summary>
    ''' Every check that fails shows its own message and sets the result to False, so one call can
    ''' show several messages. Only a bad date returns at once.
    ''' </summary>
    Function Validations() As Boolean

        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show("StockNo", Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
        Else
        End If
        ' Inventory posting accounts 11 and 15 must both be set, since "0" means unset. If either
        ' is missing, the date, duplicate and cost-center checks are skipped.
        If Clsmain.GetAccountPost(11) = "0" Or Clsmain.GetAccountPost(15) = "0" Then
            Validations = False
            MessageBox.Show(Clsmain.GetMsg("InveStockAccN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            If IsDate(DTInvoice.Text) Then
            Else
                DTInvoice.Focus()
                Validations = False
                Exit Function
            End If
            ' The date must fall between the beginning and ending dates of the financial year that
            ' FinancialID selects.
            If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                DTInvoice.Focus()
                Validations = False
            Else
                ' For a new document only, no AllInvoices row with FrmValue 7 may already exist
                ' for this branch, year and number; a count of "0" passes.
                If X = False Then
                    If Clsmain.GetCount9("AllInvoices", "FrmValue", 7, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtInvoiceNo.Focus()
                        Validations = False
                    End If
                End If

                ' A cost center is required only when SelectCostCenterID is "True".
                If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
                    CmbCostCenter.Focus()
                    Validations = False
                Else
                End If
            End If
        End If


    End Function

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' After the user confirms, leaves edit mode, re-enables the buttons and reloads the last
    ''' record, dropping any unsaved grid changes.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim R As String
        R = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        ' 6 is the value of DialogResult.Yes; R holds it as text, and the comparison converts it
        ' back.
        If R = 6 Then
            X = False
            DGVINVOICE.Dock = DockStyle.Fill
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Close()
    End Sub
#End Region
#Region "FindRecord"
    ''' <summary>
    ''' The combo columns display the unit and warehouse, so they are filled from the ID columns
    ''' after every load.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens the stock report form in mode "1" under the same MDI parent and hides this form
    ''' instead of closing it.
    ''' </summary>
    Sub BTNFINDRECORD()

        Dim Frm As New FrmReportOfInventroyStocks
        Frm.GetTypeAddjR("1")
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
        Me.Hide()
    End Sub

#End Region

#Region "Print"
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Adds one to the copy counter, builds the report query from TxtID and the branch, and picks
    ''' the Arabic or English report file by the current language. It then shows the report and
    ''' records the copy count against document type "7".
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim SqlSelect2 As String = ""
            Dim rptDoc2 As New DSReport
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            SqlSelect2 = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & TxtID.Text & " and BranchID='" & BranchID & "' Order By ID"
            Dim RptDocPath2 As String = ""
            If currentLanguage = "ar-Sa" Then
                RptDocPath2 = Application.StartupPath & "\InventroyStocks.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptDocPath2 = Application.StartupPath & "\InventroyStocksEng.rpt"
            End If
            Dim ClsReport1 As New ClsReport
            ClsReport1.SetvaluesForReport(SqlSelect2, rptDoc2, RptDocPath2, "ViewAllInvoice_InvoiceDetails")
            Dim Frm As New FrmMainReport : Frm.CopyNo = Val(LblCopyNo.Text)

            ' The report form is told whether the difference total is masked on screen, so the
            ' printout follows the same setting.
            If TxtTotalDiff.PasswordChar = "*" Then
                Frm.GetValueHi("2", "", False)
            Else
                Frm.GetValueHi("2", "", True)
            End If

            Frm.Show()

            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "7")
            BtnPrint.Enabled = True
        Catch ex As Exception

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Lets through only Enter (13), the null character (0), Backspace (8) and digits.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        ' Handles Only numbers
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An empty CmdR1 means the search dialog closed without a selection, and then the grid is left
    ''' unchanged.
    ''' </summary>
    Private Sub BtnInventorySearchItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnInventorySearchItems.Click
        Dim FRM As New FrmInventorySearchItems
        FRM.ShowDialog()

        If FRM.CmdR1 <> "" Then

            FillGridInventory(FRM.CmdR, FRM.CmdR1, FRM.TypOr, FRM.TypQty)
            SUMTotal()
            FillData()


        End If
    End Sub
    ''' <summary>
    ''' The date and time can be edited only with permission 724, and never once the grid holds any
    ''' rows, so the date cannot change after items are loaded.
    ''' </summary>
    Sub EnbledDateInvoice()
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 724)
        TxtTime.Enabled = ClsPer.HasPermission(PermissionString, 724)
        If DGVINVOICE.Rows.Count > 0 Then
            DTInvoice.Enabled = False
            TxtTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' T is "1" while the device file is read so that each cell write skips the per-row
    ''' recalculation. The totals are worked out once afterward, then T goes back to "0".
    ''' </summary>
    Private Sub BtnInventoryDevice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnInventoryDevice.Click
        Dim frm As New FrmDeviceInventory
        frm.ShowDialog()

        If frm.objRe(0) <> "" Then
            T = "1"
            ReadFileSql(frm.objRe(0), frm.objRe(1), frm.objRe(2))

            SUMTotal()
            FillData()
            T = "0"
        End If

    End Sub
    ''' <summary>
    ''' Sets each row's Price to the sum of TbD prices for its ItemID, which FillPrice loads first,
    ''' and then recalculates the row amounts. When an item has no TbD rows, Compute returns DBNull,
    ''' whose empty text Val reads as 0. For example, a Difference of -3 at a price of 4.5 gives
    ''' -13.5.
    ''' </summary>
    Private Sub SUMTotalPriceFiLL()
        FillPrice()
        For Each row As DataGridViewRow In DGVINVOICE.Rows

            If Not row.IsNewRow Then
                row.Cells("Price").Value = Math.Round(Val((TbD.Compute("Sum(Price)", "ItemID='" & row.Cells("ItemID").Value & "'")).ToString()), 4)

                row.Cells("TotalDetails").Value = Math.Round(Val((Val(row.Cells("Difference").Value) * Val(row.Cells("Price").Value))), 4)
                row.Cells("NetDetails").Value = Math.Round(Val((Val(row.Cells("Difference").Value) * Val(row.Cells("Price").Value))), 4)
            End If
        Next
        SUMTotal()

    End Sub

    ''' <summary>
    ''' Resets the footer fields, adds up each real row, then rounds the sums to 2 places and
    ''' formats them. Example: a row counted 10 against 12 in the system at price 5 gives a
    ''' NetDetails of -10, and a second row counted 4 against 3 at price 3 gives +3. TxtTotalDiff is
    ''' then -7, so the label turns red. TxtTotalInventory holds price times counted quantity, and
    ''' TxtTotalLast holds price times system quantity.
    ''' </summary>
    Private Sub SUMTotal()
        lblQtyDeff.Text = 0
        LbLItemQty.Text = 0
        LblQtyInNo.Text = 0


        TxtTotalDiff.Text = 0
        TxtTotalInventory.Text = 0
        TxtTotalLast.Text = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then


                lblQtyDeff.Text = Val(row.Cells("Difference").Value) + Val(lblQtyDeff.Text)
                LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(LbLItemQty.Text)


                LblQtyInNo.Text = Val(row.Cells("QuantityBouns").Value) + Val(LblQtyInNo.Text)


                TxtTotalDiff.Text = Val(row.Cells("NetDetails").Value) + Val(TxtTotalDiff.Text)
                TxtTotalInventory.Text = Val(row.Cells("Price").Value) * row.Cells("QuantityBouns").Value + Val(TxtTotalInventory.Text)
                TxtTotalLast.Text = Val(row.Cells("Price").Value) * row.Cells("Quantity").Value + Val(TxtTotalLast.Text)

            End If
        Next

        ' A net difference of exactly zero counts as an addition.
        If Val(TxtTotalDiff.Text) >= 0 Then
            LblPost.BackColor = Color.Green
            LblPost.Text = Clsmain.GetMsg("StockAdd")
        Else
            LblPost.BackColor = Color.Red
            LblPost.Text = Clsmain.GetMsg("StockSub")
        End If
        lblQtyDeff.Text = Clsmain.GetDis(Math.Round(Val(lblQtyDeff.Text), 2))

        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))

        ' Unlike the other totals, the count of counted units is rounded but not passed through
        ' GetDis.
        LblQtyInNo.Text = Math.Round(Val(LblQtyInNo.Text), 2)


        TxtTotalDiff.Text = Clsmain.GetDis(Math.Round(Val(TxtTotalDiff.Text), 2))
        TxtTotalInventory.Text = Clsmain.GetDis(Math.Round(Val(TxtTotalInventory.Text), 2))
        TxtTotalLast.Text = Clsmain.GetDis(Math.Round(Val(TxtTotalLast.Text), 2))
        LblCountNo.Text = DGVINVOICE.Rows.Count
        EnbledDateInvoice()
    End Sub
    ''' <summary>
    ''' Adds up NetDetails over the grid rows for saving, rounded to 4 places, while the footer
    ''' shows only 2.
    ''' </summary>
    Function SUMTotalSave()
        SUMTotalSave = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            SUMTotalSave = Val(Val(row.Cells("NetDetails").Value)) + Val(SUMTotalSave)
        Next
        SUMTotalSave = Math.Round(Val(SUMTotalSave), 4)
    End Function

    ''' <summary>
    ''' Prices are re-read and totals recalculated only while the form is editable (BtnSave
    ''' enabled); PriceType always runs.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        If BtnSave.Enabled Then
            SUMTotalPriceFiLL()
        End If
        PriceType()
    End Sub

    ''' <summary>
    ''' Recalculates the current row when the counted quantity or the price changes. This is skipped
    ''' while CmbPrice has focus, while the form is read-only and during bulk loads (T = "1").
    ''' Example: a count of 8 against 10 in the system at price 2.25 gives a Difference of -2 and a
    ''' NetDetails of -4.5. Errors are swallowed, so a bad cell leaves the row values as they were.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged

        Try
            If Not CmbPrice.Focused Then
                If BtnSave.Enabled Then
                    If T = "0" Then
                        If e.ColumnIndex = DGVINVOICE.Columns("QuantityBouns").Index.ToString Or e.ColumnIndex = DGVINVOICE.Columns("Price").Index.ToString Then

                            ' Writing 0 into a DBNull cell raises this event again for the same
                            ' column. Writes to Difference, TotalDetails and NetDetails also raise
                            ' it, but the column test ignores them.
                            If IsDBNull(DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value) Then DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value = 0
                            If IsDBNull(DGVINVOICE.CurrentRow.Cells("Price").Value) Then DGVINVOICE.CurrentRow.Cells("Price").Value = 0


                            DGVINVOICE.CurrentRow.Cells("Difference").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value) - Val(DGVINVOICE.CurrentRow.Cells("Quantity").Value), 2)

                            DGVINVOICE.CurrentRow.Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Difference").Value) * Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 4)
                            DGVINVOICE.CurrentRow.Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Difference").Value) * Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 4)

                            SUMTotal()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter moves to the item search when the date is locked, and to the date field otherwise.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If Not DTInvoice.Enabled Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    BtnInventorySearchItems.Focus()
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
    ''' Loads counted items for the inventory IDs in Sql, which is placed as-is inside the IN list,
    ''' and groups them by item, warehouse, unit and batch. The system Quantity comes from the
    ''' GetSum "S" + "I" − "O" expressions. QuantityBouns is the counted quantity converted by
    ''' QuantityFull. Price is the chosen price column divided by the summed QuantityFull. The
    ''' difference and amount columns start at zero for SumPriceQty to fill. A wait form is shown
    ''' during the load, and DBOperation runs whether or not the load succeeds.
    ''' </summary>
    Private Sub FillGridInventoryBarcode(ByVal Sql As String)
        Dim FrmWaite As New Classes.FrmPleaseWait
        FrmWaite.Show()

        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim ItemName As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
            End If
            Dim StrPrice As String = ""
            If CmbPrice.SelectedIndex = 0 Then
                StrPrice = "Sum(UnitSalesPrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                StrPrice = "Sum(UnitPriceCost)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                StrPrice = "Sum(CostPrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                StrPrice = "Sum(UnitMinSalesPrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                StrPrice = "Sum(UnitWholePrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                StrPrice = "Sum(UnitPriceCostOpen)/sum(QuantityFull)"

            End If
            ' An item that has a batch shows as its name, " # ", then the batch number, so rows of
            ' the same item with different batches stay apart.
            Tb.Clear()
            Ad = New SqlDataAdapter("SELECT  0 as InvoiceCode,ItemID, Case When  BatchNo ='' then " & ItemName _
                                    & " else " & ItemName & " +' # '+ BatchNo end  as CmbItemNameD, MDCodeUnit as UnitID , WareHouseID,BatchNo, Round((" & GetSum("S", "P") & ")+(" & GetSum("I", "P") & ")-(" & GetSum("O", "P") & "),2) AS Quantity," _
                                    & "Round(SUM(InventoryQuantity*QuantityFull),2) as QuantityBouns,0.00 As Difference ,1 as QuantityFull,Round(" & StrPrice & ",4)  as Price,0.00 as TotalDetails ,0 as DiscountDetails," _
                                    & " 0.00 as NetDetails,  0 as CostPrice" _
                                    & " FROM View_PageNo" _
                                    & " where BranchID=@BranchID and QuantityFull<>0 and InventoryID in (" & Sql & ")" _
                                    & " GROUP BY BranchID, ItemID," & ItemName & ", WareHouseID,MDCodeUnit,BatchNo", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' Attaches a command builder to the adapter so that Tb's changes can later be written
            ' back through Ad.
            cmd = New SqlCommandBuilder(Ad)

            Tb.Clear()
            Ad.Fill(Tb)
            SumPriceQty()
            DGVINVOICE.DataSource = Tb
            SUMTotal()
            FillData()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        FrmWaite.Close()

    End Sub

    ''' <summary>
    ''' When the price type is a cost-based one (index 1, 2 or 5) and CostHide is False, Price and
    ''' NetDetails are shown as asterisks of the same length. The stored cell values are left
    ''' unchanged.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If Not CostHide Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        End If
    End Sub
End Class
