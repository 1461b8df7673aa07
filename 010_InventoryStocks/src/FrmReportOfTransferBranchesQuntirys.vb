' Builds a report of quantities moved between branches and warehouses. Each row shows a
' transferred quantity, the quantity returned against that transfer, and the net of the two. On
' load, the filter combo boxes are filled and then the warehouse lists are filled from the chosen
' branches. FillGridSearch turns the filters into one grouped SQL query and fills the shared
' dataset Tb. SumQty then derives NetQuantity, rows are dropped by the balance choice, and
' ADDTotal appends a separator row and a totals row. BTNPRINTED hands the same Tb to the report
' viewer, so a printout always matches the last search shown.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmReportOfTransferBranchesQuntirys
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single report table "ViewAllInvoice_InvoiceDetailsBranches". FillGridSearch,
    ''' SumQty, SumTotal, ADDTotal and BTNPRINTED all read or change it, so each search refills this
    ''' one table in place.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfTransferBranchesQuntirys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DUOrder index 0 sorts by invoice number. CmbQtyBalance index 3 makes the first report
        ' hide rows whose net quantity is zero.
        DUOrder.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 3
        DTFrom.Text = Clsmain.GetSetting("D")

        ' Must run before the two calls below, because WarehouseFrom and WarehouseTo read the
        ' branch values that this sets.
        FillComboBoxes()

        ' SelectionChangeCommitted fires only on a user's choice, not when SelectedValue is set in
        ' code. These handlers are called directly so the warehouse lists are filled on first
        ' load.
        CmbBranchFrom_SelectionChangeCommitted(sender, e)
        CmbBranchTo_SelectionChangeCommitted(sender, e)
    End Sub

    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item numbers are typed with the English layout whatever the interface language is. A
            ' failure to switch layout is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' The item name box follows the interface language, because names are matched against
        ' ItemName or ItemNameEng depending on it.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        ' Pressing Ctrl opens the search dialog, which runs modally. The chosen number and name
        ' are copied back into both item boxes, so they stay paired.
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Same lookup as CmbItemNo_KeyUp, so either item box can start the search.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                ' A returned NOR of "0" means nothing was picked, and the current selection is
                ' kept.
                If Frm.NOR <> "0" Then CmbGroups.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbClass.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbCompany.SelectedValue = Frm.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Despite its name, this handles KeyUp on the order combo DUOrder. It sets the combo's
    ''' SelectedValue from the search dialog, in the same way as the other lookups.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles DUOrder.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "15"
                Frm.ShowDialog()

                If Frm.NOR <> "0" Then DUOrder.SelectedValue = Frm.NOR
        End Select

    End Sub
    ''' <summary>
    ''' Fills every filter combo box. A SelectedValue of 0 is treated as "no filter" by
    ''' FillGridSearch. The destination branch starts at the session's BranchID, and the other
    ''' combos start at 0.
    ''' </summary>
    Sub FillComboBoxes()

        Dim Tb4 As New DataSet, Qr As String
        Qr = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchFrom, Tb4, Qr, "1")
        CmbBranchFrom.SelectedValue = 0

        Clsmain.filldataset(CmbBranchTo, Tb4, Qr, "1")
        CmbBranchTo.SelectedValue = BranchID


        Qr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb4, Qr, "1")
        CmbGroups.SelectedValue = 0

        Qr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb4, Qr, "1")
        CmbClass.SelectedValue = 0

        Qr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb4, Qr, "1")
        CmbCompany.SelectedValue = 0

        ' Only cost centers that belong to the current session branch are offered.
        Qr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb4, Qr, "1")
        CmbCostCenter.SelectedValue = 0

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

    End Sub
    Sub WarehouseFrom()
        Dim Tb9 As New DataSet, Qr As String
        ' A source branch of 0 lists the warehouses of all branches. Any other value limits the
        ' list to that branch. The selection is then reset to 0, meaning any warehouse.
        If CmbBranchFrom.SelectedValue = 0 Then
            Qr = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted"
        Else
            Qr = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & CmbBranchFrom.SelectedValue & ""
        End If

        Clsmain.filldataset(CmbWarehouseFrom, Tb9, Qr, "1")
        CmbWarehouseFrom.SelectedValue = 0
    End Sub

    Sub WarehouseTo()
        Dim Tb9 As New DataSet, Qr As String
        If CmbBranchTo.SelectedValue = 0 Then
            Qr = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted"
        Else
            Qr = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & CmbBranchTo.SelectedValue & ""
        End If
        Clsmain.filldataset(CmbWarehouseTo, Tb9, Qr, "1")

        ' When the session has a warehouse set in WarehousePosID, the destination warehouse is
        ' fixed to it. The destination branch and warehouse boxes are both locked, so the report
        ' cannot be widened past that warehouse.
        If WarehousePosID <> "0" Then
            CmbWarehouseTo.SelectedValue = WarehousePosID
            CmbWarehouseTo.Enabled = False
            CmbBranchTo.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim Clspermission As New Classes.ClsPermissions()
        ' Permission codes 230 and 231 control the Show and Print buttons. ProcessCmdKey checks
        ' the same Enabled flags, so the F7 and F4 shortcuts obey these rights too.
        Me.BtnShow.Enabled = Clspermission.HasPermission(PermissionString, 230)
        Me.BtnPrint.Enabled = Clspermission.HasPermission(PermissionString, 231)
    End Sub

    Public Function GetTypeAddjR(Addj As String)

        adjuR = Addj

    End Function
    ''' <summary>
    ''' Sums the named column over the report table and rounds it to 2 places. Compute skips DBNull,
    ''' so the separator row adds nothing. On an empty table the sum is DBNull, its text is empty,
    ''' and Val returns 0.
    ''' </summary>
    Function SumTotal(T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    ''' <summary>
    ''' Appends two rows after the data: a "========" separator, then a totals row. The totals row
    ''' holds the sums of NetQuantity, QuantityT and QuantityR. The rows are added after filtering,
    ''' so the totals cover only the rows still shown.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim r As DataRow = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").NewRow
            r.Item("BranchNameTo") = "========"
            r.Item("DateGr") = "========"
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Add(r)

            ' For example, kept rows with QuantityT 10 and 5 and QuantityR 3 and 0 give totals of
            ' 15 and 3, with a NetQuantity total of 12.
            r = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").NewRow
            r.Item("BranchNameTo") = Clsmain.GetMsg("TotalN")
            r.Item("NetQuantity") = SumTotal("NetQuantity")
            r.Item("QuantityT") = SumTotal("QuantityT")
            r.Item("QuantityR") = SumTotal("QuantityR")
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Add(r)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the report query, fills Tb, derives the net quantities, filters by balance, binds the
    ''' grid, then adds the totals. The wait form is shown and DoEvents lets it paint before the
    ''' query blocks. It is closed after the Try block, even when the search fails.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim ww As New FrmPleaseWait
        ww.Show()
        Application.DoEvents()

        Try

            Dim Qr As String = ""
            Dim QrF As String = ""
            Dim QrO As String = ""
            ' Both invoice numbers give a range, and only From gives an exact match. If only To is
            ' filled, no number filter is applied.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Qr = "And InvoiceID  BETWEEN @FromNo AND @ToNo "
            ElseIf TxtFromNo.Text <> "" Then
                Qr = "And InvoiceID  =@FromNo "
            End If
            ' An empty masked date box trims to "/  /". The date range is added only when both
            ' dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Qr = Qr & "And DateGr  BETWEEN @DateFrom AND @DateTo "
            End If
            ' The query is limited to FrmValue 5 rows. The return subquery below counts FrmValue 6
            ' rows.
            Qr = Qr & "  And FrmValue=5"
            If CmbBranchFrom.SelectedValue = "0" Then
            Else
                Qr = Qr & "  And BranchID=" & CmbBranchFrom.SelectedValue & ""
            End If
            If CmbBranchTo.SelectedValue = "0" Then
            Else
                ' The destination branch filter is applied to the QutationID column. The
                ' destination warehouse filter below is applied to PayType, the same column used
                ' for the second name in BranchNameTo.
                Qr = Qr & "  And QutationID=" & CmbBranchTo.SelectedValue & ""
            End If

            If CmbWarehouseFrom.SelectedValue = "0" Then
            Else
                Qr = Qr & "  And WarehouseID=" & CmbWarehouseFrom.SelectedValue & ""
            End If
            If CmbWarehouseTo.SelectedValue = "0" Then
            Else
                Qr = Qr & "  And PayType=" & CmbWarehouseTo.SelectedValue & ""
            End If

            If CmbItemNo.Text.Trim <> "" Then
                Qr = Qr & " And ItemID = @ItemNo "
            End If

            ' The string returned by LoadTreeGroup is placed inside an IN list. Group, company and
            ' class conditions go into QrF, which later becomes a subquery on Items.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim Lroo As String = ""
                Dim AA As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, Lroo, 2)
                QrF = QrF & " And MDCodeGroup  in (" & AA & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim Lroo As String = ""
                Dim AA As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, Lroo, 6)
                QrF = QrF & " And MDCodeGroup1  in (" & AA & ") "
            End If

            If CmbItemName.Text.Trim <> "" Then
                Qr = Qr & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Lroo As String = ""
                Dim AA As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, Lroo)
                Dim NN As String = " And CostCenterID  in (" & AA & ") "
                Qr = Qr & NN
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                QrF = QrF & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' Item attribute filters are applied through ItemID membership, and only when at least
            ' one of them was set. ID<>0 gives the appended "And" clauses a condition to follow.
            If QrF <> "" Then
                Qr = Qr & " And ItemID In (Select ItemID from Items where ID<>0 " & QrF & ")"
            End If
            Dim NameBa As String = ""
            Dim NameIt As String = ""
            Dim NameUn As String = ""
            ' Chooses whether branch, item and unit names come from the Arabic or the English
            ' columns. Any other language leaves these empty, which breaks the query text, and the
            ' error is swallowed by the Catch.
            If currentLanguage = "ar-Sa" Then
                NameBa = "BWBrWaName"
                NameIt = "ItemName"
                NameUn = "MName"
            ElseIf currentLanguage = "en-Us" Then
                NameBa = "BWBrWaNameEng"
                NameIt = "ItemNameEng"
                NameUn = "MNameEng"
            End If

            ' DUOrder index: 0 is invoice number, 1 is date, 2 is item number, and 3 is item name
            ' in the current language. Any other index leaves the result unsorted.
            If DUOrder.SelectedIndex = 0 Then
                QrO = QrO & " Order by Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 1 Then
                QrO = QrO & " Order by DateGr"
            ElseIf DUOrder.SelectedIndex = 2 Then
                QrO = QrO & " Order by ItemID "
            ElseIf DUOrder.SelectedIndex = 3 Then
                If currentLanguage = "ar-Sa" Then
                    QrO = QrO & " Order by ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    QrO = QrO & " Order by ItemNameEng"
                End If
            End If


            ' Correlated subquery for the returned quantity. It sums FrmValue 6 quantities for the
            ' same item, unit and financial year. The return's QutationID must equal the
            ' transfer's BranchID, and its ReturnInvoiceID must equal the transfer's InvoiceID.
            ' ISNULL turns "no returns" into 0.
            Dim AddjR As String = "isnull((Select sum(Quantity) from  ViewAllInvoice_InvoiceDetails " _
                       & " where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID " _
                       & " and  FinancialID=AllInvoices.FinancialID and QutationID=AllInvoices.BranchID and ReturnInvoiceID=AllInvoices.InvoiceID and FrmValue=6),0)"


            ' Groups detail lines by invoice, item, unit and warehouse, so QuantityT is the total
            ' moved per item and unit on each transfer. InvoiceID is shown as the branch code, a
            ' hyphen, then the invoice number. NetQuantity is selected as 0.00 only so the column
            ' exists; SumQty fills it in.
            Ad = New SqlDataAdapter("SELECT dbo.AllInvoices.InvoiceCode, CAST(BranchsAndWarehouse_2.BwCodeID AS Nvarchar) + N'-' + CAST(dbo.AllInvoices.InvoiceID AS Nvarchar) As InvoiceID, dbo.AllInvoices.DateGr, dbo.AllInvoicesDetails.ItemID,((Select " & NameBa & " from BranchsAndWarehouse where BranchsAndWarehouse.BWCode=AllInvoicesDetails.WarehouseID)+ '-'
 +(Select " & NameBa & " from BranchsAndWarehouse where BranchsAndWarehouse.BWCode=AllInvoices.PayType)) as BranchNameTo,(Select " & NameIt & " from  Items where Items.ItemID=AllInvoicesDetails.ItemID) as ItemName,(Select " & NameUn & " from  MainData where MainData.MDCode=AllInvoicesDetails.UnitID) as Unit, SUM(dbo.AllInvoicesDetails.Quantity) AS QuantityT," & AddjR & " as QuantityR ,0.00 as NetQuantity" _
                & " FROM   dbo.AllInvoices  INNER JOIN dbo.AllInvoicesDetails ON dbo.AllInvoices.InvoiceCode = dbo.AllInvoicesDetails.InvoiceCode INNER JOIN dbo.BranchsAndWarehouse AS BranchsAndWarehouse_2 ON dbo.AllInvoices.BranchID = BranchsAndWarehouse_2.BWCode" _
                & " Where  FinancialID=" & FinancialID & " " & Qr & " GROUP BY dbo.AllInvoices.InvoiceCode, dbo.AllInvoices.InvoiceID, dbo.AllInvoices.DateGr, dbo.AllInvoicesDetails.ItemID, dbo.AllInvoices.BranchID, dbo.AllInvoices.FinancialID," _
                & " dbo.AllInvoices.ReturnInvoiceID, dbo.AllInvoicesDetails.UnitID, dbo.AllInvoicesDetails.WarehouseID,dbo.AllInvoices.CustomerName,dbo.AllInvoices.PrCuID,dbo.AllInvoices.PayType," _
                & " BranchsAndWarehouse_2.BwCodeID, BranchsAndWarehouse_2.BWBrWaName, BranchsAndWarehouse_2.BWBrWaNameEng " & QrO & "", SqlConstring)
            ' Every parameter is added whether or not its clause was appended. This lets each
            ' optional clause above just refer to the parameter by name.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            ' Clearing first makes Fill replace the previous result, including the separator and
            ' totals rows from the last run, instead of adding to it.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice_InvoiceDetailsBranches")

            ' NetQuantity must be computed before the balance filter below, because the filter
            ' tests it.
            SumQty()

            ' Index 1 keeps rows with a positive net, index 2 keeps negative ones, index 3 keeps
            ' non-zero ones, and index 0 keeps all rows. Delete only marks a filled row as
            ' deleted, so row indexes stay valid during the loop. AcceptChanges then removes the
            ' marked rows together.
            If CmbQtyBalance.SelectedIndex = 1 Then
                For r = 0 To Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Count - 1
                    If Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r)("NetQuantity") > 0 Then Continue For
                    Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r).BeginEdit()
                    Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r).Delete()
                Next
                Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                For r = 0 To Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Count - 1
                    If Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r)("NetQuantity") < 0 Then Continue For
                    Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r).BeginEdit()
                    Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r).Delete()
                Next
                Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").AcceptChanges()
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                For r = 0 To Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Count - 1
                    If Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r)("NetQuantity") <> 0 Then Continue For
                    Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r).BeginEdit()
                    Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r).Delete()
                Next
                Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").AcceptChanges()
            End If


            ' Binding happens before ADDTotal. The two rows it adds therefore show up at the
            ' bottom of the grid and raise RowsAdded, which renumbers the rows.
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches")
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        ww.Close()

    End Sub
    ''' <summary>
    ''' Moves the current cell to the last grid row, normally the totals row, so the grid scrolls to
    ''' show it.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' NetQuantity is the transferred quantity minus the returned quantity, rounded to 2 places.
    ''' For example, QuantityT 12.5 and QuantityR 2.25 give 10.25.
    ''' </summary>
    Sub SumQty()
        For r = 0 To Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows.Count - 1
            Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r)("NetQuantity") = Math.Round((Val(Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r)("QuantityT")) - Val(Tb.Tables("ViewAllInvoice_InvoiceDetailsBranches").Rows(r)("QuantityR"))), 2)

        Next

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F4 act only when their buttons are enabled, and Escape closes the form. The function
    ''' returns the default False, so every key is still passed on for normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then FillGridSearch() Else Exit Function
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then CmbCostCenter.SelectedValue = Frm.NOR
        End Select
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Picks the Arabic or English report file and a header that includes the date range. It then
    ''' passes the current Tb, with its filtered rows and total rows, to the report viewer.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            Dim ReportHeaderT As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\ReportTransferBranchesQty.rpt"
                ReportHeaderT = " تقرير كميات التحويلات والاستلامات الفروع من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\ReportTransferBranchesQtyEng.rpt"
                ReportHeaderT = "Report Of Quantities Of Transfers & Receive Branches From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Obj As New Reports.ClsReport
            Obj.SetvaluesForReport("", Tb, Rpath, "ViewAllInvoice_InvoiceDetailsBranches")
            Dim frmn As New Reports.FrmMainReport
            frmn.GetValue(2, ReportHeaderT, "", "", "")
            frmn.Show()
        Catch ex As Exception

        End Try

    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Only digits, Enter (13), Backspace (8) and code 0 are accepted. Any other key is marked
        ' handled, so it never reaches the box, and the invoice number parameters stay numeric.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' The net cell is pink when more was transferred than returned, yellow when returns
            ' are larger, and white at zero. The Try discards any failure from the comparison,
            ' such as on the separator row, whose net is empty.
            If DGVINVOICE.Rows(e.RowIndex).Cells("NetQuantity").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("NetQuantity").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("NetQuantity").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("NetQuantity").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            Else
                DGVINVOICE(DGVINVOICE.Columns("NetQuantity").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.White
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 each time rows are added, stopping at the "========" separator.
    ''' The separator and totals rows therefore get no serial, and numbering stays in order after
    ''' filtering.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Rn As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow Then Continue For
                If r.Cells("BranchNameTo").Value <> "========" Then
                    r.Cells("S").Value = Rn
                    Rn += 1
                Else
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmReportOfTransferBranchesQuntirys_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs the search as soon as the form is first displayed, after Load has set the default
        ' filters. The user sees results without pressing Show.
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub CmbBranchFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchFrom.SelectedIndexChanged

    End Sub

    Private Sub CmbBranchFrom_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchFrom.SelectionChangeCommitted
        WarehouseFrom()
    End Sub

    Private Sub CmbBranchTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchTo.SelectedIndexChanged

    End Sub

    Private Sub CmbBranchTo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchTo.SelectionChangeCommitted
        WarehouseTo()
    End Sub

    Private Sub CmbWarehouseTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehouseTo.SelectedIndexChanged

    End Sub

End Class
