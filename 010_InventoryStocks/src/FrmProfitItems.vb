' Builds a detailed item-profit listing for the current branch and financial period. The filter
' controls are turned into extra WHERE and ORDER BY text against ViewProfitItems. The result is
' loaded into the shared Tb dataset, bound to DGVINVOICE, and then summary rows are appended to
' that same table. On Shown, the form reads the user's permission string, enables the show and
' print buttons, and runs a first search with the default filters. Double-clicking a row opens the
' sales invoice, sales return or branch transfer it came from. Printing hands the same table,
' summary rows included, to a Crystal report.
Imports BasicData
Imports Classes
Imports Accounting
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class FrmProfitItems

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared between the search, SumTotal, ADDTotal and BTNPRINTED, all of which work on its
    ''' "ViewProfitItems" table.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter and command builder are created on every search. Only the latest pair is kept
    ''' in these fields.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmProfitItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default filter choices are set here, and a failure is swallowed so the combo boxes below
        ' are still filled. DUOrder index 1 sorts by invoice number in LoadDispaySearchAddItem.
        Try
            DTFrom.Text = Clsmain.GetSetting("D")
            CmbOrderDoc.SelectedIndex = 0
            DUOrder.SelectedIndex = 1
            CmbTypeInvoice.SelectedIndex = 0
            CmbBalance.SelectedIndex = 0
        Catch ex As Exception

        End Try
        FillComboBoxes()

        ' ItemNo is set by GetItem before the form loads. When it is present, the item box is
        ' preselected so the first search from Shown is limited to that item.
        If ItemNo <> "" Then
            CmbItemNo.Text = ItemNo
            ' Only these two language codes pick a name column. Any other value leaves the name
            ' box empty.
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If

        End If

    End Sub

    Private Sub CmbItemNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        ' Item numbers are typed in English, so the keyboard layout is switched, and any failure
        ' to switch is ignored.
        Try : Clsmain.SetKeyboardLanguage("EN") : Catch ex As Exception : End Try
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        ' The name box follows the interface language, because the name is matched in that
        ' language's column.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub


    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        ' With On Error Resume Next, a failure in any step is skipped and the following steps
        ' still run.
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog in mode "4" and copies back both the number
            ' and the name it returns.
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Same lookup as the item-number box, so either box fills both.
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Stores the item number read by the Load handler. It only takes effect if called before the
    ''' form loads, and it returns no value.
    ''' </summary>
    Public Function GetItem(ByVal ItemR As String)
        ItemNo = ItemR
    End Function

    ''' <summary>
    ''' Moves the current cell to the last row so the grid scrolls to the summary rows that ADDTotal
    ''' appends. A missing column 7 or an empty grid is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim Rowno As Integer
                Rowno = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(7, Rowno)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Separator and total rows have no InvoiceID, so they become an empty string here and
            ' are skipped. A FrmValue outside 9, 10 and 5 opens nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 9 Then
                    Dim Frm As New PointOfSales.FrmSalesInvoices
                    ' A stored width of "0" keeps the invoice form's own width. Otherwise the
                    ' saved width is applied.
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then Frm.Width = Clsmain.GetSizeWForm("Sales")
                    ' The row's invoice number is converted by GetInvoiceRef before it is passed
                    ' to the opened form.
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 10 Then
                    Dim Frm As New PointOfSales.FrmReturnSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then Frm.Width = Clsmain.GetSizeWForm("Sales")
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 5 Then
                    Dim Frm As New FrmTransferBranches
                    If Clsmain.GetSizeWForm("TrRe") <> "0" Then Frm.Width = Clsmain.GetSizeWForm("TrRe")
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                ' The dialog returns "0" when nothing was chosen, and then the current selection
                ' stays. The other filter combos below follow the same pattern with their own
                ' search modes.
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCustomerName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "20"
                Frm.ShowDialog()
                ' Search mode "20". A "0" result leaves the customer filter unchanged.
                If Frm.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                ' Search mode "10". A "0" result leaves the group filter unchanged.
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                ' Search mode "11". A "0" result leaves the class filter unchanged.
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                ' Search mode "13". A "0" result leaves the company filter unchanged.
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                ' Search mode "14". A "0" result leaves the warehouse filter unchanged.
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills every filter combo and selects value 0 in each. LoadDispaySearchAddItem treats 0 as
    ''' "no filter". The local Tb here is separate from the report dataset field.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Str As String
        Dim Tb As New DataSet
        ' Warehouses, customers, salesmen and cost centers are limited to the current BranchID.
        Str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbWarehouse, Tb, Str, "1")
        CmbWarehouse.SelectedValue = 0

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, Str, "1")
        CmbGroups.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, Str, "1")
        CmbClass.SelectedValue = 0

        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Tb, Str, "1")
        CmbCustomerName.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, Str, "1")
        CmbCompany.SelectedValue = 0

        Str = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, Tb, Str, "1")
        CmbEmpName.SelectedValue = 0


        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb, Str, "1")
        CmbNameSalesman.SelectedValue = 0
        ' When the session is tied to one salesman, the combo is locked to that salesman, so every
        ' search is restricted to their lines.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, Str, "2")
        CmbCostCenter.SelectedValue = 0
        ' The same lock applies to the cost center when CostCenterPosID is set.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

    End Sub

    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Clicking a header gives RowIndex -1, which throws here and is ignored.
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch
        End Try
    End Sub
    Private Sub SetThisFormPermissions()
        Dim Clspm As New ClsPermissions
        ' Permission numbers 238 and 239 enable showing and printing. The F4 key checks the print
        ' button's state before printing.
        BtnShow.Enabled = Clspm.HasPermission(PermissionString, 238)
        BtnPrint.Enabled = Clspm.HasPermission(PermissionString, 239)
    End Sub

    ''' <summary>
    ''' Sums column T with DataTable.Compute, turns the text result into a number with Val, and
    ''' rounds it to 2 places. For example, 10.256 + 2.1 = 12.356 gives 12.36. An empty table gives
    ''' DBNull, whose text is empty, so the result is 0. Any exception also gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewProfitItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub ADDTotal()
        ' The sums are taken before any summary row is added, so those rows never count in their
        ' own totals.
        Try
            Dim ProfitTotal As String = SumTotal("Profit")
            Dim NetCostPriceTotal As String = SumTotal("NetCostPriceTotal")
            Dim NetTotal As String = SumTotal("NetTotal")
            ' Four rows are appended in order: a separator, the totals, another separator and the
            ' profit percentage. The last of these is where MoveRow lands.
            Dim dtRow As DataRow = Tb.Tables("ViewProfitItems").NewRow
            dtRow("PCName") = "=========="
            dtRow("ItemName") = "==========="
            Tb.Tables("ViewProfitItems").Rows.Add(dtRow)

            dtRow = Tb.Tables("ViewProfitItems").NewRow
            dtRow("PCName") = Clsmain.GetMsg("TotalN")
            dtRow("Profit") = Val(ProfitTotal)
            dtRow("NetCostPriceTotal") = Val(NetCostPriceTotal)
            dtRow("NetTotal") = Val(NetTotal)
            dtRow("NetQuantity") = SumTotal("NetQuantity")
            Tb.Tables("ViewProfitItems").Rows.Add(dtRow)

            dtRow = Tb.Tables("ViewProfitItems").NewRow
            dtRow("PCName") = "=========="
            dtRow("ItemName") = "==========="
            Tb.Tables("ViewProfitItems").Rows.Add(dtRow)


            dtRow = Tb.Tables("ViewProfitItems").NewRow
            dtRow("PCName") = Clsmain.GetMsg("PerProfit")
            ' The percentage is profit divided by net cost, times 100. For example, profit 250 on
            ' cost 1000 gives 25. A zero cost shows 0 instead of dividing by zero.
            If Val(NetCostPriceTotal) = 0 Then
                dtRow("Profit") = 0
            Else
                dtRow("Profit") = Math.Round(Val(ProfitTotal) * 100 / Val(NetCostPriceTotal), 2)
            End If

            Tb.Tables("ViewProfitItems").Rows.Add(dtRow)

        Catch ex As Exception
        End Try

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 reruns the search, F4 prints when allowed, and Escape closes the form.
        If keyData = Keys.F7 Then LoadDispaySearchAddItem()
        If keyData = Keys.F4 Then If BtnPrint.Enabled = True Then BTNPRINTED()
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub LoadDispaySearchAddItem()
        Dim Frm As New FrmPleaseWait
        ' DoEvents lets the wait form paint before the query blocks the interface thread.
        Frm.Show()
        Application.DoEvents()
        Try
            ' Each condition starts with " And" because it is appended after the fixed BranchID
            ' and FinancialID conditions. The ORDER BY is appended last to the same string.
            Dim strSearchPro As String = ""
            Dim Str1 As String = ""
            Dim Str2 As String = ""
            Dim StrOrderby As String = ""


            Str1 = Format("yyyy/MM/dd HH:mm", DTFrom.Text + " " & FromTime.Text)
            Str2 = Format("yyyy/MM/dd HH:mm", DTTo.Text + " " & ToTime.Text)

            ' The date range applies only when both masked date boxes hold more than their empty
            ' mask. The combined date-and-time text is compared with BETWEEN.
            If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then _
            strSearchPro = strSearchPro & " And DateGr +' '+ TimeIN  BETWEEN '" & Str1 & "' AND '" & Str2 & "'"

            Dim StrGroupList As String
            ' "0" means no filter. Otherwise LoadTreeGroup, with kind 2, produces the comma list
            ' used in the IN clause.
            If CmbGroups.SelectedValue = "0" Then

            Else
                StrGroupList = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                strSearchPro = strSearchPro & " And MDCodeGroup  in (" & StrGroupList & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                strSearchPro = strSearchPro & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            Dim StrCompanyList As String
            If CmbCompany.SelectedValue = "0" Then
            Else
                ' Companies are expanded the same way with kind 6 and matched on MDCodeGroup1.
                StrCompanyList = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                strSearchPro = strSearchPro & " And MDCodeGroup1  in (" & StrCompanyList & ") "
            End If


            Dim StrCostCenterList As String
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The cost center is expanded through LoadTreeCostCenter into an IN list on
                ' CostCenterID.
                StrCostCenterList = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim StrCostCenter As String = " And CostCenterID  in (" & StrCostCenterList & ") "

                strSearchPro = strSearchPro & StrCostCenter
            End If

            ' These two tests must match the ones that add @ItemID and @ItemName after the adapter
            ' is built. Otherwise the SQL would name a parameter that has no value.
            If Not CmbItemNo.Text.Trim = "" Then strSearchPro = strSearchPro & " And ItemID = @ItemID "
            ' The name is matched against both the Arabic and English columns.
            If Not CmbItemName.Text.Trim = "" Then _
            strSearchPro = strSearchPro & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"

            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                strSearchPro = strSearchPro & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If

            If CmbWarehouse.SelectedValue = "0" Then
            Else
                strSearchPro = strSearchPro & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If

            If CmbCustomerName.SelectedValue = "0" Then
            Else
                strSearchPro = strSearchPro & " And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If

            If CmbEmpName.SelectedValue = "0" Then
            Else
                strSearchPro = strSearchPro & "  And EmployeeID= " & CmbEmpName.SelectedValue & ""
            End If

            ' Index 0 leaves pay type unfiltered. Index 1 selects PayType 0, and index 2 selects
            ' PayType 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                strSearchPro = strSearchPro & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                strSearchPro = strSearchPro & "  And PayType=1"
            End If


            ' Index 0 shows all lines. Indexes 1 to 6 keep profits that are zero, nonzero,
            ' positive, non-negative, negative or non-positive.
            If CmbBalance.SelectedIndex = 0 Then
            ElseIf CmbBalance.SelectedIndex = 1 Then
                strSearchPro = strSearchPro & " And Profit = 0"
            ElseIf CmbBalance.SelectedIndex = 2 Then
                strSearchPro = strSearchPro & " And Profit <> 0"
            ElseIf CmbBalance.SelectedIndex = 3 Then
                strSearchPro = strSearchPro & " And Profit > 0"
            ElseIf CmbBalance.SelectedIndex = 4 Then
                strSearchPro = strSearchPro & " And Profit >= 0"
            ElseIf CmbBalance.SelectedIndex = 5 Then
                strSearchPro = strSearchPro & " And Profit < 0"
            ElseIf CmbBalance.SelectedIndex = 6 Then
                strSearchPro = strSearchPro & " And Profit <= 0"
            End If

            ' Document type 9 is sales, 10 is returns and 5 is transfers, the same values the
            ' double-click handler opens. Index 0 includes all three.
            If CmbOrderDoc.SelectedIndex = 0 Then
                strSearchPro = strSearchPro & "  And FrmValue in (5,9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                strSearchPro = strSearchPro & "  And FrmValue in (9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                strSearchPro = strSearchPro & "  And FrmValue in (5)"
            End If


            ' StrOrderby repeats the chosen order for ROW_NUMBER, so the Sr column counts rows in
            ' the order they are shown.
            If DUOrder.SelectedIndex = 0 Then
                If currentLanguage = "ar-Sa" Then
                    strSearchPro = strSearchPro & " Order By PCName"
                    StrOrderby = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    strSearchPro = strSearchPro & " Order By PCNameEng"
                    StrOrderby = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 1 Then
                strSearchPro = strSearchPro & " Order By Cast(InvoiceID as int)"
                StrOrderby = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 2 Then
                strSearchPro = strSearchPro & " Order By DateGr"
                StrOrderby = " Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 3 Then
                strSearchPro = strSearchPro & " Order By NetTotal  DESC"
                StrOrderby = " Order By NetTotal  DESC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                strSearchPro = strSearchPro & " ORDER BY NetTotal ASC "
                StrOrderby = " Order By NetTotal ASC"
            ElseIf DUOrder.SelectedIndex = 5 Then
                strSearchPro = strSearchPro & " Order By NetCostPriceTotal  DESC"
                StrOrderby = " Order By NetCostPriceTotal  DESC"
            ElseIf DUOrder.SelectedIndex = 6 Then
                strSearchPro = strSearchPro & " Order By NetCostPriceTotal  ASC"
                StrOrderby = " Order By NetCostPriceTotal  ASC"
            ElseIf DUOrder.SelectedIndex = 7 Then
                strSearchPro = strSearchPro & " ORDER BY Profit DESC "
                StrOrderby = " Order By Profit DESC"
            ElseIf DUOrder.SelectedIndex = 8 Then
                strSearchPro = strSearchPro & " Order By Profit  ASC"
                StrOrderby = " Order By Profit  ASC"
            ElseIf DUOrder.SelectedIndex = 9 Then
                strSearchPro = strSearchPro & " Order By NetQuantity  DESC"
                StrOrderby = " Order By NetQuantity  DESC"
            ElseIf DUOrder.SelectedIndex = 10 Then
                strSearchPro = strSearchPro & " Order By NetQuantity  ASC"
                StrOrderby = " Order By NetQuantity  ASC"
            End If

            'ItemName
            Dim ItmName As String = ""
            Dim PCNameE As String = ""
            If currentLanguage = "ar-Sa" Then
                ' When a batch number exists, it follows the item name after " # ". Both name
                ' columns are aliased to fixed names so the grid and report columns match in
                ' either language.
                ItmName = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                PCNameE = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                ItmName = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                PCNameE = "PCNameEng"
            End If


            ' The shown quantity is NetQuantity multiplied by QuantityFull.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(" & StrOrderby & ") as Sr,FrmValue,ItemID," & ItmName & " as ItemName,InvNo as InvoiceID,DateGr," & PCNameE & " as PCName,NetQuantity*QuantityFull as NetQuantity,NetTotal,NetCostPriceTotal,Profit" & _
                          "  FROM ViewProfitItems where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & strSearchPro & " ", SqlConstring)
            ' The item-number parameter is matched exactly. The name parameter is wrapped in % so
            ' it matches any part of the name.
            If Not CmbItemNo.Text.Trim = "" Then Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            If Not CmbItemName.Text.Trim = "" Then Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")

            cmd = New SqlCommandBuilder(Ad)

            ' Clearing removes the previous result, including its summary rows, before the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewProfitItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewProfitItems")

            ' Totals are added before MoveRow so the cursor lands on the last summary row.
            ADDTotal()
            MoveRow()

            ' Clearing ItemNo here means a preset item no longer applies after this search.
            ItemNo = ""
        Catch ex As Exception
        End Try
        ' These run outside the Try, so the wait form closes even when the query fails.
        Clsmain.DBOperation()
        Frm.Close()

    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its own error dialog. The handler itself
    ''' takes no action.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Returns (10) and transfers (5) get a colored invoice number and date. Sales (9) and
            ' summary rows keep the default color.
            If Not IsDBNull(DGVINVOICE.Rows(e.RowIndex).Cells("FrmValue").Value) Then
                If DGVINVOICE.Rows(e.RowIndex).Cells("FrmValue").Value = 10 Then
                    DGVINVOICE(DGVINVOICE.Columns("InvoiceID").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleTurquoise
                    DGVINVOICE(DGVINVOICE.Columns("DateGr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleTurquoise

                ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("FrmValue").Value = 5 Then
                    DGVINVOICE(DGVINVOICE.Columns("InvoiceID").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen
                    DGVINVOICE(DGVINVOICE.Columns("DateGr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen


                End If
            End If

            ' A positive profit and a negative profit each get their own background, and zero
            ' stays plain. The percentage row is colored by the same rule.
            If Not IsDBNull(DGVINVOICE.Rows(e.RowIndex).Cells("Profit").Value) Then
                If DGVINVOICE.Rows(e.RowIndex).Cells("Profit").Value > 0 Then
                    DGVINVOICE(DGVINVOICE.Columns("Profit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
                ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Profit").Value < 0 Then
                    DGVINVOICE(DGVINVOICE.Columns("Profit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub


    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    Function BTNPRINTED()
        Try
            Dim DT1 As String = "" : Dim str1 As String = ""
            ' Both dates go into the report heading.
            DT1 = Format("yyyy/MM/dd HH:mm", DTFrom.Text + " " & FromTime.Text)
            str1 = Format("yyyy/MM/dd HH:mm", DTTo.Text + " " & ToTime.Text)

            Dim DTReport As String = "" : Dim Rpt As String = "" : Dim TextHead As String = ""
            ' The report file and heading language follow the interface language. With any other
            ' language code, both stay empty.
            If currentLanguage = "ar-Sa" Then
                Rpt = Application.StartupPath & "\ProfitItems.rpt"
                TextHead = " تقرير أرباح الاصناف تفصيلي من تاريخ : " & DT1 & " إلى تاريخ :" & str1 & ""
            ElseIf currentLanguage = "en-Us" Then
                Rpt = Application.StartupPath & "\ProfitItemsEng.rpt"
                TextHead = " Report Of Profit Items Details From Date : " & DT1 & " To Date : " & str1 & ""
            End If

            Dim Report As New Reports.ClsReport
            ' The report receives Tb as it stands, so it shows the last search and its appended
            ' total and percentage rows.
            Report.SetvaluesForReport(DTReport, Tb, Rpt, "ViewProfitItems")

            Dim FrmRer As New Reports.FrmMainReport
            FrmRer.GetValue(2, TextHead, "", "", "")
            FrmRer.Show()

        Catch ex As Exception
        End Try
    End Function

    Private Sub FrmProfitItems_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The permission string is read per user and branch before the buttons are enabled and the
        ' first search runs with the default filters.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Search mode "9". A "0" result leaves the employee filter unchanged.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "9"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbEmpName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
