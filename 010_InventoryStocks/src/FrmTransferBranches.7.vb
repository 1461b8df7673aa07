' Handles part of the branch-to-branch stock transfer form: opening linked documents, starting and
' cancelling an edit, and validating both the document header and each item line before it enters
' the DGVINVOICE grid. Validations checks the header against the grid's rows, branch/warehouse
' choices, the financial year and the database. ValidationsData checks one line, starting with
' ClsItem.GetItemsUintPrice, whose results every later check reads. When the order type is 3, it
' calls CheckQty, which combines GetDeliveryQty and SumQty. Grid scans depend on shared form state
' such as DeleteROW, the index of the row being replaced.
Imports Classes.ClsMain
Imports System.Data.SqlClient
Imports Classes
Imports BasicData

Imports Accounting
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BasicData.ClsCurrency
Imports PointOfSales
Imports System.Threading.Thread
Imports BasicData.clsEnablePrev

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Opens the linked journal entry, passing this label's number as DocNoR. Nothing happens when
    ''' the label shows "0" or the user lacks the permission.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As System.Object, e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim FrmMovementsEntry As New Accounting.FrmMovementsEntry

                FrmMovementsEntry.DocNoR = LblGaidNo.Text
                FrmMovementsEntry.MdiParent = Me.MdiParent
                FrmMovementsEntry.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the user activity report for this document number, with form type 27, when a user
    ''' number is shown and the permission is held.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As System.Object, e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim FrmReportOfAllTransUser As New BasicData.FrmReportOfAllTransUser
                FrmReportOfAllTransUser.FrmTypeID = 27
                FrmReportOfAllTransUser.FrmInINo = TxtInvoiceNo.Text
                FrmReportOfAllTransUser.MdiParent = Me.MdiParent
                FrmReportOfAllTransUser.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starting an edit needs a loaded document number. Without the edit permission, the PIN dialog
    ''' must return a nonzero P, or the edit is abandoned.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        ElseIf Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim FrmConfimPasswordPIN As New Classes.FrmConfimPasswordPIN
            FrmConfimPasswordPIN.ShowDialog()
            If FrmConfimPasswordPIN.P = 0 Then Exit Sub
        End If

        ' BTNUNDORECORD sets X back to False, so X marks that an edit is under way.
        X = True
        Call BtnEnableFalse()
        Me.CmbItemNo.Focus()
        ' TypePr holds a price-type index, and "-1" means none was stored. Any other value is
        ' converted implicitly to the combo's SelectedIndex.
        If TypePr <> "-1" Then
            CmbPrice.SelectedIndex = TypePr
        End If
        ' Records the date, total and grid row count as they were when the edit began, before the
        ' user changes anything.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtTotal.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub

    ''' <summary>
    ''' Returns False as soon as any two grid rows have different WarehouseID values. Exit For only
    ''' leaves the inner loop, but W stays False. An empty grid, or an exception while comparing,
    ''' leaves the True result.
    ''' </summary>
    Function GetMultWareHouse() As Boolean
        Dim W As Boolean = True
        Try
            For Each I As DataGridViewRow In DGVINVOICE.Rows
                For Each Y As DataGridViewRow In DGVINVOICE.Rows
                    If I.Cells("WarehouseID").Value <> Y.Cells("WarehouseID").Value Then
                        W = False
                        Exit For
                    End If
                Next
            Next


        Catch ex As Exception

        End Try
        Return W
    End Function

    ''' <summary>
    ''' Returns False when WareID matches the warehouse of any grid row, and True otherwise.
    ''' Validations uses it to reject a target warehouse that is also a source.
    ''' </summary>
    Function GetWareHouseT(WareID As String) As Boolean
        Dim W As Boolean = True

        Try

            For Each I As DataGridViewRow In DGVINVOICE.Rows
                If WareID = I.Cells("WarehouseID").Value Then
                    W = False
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
        Return W
    End Function

    ''' <summary>
    ''' The result starts as True, and each failing check shows its message, moves focus and exits
    ''' with False. The checks run in order, so only the first failure is reported.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True

        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
            Exit Function
        End If

        If CmbWarehouseTo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("WarehousteTo"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehouseTo.Focus() : Validations = False
            Exit Function

        ElseIf CmbBranchTo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("BranchTo"), Clsmain.GetMsg("HeaderRepN")) : CmbBranchTo.Focus()
            Validations = False
            Exit Function
        ElseIf BranchID = CmbBranchTo.SelectedValue Then
            If Not GetWareHouseT(CmbWarehouseTo.SelectedValue) Then
                MessageBox.Show(Clsmain.GetMsg("NotWarehouseTransfer"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If
        End If

        If Not GetMultWareHouse() Then
            MessageBox.Show(Clsmain.GetMsg("WarehouseMult"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Validations = False
            Exit Function
        End If

        ' Fails when either Clsmain.GetAccountPost(9) or the target branch's BWAccID lookup
        ' returns "0".
        If Clsmain.GetAccountPost(9) = "0" Or Clsmain.GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", CmbBranchTo.SelectedValue, "BWType", 0) = "0" Then
            Validations = False
            MessageBox.Show(Clsmain.GetMsg("InventoryAccInOutN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Function
        End If


        If IsDate(DTInvoice.Text) = False Then DTInvoice.Focus() : Validations = False : Exit Function
        ' The date must lie between the beginning and ending dates of the current financial year,
        ' as read from FinancialYear.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' The number is only checked for duplicates while it is editable. A count other than "0"
        ' among documents with FrmValue 5 for this branch and year means it is already taken.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 5, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If

        End If


        ' Without permission 271, the document must reference an order number, so Val of the order
        ' field must be nonzero.
        If ClsPer.HasPermission(PermissionString, 271) = False Then
            If Val(TxtTypeOrderNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("OrdrNotTransfer"), Clsmain.GetMsg("HeaderRepN"))
                CmbType.Focus()
                Validations = False
                Exit Function
            End If
        End If

        ' SelectCostCenterID is compared as the string "True". When it is set, the cost center
        ' combo must not be left at "0".
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Validations = False
            Exit Function
        Else

        End If

    End Function


    Private Sub BtnEdit_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdit.Click
        Call BTNEDITRECORD()
    End Sub

    Private Sub BTNUNDORECORD()

        Dim UndoRecord As String
        UndoRecord = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If UndoRecord = 6 Then
            X = False
            BTNENABLEDTRUE()
            CLEARDATA()
            LoadDispayInvoices()
            Call BTNLASTRECORD()
        Else
        End If

    End Sub
    Private Sub BtnUndo_Click(sender As System.Object, e As System.EventArgs) Handles BtnUndo.Click

        Call BTNUNDORECORD()

    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Sub ClearText()
        ' Clears the line-entry fields and the serial and notes buffers so the next item starts
        ' empty.
        CmbItemNo.Text = "" : CmbItemName.Text = "" : TxtQty.Text = ""
        TxtPrice.Text = "" : TxtNetItems.Text = ""
        SerialNoR = "" : NotesItemR = ""
    End Sub
    ''' <summary>
    ''' Copies each row's stored UnitID and WarehouseID into the combo columns, so the grid shows
    ''' them through the combo cells. The uncommitted new row is skipped.
    ''' </summary>
    Private Sub FillData()

        For Each I As DataGridViewRow In DGVINVOICE.Rows
            If I.IsNewRow = False Then
                I.Cells("CmbUnitD").Value = I.Cells("UnitID").Value
                I.Cells("CmbWare").Value = I.Cells("WarehouseID").Value

            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the index, as a string, of the first row matching item, unit, warehouse, batch and
    ''' price. Prices are compared through Val, so "5" and "5.00" match. Returns "" when there is no
    ''' match or a comparison throws.
    ''' </summary>
    Function IsValis(i As String, i1 As String, i2 As String, i3 As String, Price As String) As String
        Try

            IsValis = ""
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = i _
                    And Row.Cells("UnitID").Value = i1 _
                    And Row.Cells("WareHouseID").Value = i2 _
                 And Row.Cells("BatchNo").Value = i3 _
                And Val(Row.Cells("Price").Value) = Val(Price) Then
                    IsValis = Row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the index of the first row whose warehouse differs from i, or "" when every row uses
    ''' i or the grid is empty.
    ''' </summary>
    Function IsValisWare(i As String) As String
        Try

            IsValisWare = ""
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("WareHouseID").Value <> i Then
                    IsValisWare = Row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Sums the base-unit quantity, Quantity × QuantityFull, over rows with the same item,
    ''' warehouse and batch. It skips the row whose index equals DeleteROW, so a line being replaced
    ''' is not counted twice. Rows of 2×12 and 3×1 give 27.
    ''' </summary>
    Function SumQty(i As String, i1 As String, i2 As String)
        Try
            SumQty = 0

            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> Row.Cells("ItemID").RowIndex.ToString Then

                    If (Row.Cells("ItemID").Value = i _
                      And Row.Cells("WareHouseID").Value = i1 _
                        And Row.Cells("BatchNo").Value = i2) Then

                        SumQty = Val(Row.Cells("Quantity").Value) * Val(Row.Cells("QuantityFull").Value) + Val(SumQty)
                    End If

                End If
            Next

        Catch ex As Exception
        End Try
    End Function

    Function ValidationsData() As Boolean
        ' Loads the item's code, status, cost, salesman price and type into ClsItem. Every check
        ' below reads these fields, so this call must come first. The code is written back so a
        ' partial entry becomes the resolved code.
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0, "3")
        CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True

        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        ElseIf ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus() : ValidationsData = False
            Exit Function
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False

            Exit Function
        ElseIf Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        ElseIf Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        ElseIf Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        ElseIf Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
            Exit Function

        ElseIf DeleteROW = "" Then
            If (Not IsValisWare(CmbWarehoseName.SelectedValue) = "") Then
                MessageBox.Show(Clsmain.GetMsg("WarehouseMult"), Clsmain.GetMsg("HeaderRepN"))

                Me.CmbWarehoseName.Focus()
                ValidationsData = False
                Exit Function
            End If
        End If

        ' Compares the unit net price with cost, both rounded to 2 places. For example, a net of
        ' 100 for a quantity of 4 gives 25, which is below a cost of 26. With permission 287 the
        ' user may confirm and continue. Otherwise the line is rejected.
        If Math.Round(Val(TxtNetItems.Text) / Val(TxtQty.Text), 2) < Math.Round(Val(ClsItem.ItemCostPrice), 2) Then
            If ClsPer.HasPermission(PermissionString, 287) Then
                Dim result As String = MessageBox.Show(Clsmain.GetMsg("EnterCostN") + vbNewLine + Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = vbYes Then
                Else
                    ValidationsData = False
                    Exit Function
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("EnterCostN"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus() : ValidationsData = False : Exit Function
            End If
        End If
        ' When price type index 2 is selected and the price combo is locked, the minimum-price
        ' check is skipped by jumping to label 1000.
        If CmbPrice.SelectedIndex = 2 And CmbPrice.Enabled = False Then
            GoTo 1000
        ElseIf Math.Round(Val(TxtPrice.Text), 2) < Math.Round(Val(ClsItem.ItemSalesmanPrice), 2) Then
            If ClsPer.HasPermission(PermissionString, 631) Then
                Dim result As String = MessageBox.Show(Clsmain.GetMsg("MinPrice") + vbNewLine + Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = vbYes Then
                    GoTo 1000
                Else
                    ' If the user refuses a price below the salesman price, the price is reset to
                    ' that minimum, rounded to 4 places, and the line is rejected.
                    TxtPrice.Text = Math.Round(Val(ClsItem.ItemSalesmanPrice), 4)
                    ValidationsData = False
                    Exit Function
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus() : ValidationsData = False : Exit Function
            End If
        End If
1000:

        If ClsPer.HasPermission(PermissionString, 271) = False Then
            If Val(TxtTypeOrderNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("OrdrNotTransfer"), Clsmain.GetMsg("HeaderRepN"))
                CmbType.Focus()
                ValidationsData = False
                Exit Function
            End If
        End If

        ' For order type 3, CheckQty caps the quantity at what remains open on the order. A True
        ' result means the quantity was reduced and the line is rejected.
        If Val(TxtTypeOrderNo.Text) = 3 Then
            If CheckQty() Then
                TxtQty.Focus() : ValidationsData = False
                Exit Function
            End If
        End If

        ' Stock availability through GetQuantity is only checked for item types other than 1 and
        ' 6. A True result rejects the line.
        If ClsItem.ItemType <> 1 And ClsItem.ItemType <> 6 Then
            If GetQuantity() Then
                ValidationsData = False
                TxtQty.Focus()
            Else
            End If
        Else


        End If


    End Function
    ''' <summary>
    ''' Returns True when the entered quantity exceeds what is still open, and replaces it with the
    ''' allowed amount. Any exception leaves the result False.
    ''' </summary>
    Function CheckQty() As Boolean
        Try
            CheckQty = False
            Dim QtyR As String
            Dim SelectUnit As String = ""
            Dim [GetType] As String = "0"


            ' Open base-unit quantity is the order quantity from GetQuantityReturn, minus what
            ' other transfers already delivered (GetDeliveryQty), minus this item's base units
            ' already in the grid (SumQty).
            QtyR = Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehouseTo.SelectedValue, CmbBranchTo.SelectedValue, TxtTypeOrderNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue) - GetDeliveryQty() - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))

            ' Converts base units to the selected unit by dividing by TxtQtyFill. For example, 50
            ' ÷ 12 gives 4.17, so an entry of 5 is cut to 4.17. When the fill factor is zero, the
            ' limit stays "0".
            If Val(TxtQtyFill.Text) <> "0" Then
                [GetType] = Math.Round(Val(Val(QtyR) / Val(TxtQtyFill.Text)), 2)
            Else

            End If
            If Val(TxtQty.Text) > Val([GetType]) Then
                MessageBox.Show(Clsmain.GetMsg("QrtChekSalesDel") + vbNewLine + Clsmain.GetMsg("AtualQtyNDel") + [GetType], Clsmain.GetMsg("HeaderRepN")) : TxtQty.Text = [GetType]
                CheckQty = True
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the base-unit quantity already delivered against the order by other documents. It
    ''' reads only the first row of the query.
    ''' </summary>
    Public Function GetDeliveryQty()
        Dim lbl As String

        ' The correlated subquery sums Quantity × QuantityFull over invoices with FrmValue 5 and
        ' TypeReturn 3 for the same item, unit and batch in this branch that reference the order.
        ' ISNULL turns no deliveries into 0. Excluding @InvoiceCode keeps the document being
        ' edited from counting itself.
        lbl = "isnull((select  Sum(Quantity*QuantityFull) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID " & _
          " and BatchNo=AllInvoicesDetails.BatchNo and BranchID=@BranchID and OrderPurchase=@OrderNo and FrmValue=5 and TypeReturn=3 " & _
                    "and InvoiceCode<>@InvoiceCode),0)"
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Dim sqlcom As New SqlCommand
        sqlcom.Connection = Conn
        Conn.Open()

        ' The outer query takes this item's lines on the order with FrmValue 9 that belongs to the
        ' target branch. Each returned line carries the same subquery total, so reading one row is
        ' enough.
        sqlcom.CommandText = "Select " & lbl & " as Quantity from AllInvoicesDetails where ItemID = @ItemID And UnitID=@UnitID And  WareHouseID = @WareHouseID And BatchNo=@BatchNo " & _
            " And InvoiceCode in (Select InvoiceCode from AllInvoices where  BranchID= @BranchTo And InvoiceID =@OrderNo And FrmValue=9)"
        sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
        sqlcom.Parameters.AddWithValue("@OrderNo", TxtTypeOrderNo.Text)
        sqlcom.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        sqlcom.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
        sqlcom.Parameters.AddWithValue("@UnitID", CmbUnitName.SelectedValue)
        sqlcom.Parameters.AddWithValue("@WareHouseID", CmbWarehoseName.SelectedValue)
        ' Appending "" turns a Nothing batch value into an empty string before it becomes a
        ' parameter.
        sqlcom.Parameters.AddWithValue("@BatchNo", CmbBatchNo.SelectedValue & "")
        sqlcom.Parameters.AddWithValue("@BranchTo", CmbBranchTo.SelectedValue)

        Dim sqlRead As SqlDataReader = sqlcom.ExecuteReader()

        ' When the order has no matching line, no row is read and the function's return value
        ' stays unset.
        If sqlRead.Read() Then

            GetDeliveryQty = Val(sqlRead.Item(0))

        End If

        sqlRead.Close()
        Conn.Close()


    End Function

    ''' <summary>
    ''' Locks the source warehouse combo once the grid holds rows, so later lines cannot switch
    ''' warehouse. It unlocks the combo when the grid is empty.
    ''' </summary>
    Public Sub WareEnable()

        If DGVINVOICE.Rows.Count > 0 Then
            CmbWarehoseName.Enabled = False
        Else
            CmbWarehoseName.Enabled = True
        End If

    End Sub
End Class
