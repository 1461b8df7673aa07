' Builds the item lines of a stock invoice for either a salesman or an account, then prints it and
' keeps the invoice's copy count. Users type or search for an item, and pressing Enter moves focus
' through the fields. BtnAddItem_Click validates the entry and either appends a new row to Tb or
' hands an existing row to EditInvoice, then recalculates totals. GetQuantity compares the
' requested quantity with the warehouse stock left after what the grid already holds. RbSalesman
' and RbCostCenter switch which party combo is enabled, and BalanceAccount shows the chosen
' party's balance.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Reports
Imports BasicData
Imports Accounting
Imports PointOfSales
Imports Classes
Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the current item entry to the invoice grid, or edits an existing line. A row is edited
    ''' when DeleteROW is set, or when IsValis matches an existing line. Totals are then refreshed
    ''' through SUMTotal and FillData.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItem.Click
        Dim i As Integer = 0

        ' With no item number nothing is validated or added, and focus returns to the item field.
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If

        Try
            '============================================= To Add Serial No For Selling===================================================

            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                ' The serial-number dialog is modal, so it closes before ValidationsData runs. It
                ' opens only when the item's StatusSerialNo lookup returns the string "True".
                Dim FrmcData As New FrmInvoiceSerialNo
                FrmcData.ShowDialog()
            End If
            ' If ValidationsData fails, the grid, the totals and DeleteROW are all left unchanged.
            If ValidationsData() = True Then
                'For Invoice
                If DeleteROW <> "" Then
                    ' A non-empty DeleteROW means a grid row was picked for editing, so the entry
                    ' replaces that row instead of adding a new one.
                    EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then
                    ' An empty result from IsValis leads to a new row. Any other result goes to
                    ' EditInvoice, so a second entry with the same item, unit, warehouse and batch
                    ' does not create a duplicate line.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        Dim DRow As DataRow
                        DRow = Tb.NewRow
                        DRow.Item("ItemID") = CmbItemNo.Text
                        ' A batch is shown inside the display name. For example, item name "Pen"
                        ' with batch "B7" becomes "Pen # B7", and with no batch the name is used
                        ' as it is.
                        If CmbBatchNo.SelectedValue = "" Then
                            DRow.Item("CmbItemNameD") = CmbItemName.Text
                        Else
                            DRow.Item("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        DRow.Item("UnitID") = CmbUnitName.SelectedValue
                        DRow.Item("WarehouseID") = CmbWarehoseName.SelectedValue
                        ' Bonus and discount start at zero, so NetDetails equals TotalDetails for
                        ' a newly added line.
                        DRow.Item("QuantityBouns") = 0
                        DRow.Item("Quantity") = Val(TxtQty.Text)
                        DRow.Item("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        ' The total is built from the raw price, not from the rounded Price. For
                        ' example, with quantity 3 and price 2.12346, Price stores 2.1235, while
                        ' the total is 6.37038 rounded to 6.3704, not 3 × 2.1235 = 6.3705.
                        DRow.Item("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        DRow.Item("DiscountDetails") = 0
                        DRow.Item("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)

                        ' QuantityFull is the divisor that GetQuantity uses to turn warehouse
                        ' stock into the units of this entry.
                        DRow.Item("QuantityFull") = Val(TxtQtyFill.Text)
                        ' Cost price is looked up for this item, unit and branch at the moment the
                        ' row is added, so later price changes do not alter rows already in the
                        ' grid.
                        DRow.Item("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                        DRow.Item("OfferItem") = 0
                        DRow.Item("ProductItem") = 0
                        ' SerialNoR and NotesItemR hold whatever they contain at the moment of
                        ' adding, and that is copied into the row.
                        DRow.Item("SerialNo") = SerialNoR
                        DRow.Item("NotesItem") = NotesItemR
                        DRow.Item("BatchNo") = CmbBatchNo.SelectedValue
                        Tb.Rows.Add(DRow)
                        ' The grid is rebound after each add so that the new row is displayed and
                        ' RowsAdded renumbers the lines.
                        DGVINVOICE.DataSource = Tb

                        '=================================
                        'Clear Text Box For Item 
                        ClearText()
                        '=================================
                        CmbItemNo.Focus()

                        '=================================
                        'Move To Last Row 
                        MoveRow()
                        '=================================
                    Else
                        'Edit Invoice 
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If
                End If

                ' Every successful validation, whether it added a row or edited one, reaches this
                ' point and refreshes totals and entry state.
                CmbItemNo.Focus()
                '=================================
                'Sum Total
                SUMTotal()
                '=================================
                'Fill Data and Clear MathItem
                FillData()
                ' Clearing DeleteROW ends edit mode. Without this step, the next add would again
                ' go to EditInvoice for the same row.
                DeleteROW = ""
                ' The batch controls are hidden again. CmbUnitName_KeyUp shows them only when the
                ' item has more than one batch entry.
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Setting CurrentCell to the first cell of the last row selects that row and scrolls it into
    ''' view, so the line just added is visible.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim Last As Integer = DGVINVOICE.Rows.Count - 1

                DGVINVOICE.CurrentCell = DGVINVOICE(0, Last)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renumbers column S of every grid row from 1 each time rows are added. The placeholder new
    ''' row is skipped, so three real rows get 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim i As Integer
        Try
            i = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the report form with CmbTypeEdit set to index 1 under the same MDI parent. This form
    ''' is hidden, not closed, so its entries stay in memory.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim FrmOInS As New FrmReportOutStocks
        FrmOInS.CmbTypeEdit.SelectedIndex = 1
        FrmOInS.MdiParent = Me.MdiParent
        FrmOInS.Show()
        Me.Hide()
        Exit Sub
    End Sub
    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the saved invoice whose code is in TxtID through a Crystal report, and records one
    ''' more printed copy. BtnPrint is disabled while the report is built.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim MainQuery As String = ""
            Dim DsReportData As New DSReport
            ' The copy counter goes up before the report is built, so the report gets the new copy
            ' number through ObjRpt.CopyNo.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False

            ' Val makes the invoice code numeric, so it needs no quotes. The branch is quoted with
            ' its single quotes doubled; for example, A'1 becomes A''1.
            MainQuery = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & " and BranchID='" & Replace(BranchID, "'", "''") & "' Order By ID"

            Dim ReportPath As String = ""
            ' Only the exact strings "ar-Sa" and "en-Us" select a report file. Any other language
            ' leaves ReportPath empty.
            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath() & "\OutItemsOrIncomingStocks.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath() & "\OutItemsOrIncomingStocksEng.rpt"
            End If
            Dim ObjClsReport As New Reports.ClsReport
            ObjClsReport.SetvaluesForReport(MainQuery, DsReportData, ReportPath, "ViewAllInvoice_InvoiceDetails")
            Dim ObjRpt As New Reports.FrmMainReport
            ObjRpt.CopyNo = Val(LblCopyNo.Text)
            ' The third argument to GetValueHi follows whether TxtTotal is masked with "*": a
            ' masked total passes False, otherwise True.
            If TxtTotal.PasswordChar = "*" Then
                ObjRpt.GetValueHi(2, "", False)
            Else
                ObjRpt.GetValueHi(2, "", True)
            End If
            ObjRpt.Show()
            ' The copy count is stored under the invoice number and branch with type "4", after
            ' the report window has opened.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "4")
            BtnPrint.Enabled = True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns True when the requested quantity must be refused, and False when it may go ahead.
    ''' Both the plain case and an override by an authorised user return False.
    ''' </summary>
    Public Function GetQuantity() As Boolean
        '=================================Get Quantity In warehouse============================================= 
        Dim AtualQty As String = ""
        Dim NetQty As String = "0"
        Dim Validate As Boolean = False


        ' Available stock is the warehouse quantity minus what the grid already holds for this
        ' item, warehouse and batch. For example, 50 in stock with 10 in the grid leaves 40.
        If X = False Then
            AtualQty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
        ElseIf X = True Then
            ' When X is True, the quantity already saved on this invoice is added back so that it
            ' is not counted against itself. For example, 50 − 10 + 8 gives 48.
            AtualQty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)
        End If


        Try
            ' Available stock is divided by QuantityFull and rounded to 2 places; for example, 48
            ' / 12 = 4. If QuantityFull is 0, NetQty stays "0" and any positive quantity is
            ' treated as over stock.
            If Val(TxtQtyFill.Text) = "0" Then
            Else
                NetQty = Math.Round(Val(Val(AtualQty) / Val(TxtQtyFill.Text)), 2)
            End If

            ' Example: with NetQty 4, a quantity of 5 triggers the warning, while a quantity of 4
            ' passes without a message.
            If Val(TxtQty.Text) > Val(NetQty) Then
                Dim p As New ClsPermissions
                ' Users with permission 283 may override: answering Yes (DialogResult value 6)
                ' lets the entry through, and No refuses it.
                If p.HasPermission(PermissionString, 283) Then
                    Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & NetQty, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Msg = 6 Then
                        Validate = False
                    Else
                        Validate = True
                    End If
                Else
                    ' Without permission 283, a quantity over stock is always refused, and the
                    ' message only informs the user.
                    Validate = True
                    MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & NetQty, Clsmain.GetMsg("HeaderRepN"))
                End If
            End If
        Catch ex As Exception

        End Try
        Return Validate
    End Function

    ''' <summary>
    ''' Lets only Enter (13), NUL, Backspace and digits into the invoice number; every other key is
    ''' swallowed.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave
        ' Leaving the field normalises the text to a number, so non-numeric text becomes 0.
        ' Quantity keeps 6 decimals and price keeps 4.
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub
    Private Sub TxtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub

    ''' <summary>
    ''' A single handler serves both quantity and price, so the line preview updates whenever either
    ''' one changes.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged
        Try
            TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 4)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub
    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The Enter key drives a fixed field order across the form. On Error Resume Next lets a failed
    ''' focus call pass silently.
    ''' </summary>
    Private Sub BtnNew_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub


    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' With the date locked, Enter skips it and goes to the price list if that is enabled,
        ' otherwise to the cost center.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter

                    If CmbPrice.Enabled = False Then
                        CmbCostCenter.Focus()
                    Else
                        CmbPrice.Focus()
                    End If
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()

            End Select
        End If
    End Sub

    Private Sub TxtInvoiceNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.TextChanged
    End Sub

    Private Sub CmbPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter skips a disabled cost center and goes straight to the salesman option.
                If CmbCostCenter.Enabled = False Then
                    RbSalesman.Focus()
                Else
                    CmbCostCenter.Focus()
                End If

            Case Else

        End Select
    End Sub

    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Enter moves to the unit once a name is present. The Ctrl key opens the item search, filled
    ''' with the typed name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                    Exit Sub
                Else
                    CmbUnitName.Focus()
                End If

            Case Keys.ControlKey
                If CmbItemName.Text.Trim = "" Then
                Else
                    Dim FrmSearch As New FrmSearchItemsAll
                    FrmSearch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearch.ShowDialog()
                    ' A search can return several chosen rows in table T. Each one is added in
                    ' turn by filling the entry fields and calling BtnAddItem_Click, so every add
                    ' goes through the same validation.
                    Dim Row As Integer = FrmSearch.TbI.Tables("T").Rows.Count
                    '=======================================================
                    If Row > 0 Then
                        For I As Integer = 0 To Row - 1
                            CmbItemNo.Text = FrmSearch.TbI.Tables("T").Rows(I)("ItemIDI").ToString
                            ' CmbItemNo_Leave runs after the item number is set and before unit,
                            ' warehouse and batch are assigned, so those values come from the
                            ' search row.
                            CmbItemNo_Leave(sender, e)

                            CmbUnitName.SelectedValue = FrmSearch.TbI.Tables("T").Rows(I)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FrmSearch.TbI.Tables("T").Rows(I)("WarehouseIDI").ToString
                            CmbBatchNo.Text = FrmSearch.TbI.Tables("T").Rows(I)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmSearch.TbI.Tables("T").Rows(I)("QtyI").ToString())

                            BtnAddItem_Click(sender, e)
                        Next

                    Else
                        ' An empty ItemSearchNo means the dialog closed without a choice, so focus
                        ' returns to the name field.
                        If FrmSearch.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                            Exit Sub
                        End If
                        ' A single pick only fills the entry fields, and the user still confirms
                        ' the quantity and adds the line.
                        CmbItemNo.Text = FrmSearch.ItemSearchNo
                        CmbItemName.Text = FrmSearch.ItemSearchName
                        '=================================
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FrmSearch.WareSearchNo
                        CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                        '=================================
                    End If
                End If
        End Select
    End Sub
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' Enter does not leave the quantity field while the value is zero or negative.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If

        End Select
    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                ' When GetUnitBarcode returns 1, focus moves to the unit without the empty-text
                ' check used otherwise.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                        Exit Sub
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            ' Same search flow as in CmbItemName_KeyUp, but it searches by the typed item number
            ' instead of the name.
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim = "" Then
                Else
                    Dim FrmSearch As New FrmSearchItemsAll
                    FrmSearch.GETITEMSNO("", CmbItemNo.Text)
                    FrmSearch.ShowDialog()
                    Dim Row As Integer = FrmSearch.TbI.Tables("T").Rows.Count
                    '=======================================================
                    If Row > 0 Then
                        For I As Integer = 0 To Row - 1
                            CmbItemNo.Text = FrmSearch.TbI.Tables("T").Rows(I)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmSearch.TbI.Tables("T").Rows(I)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FrmSearch.TbI.Tables("T").Rows(I)("WarehouseIDI").ToString
                            CmbBatchNo.Text = FrmSearch.TbI.Tables("T").Rows(I)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmSearch.TbI.Tables("T").Rows(I)("QtyI").ToString())
                            BtnAddItem_Click(sender, e)
                        Next

                    Else
                        If FrmSearch.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                            Exit Sub
                        End If
                        CmbItemNo.Text = FrmSearch.ItemSearchNo
                        CmbItemName.Text = FrmSearch.ItemSearchName
                        '=================================
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FrmSearch.WareSearchNo
                        CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                        '=================================
                    End If
                End If

        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' With the warehouse locked, the batch picker appears only when its list has more
                ' than one entry. A single entry keeps it hidden and focus goes straight to
                ' quantity.
                If CmbWarehoseName.Enabled = False Then
                    If CmbBatchNo.Items.Count = 1 Then
                        LblBatchNo.Visible = False
                        CmbBatchNo.Visible = False
                        TxtQty.Focus()
                    Else
                        LblBatchNo.Visible = True
                        CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub


    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                CmbItemNo.Focus()
            ' Ctrl opens search mode "26". A returned NOR of "0" means nothing was chosen, and the
            ' current salesman is kept.
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "26"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub

    Private Sub RbSalesman_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbSalesman.CheckedChanged
        TypeSalesman()
    End Sub
    ''' <summary>
    ''' Acts only while BtnSave is enabled, so viewing a record does not unlock controls. Unchecking
    ''' clears the salesman by setting SelectedValue to 0.
    ''' </summary>
    Public Sub TypeSalesman()
        If BtnSave.Enabled = True Then
            If RbSalesman.Checked = True Then
                CmbNameSalesman.Enabled = True
                CmbAccountName.Enabled = False
                BtnBrowseAcc.Enabled = False
                CmbNameSalesman.Focus()
            Else
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the balance of the chosen party for the current branch and financial period, read from
    ''' ViewChartOfAccount. In salesman mode, the account is first found through SalesManInfo.
    ''' </summary>
    Public Function BalanceAccount()
        Try
            Dim AccID As String = ""
            If RbSalesman.Checked = True Then
                AccID = Clsmain.GetEnter4("SalesManInfo", "AccID", "SalesManCode", CmbNameSalesman.SelectedValue)
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccID, "BranchID", BranchID, "FinancialID", FinancialID)))
            Else
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", CmbAccountName.SelectedValue, "BranchID", BranchID, "FinancialID", FinancialID)))
            End If


            ' The label colour comes from GetBalanceAcc called with AccID and PermissionStringAcc.
            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                LblCustomerBalance.ForeColor = Color.White
            Else
                LblCustomerBalance.ForeColor = Color.Navy
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub RbCostCenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbCostCenter.CheckedChanged
        TypeCostCenter()
    End Sub
    ''' <summary>
    ''' Mirrors TypeSalesman for the account side: it enables the account combo and its browse
    ''' button, or disables them and resets SelectedValue to 0.
    ''' </summary>
    Public Sub TypeCostCenter()

        If BtnSave.Enabled = True Then
            If RbCostCenter.Checked = True Then
                CmbAccountName.Enabled = True
                CmbNameSalesman.Enabled = False
                BtnBrowseAcc.Enabled = True
                CmbAccountName.Focus()


            Else
                CmbAccountName.Enabled = False
                BtnBrowseAcc.Enabled = False
                CmbAccountName.SelectedValue = 0
            End If
        End If
    End Sub

    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        PriceType()
    End Sub
    ''' <summary>
    ''' Ctrl opens search mode "1" for cost centers, the same mode that BtnBrowse_Click uses.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                RbSalesman.Focus()
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            ' Ctrl opens search mode "2" for accounts. Unlike BtnBrowseAcc_Click, this path does
            ' not refresh the balance.
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "2"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbAccountName.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountName.SelectedIndexChanged
    End Sub
    Private Sub RbSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbSalesman.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim i As New FrmSearchData
        i.Frm = "1"
        i.ShowDialog()
        If i.NOR <> "0" Then
            CmbCostCenter.SelectedValue = i.NOR
        End If
        CmbCostCenter.Focus()
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Picks an account through search mode "2", then refreshes the balance even when the dialog
    ''' returns "0".
    ''' </summary>
    Private Sub BtnBrowseAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseAcc.Click
        Dim i As New FrmSearchData
        i.Frm = "2"
        i.ShowDialog()
        If i.NOR <> "0" Then
            CmbAccountName.SelectedValue = i.NOR
        End If
        CmbAccountName.Focus()
        BalanceAccount()
    End Sub

    Private Sub CmbPrice_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectionChangeCommitted

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's pick, so the balance updates then. Values
    ''' set in code, such as those from the Ctrl search, do not trigger it.
    ''' </summary>
    Private Sub CmbNameSalesman_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectionChangeCommitted
        BalanceAccount()
    End Sub

    Private Sub CmbAccountName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAccountName.SelectionChangeCommitted
        BalanceAccount()
    End Sub
End Class
