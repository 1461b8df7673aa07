' Builds a per-branch profit report for sold items, with an optional filter by item, group, class,
' company, cost center, salesman, payment type, warehouse, document kind and date range. Load
' fills the filter combos and reads two account numbers. Shown then loads permissions and runs the
' first query. FillGridAccount queries ViewProfitItems grouped by branch into the shared dataset
' Tb, and SumQty adds ledger amounts from TrialBal per branch through SumNetAmount. ADDTotal then
' appends a separator row and a totals row. The grid, the row numbering, the colouring and the
' printed report all read that same table, so every step depends on FillGridAccount having run
' first.
Imports System.Data.SqlClient

Public Class FrmProfitItemsSumBranches
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Form-level dataset shared by FillGridAccount, SumQty, SumTotal, ADDTotal and BTNPRINTED; its
    ''' "ViewProfitItems" table is cleared and refilled on each query.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Account numbers used by SumNetAmount (23 for type 0, 22 for type 1); the value "0" makes
    ''' SumNetAmount skip the ledger query and return 0.
    ''' </summary>
    Dim AccNo23 As String = "0"
    Dim AccNo22 As String = "0"

    ''' <summary>
    ''' Load runs before Shown, so the combos and both account numbers are set before Shown calls
    ''' FillGridAccount for the first time.
    ''' </summary>
    Private Sub FrmProfitItemsSumBranches_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Failures while setting the default date or the first combo entries are ignored, so the
        ' form still opens.
        Try
            DTFrom.Text = Clsmain.GetSetting("D")
            CmbOrderDoc.SelectedIndex = 0
            CmbTypeInvoice.SelectedIndex = 0
        Catch ex As Exception

        End Try
        FillComboBoxes()
        ' Reads the account stored under keys 23 and 22 in MainAccCompany; if either lookup
        ' returns "0", the matching ledger column stays 0 for every branch.
        AccNo23 = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", "23")
        AccNo22 = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", "22")
    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN") 'EN
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' Switches the keyboard layout to match the UI language, so names can be typed in the
        ' language being searched; any other language leaves the layout unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN") 'EN
        End If
    End Sub

    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        ' Errors are ignored, so a failed or cancelled search dialog leaves the form open with
        ' whatever text was returned.
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog; the chosen number and name fill both item
            ' boxes, which FillGridAccount then passes as @ItemNo and @ItemName.
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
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
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                ' A returned "0" means nothing was chosen, so the current selection is kept; the
                ' other search-driven combos use the same rule.
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Each lookup loads into a local dataset that hides the form field Tb, so filling the combos
    ''' never touches the report table.
    ''' </summary>
    Sub FillComboBoxes()
        Dim strSQL As String
        Dim Tb As New DataSet
        strSQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Tb, strSQL, "1")
        ' Value 0 is the "no filter" state; FillGridAccount skips each criterion whose combo still
        ' holds 0.
        CmbWarehouse.SelectedValue = 0

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, strSQL, "1")
        CmbGroups.SelectedValue = 0

        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, strSQL, "1")
        CmbClass.SelectedValue = 0

        If currentLanguage = "ar-Sa" Then
            strSQL = "SELECT ItemName,ItemID,ItemID FROM Items"
        ElseIf currentLanguage = "en-Us" Then
            strSQL = "SELECT ItemNameEng,ItemID,ItemID FROM Items"
        End If


        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, strSQL, "1")
        CmbCompany.SelectedValue = 0

        strSQL = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo "
        Clsmain.filldataset(CmbNameSalesman, Tb, strSQL, "1")
        CmbNameSalesman.SelectedValue = 0
        ' A salesman bound to this session locks the combo to that salesman, so every query is
        ' limited to their sales.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Clsmain.filldataset(CmbCostCenter, Tb, strSQL, "2")
        CmbCostCenter.SelectedValue = 0
        ' In the same way, a fixed cost center locks the combo, and FillGridAccount and
        ' SumNetAmount then always filter by that center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Selects the whole clicked row; a header click gives row index -1, and the error it
            ' causes is swallowed.
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Permission 238 gates the Show button and 239 gates Print; the F4 shortcut checks
    ''' BtnPrint.Enabled, so it follows the same rule.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 238)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 239)
    End Sub
    ''' <summary>
    ''' Sums column T over all rows in the table, rounded to 2 places. With no rows the sum is
    ''' DBNull, its text is empty and Val gives 0. Any other failure, such as a missing table, also
    ''' returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewProfitItems").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            SumTotal = 0

        End Try
    End Function
    ''' <summary>
    ''' Must run after SumQty, so the ledger columns and Profit are already filled before they are
    ''' summed.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            ' All totals are taken before the separator row is added, so they cover the branch
            ' rows only.
            Dim NetSumTotal As String = SumTotal("NetTotal")
            Dim NetCostPSumTotal As String = SumTotal("NetCostPriceTotal")
            Dim NetReturnSumTotal As String = SumTotal("RetNetDetails")
            Dim NetDiscountSumTotal As String = SumTotal("NetSales")
            Dim ProfitSumTotal As String = SumTotal("Profit")
            Dim NewRowPrint As DataRow
            NewRowPrint = Tb.Tables("ViewProfitItems").NewRow
            NewRowPrint("BranchName") = "=========="
            ' The separator marks where the branch rows end; DGVINVOICE_RowsAdded stops numbering
            ' when it reaches this text.
            Tb.Tables("ViewProfitItems").Rows.Add(NewRowPrint)
            NewRowPrint = Tb.Tables("ViewProfitItems").NewRow
            NewRowPrint("BranchName") = Clsmain.GetMsg("TotalN")
            NewRowPrint("NetQuantity") = SumTotal("NetQuantity")
            NewRowPrint("NetTotal") = Val(NetSumTotal)
            NewRowPrint("NetCostPriceTotal") = Val(NetCostPSumTotal)
            ' The separator row has DBNull in the numeric columns, and Compute's Sum skips DBNull,
            ' so summing again here gives the same value as before.
            NewRowPrint("RetNetDetails") = SumTotal("RetNetDetails")
            NewRowPrint("NetSales") = SumTotal("NetSales")
            NewRowPrint("Profit") = Val(ProfitSumTotal)
            ' The total margin is computed from the summed figures, not by adding the branch
            ' percentages. For example, a total profit of 330 on a total cost of 700 gives 47.14;
            ' a total cost of 0 gives 0 instead of dividing by zero.
            If Val(NetCostPSumTotal) = 0 Then
                NewRowPrint("Per") = 0
            Else
                NewRowPrint("Per") = Math.Round(Val(ProfitSumTotal) * 100 / Val(NetCostPSumTotal), 2)
            End If
            Tb.Tables("ViewProfitItems").Rows.Add(NewRowPrint)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' F7 re-runs the query, F4 prints only when printing is allowed, and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            FillGridAccount()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Fills the columns that the query returned as 0.00 placeholders. Each branch row runs two
    ''' TrialBal queries through SumNetAmount, so a report with N branches makes 2N extra database
    ''' calls.
    ''' </summary>
    Sub SumQty()
        For i As Integer = 0 To DirectCast(Tb.Tables("ViewProfitItems").Rows.Count - 1, Integer)
            Tb.Tables("ViewProfitItems").Rows(i).Item("NetSales") = SumNetAmount(0, Tb.Tables("ViewProfitItems").Rows(i).Item("BranchIDR"))
            Tb.Tables("ViewProfitItems").Rows(i).Item("RetNetDetails") = SumNetAmount(1, Tb.Tables("ViewProfitItems").Rows(i).Item("BranchIDR"))
            ' Profit = NetTotal − NetCostPriceTotal + NetSales − RetNetDetails. For example, 1000
            ' − 700 + 50 − 20 gives 330.
            Tb.Tables("ViewProfitItems").Rows(i).Item("Profit") = Math.Round(Val(Tb.Tables("ViewProfitItems").Rows(i).Item("NetTotal")) - Val(Tb.Tables("ViewProfitItems").Rows(i).Item("NetCostPriceTotal")) + Val(Tb.Tables("ViewProfitItems").Rows(i).Item("NetSales")) - Val(Tb.Tables("ViewProfitItems").Rows(i).Item("RetNetDetails")), 2)

            ' Per is the profit as a percentage of cost: 330 × 100 / 700 = 47.14. It is set to 0
            ' when the cost is 0, so there is no division by zero.
            If Val(Tb.Tables("ViewProfitItems").Rows(i).Item("NetCostPriceTotal")) = 0 Then
                Tb.Tables("ViewProfitItems").Rows(i).Item("Per") = 0
            Else
                Tb.Tables("ViewProfitItems").Rows(i).Item("Per") = Math.Round(Val(Tb.Tables("ViewProfitItems").Rows(i).Item("Profit")) * 100 / Val(Tb.Tables("ViewProfitItems").Rows(i).Item("NetCostPriceTotal")), 2)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog; the empty Try means the error is
    ''' simply dropped.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current contents of Tb, including the separator and totals rows, so the report
    ''' shows whatever the last query produced.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim DateFr As String = ""
            Dim DateT As String = ""
            DateFr = Format("yyyy/MM/dd HH:mm", Me.DTFrom.Text & " " & Me.FromTime.Text)
            DateT = Format("yyyy/MM/dd HH:mm", Me.DTTo.Text & " " & Me.ToTime.Text)

            Dim RptName As String = ""
            Dim RptPath As String = ""
            Dim RepTitle As String = ""
            ' The report file and title follow the UI language; with any other language the path
            ' and title stay empty.
            If currentLanguage = "ar-Sa" Then
                RptPath = Application.StartupPath & "\ProfitItemsAllBranch.rpt"
                RepTitle = " تقرير أرباح الاصناف تحليلي من تاريخ : " & DateFr & " إلى تاريخ :" & DateT & ""
            ElseIf currentLanguage = "en-Us" Then
                RptPath = Application.StartupPath & "\ProfitItemsAllBranchEng.rpt"
                RepTitle = " Report Of Profit Items Analytical From Date : " & DateFr & " To Date : " & DateT & ""
            End If

            Dim rptDoc As New Reports.ClsReport
            ' The table name passed here must match the one FillGridAccount fills,
            ' "ViewProfitItems".
            rptDoc.SetvaluesForReport(RptName, Tb, RptPath, "ViewProfitItems")

            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue(2, RepTitle, "", "", "")
            Frm.Show()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Renumbers the Sr column from 1 over the whole grid each time rows are added, stopping at the
    ''' separator row, so the totals row below it is never numbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer
            i = 1
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If Not R.IsNewRow Then
                    ' A row whose BranchName is null makes ToString fail; the exception ends the
                    ' numbering pass quietly.
                    If R.Cells("BranchName").Value.ToString <> "==========" Then
                        R.Cells("Sr").Value = i
                        i = i + 1
                    Else
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colours the Per cell green-yellow for a positive margin and orange-red for a negative one; a
    ''' zero margin keeps its default colour. When the comparison fails, for example on the
    ''' separator row whose Per is empty, the error is swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("Per").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.GreenYellow
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("Per").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("Per").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.OrangeRed
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The permission string must be loaded before FillGridAccount, because permission 463 decides
    ''' whether all branches or only the current one are queried.
    ''' </summary>
    Private Sub FrmProfitItemsSumBranches_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub
    ''' <summary>
    ''' Shows the wait form and calls DoEvents so it paints before the blocking query starts.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim FrmWait As New Classes.FrmPleaseWait
        FrmWait.Show()
        System.Windows.Forms.Application.DoEvents()

        Try
            Dim strSQL As String = ""
            Dim strSQLWhere As String = ""
            Dim DateFr As String = ""
            Dim DateT As String = ""
            DateFr = Format("yyyy/MM/dd HH:mm", Me.DTFrom.Text & " " & Me.FromTime.Text)
            DateT = Format("yyyy/MM/dd HH:mm", Me.DTTo.Text & " " & Me.ToTime.Text)
            ' The date range is applied only when both date boxes hold a date; the empty masked
            ' text "/  /" means no date limit.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                strSQLWhere = strSQLWhere & " And DateGr +' '+ TimeIN  BETWEEN '" & DateFr & "' AND '" & DateT & "'"
            End If

            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim TreeG As String
                ' A group filter takes in the whole group tree under the chosen node (tree type 2,
                ' the same MFrmValue that fills CmbGroups). Companies below use tree type 6 in the
                ' same way.
                TreeG = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                strSQLWhere = strSQLWhere & " And MDCodeGroup  in (" & TreeG & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                strSQLWhere = strSQLWhere & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim TreeC As String
                TreeC = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                strSQLWhere = strSQLWhere & " And MDCodeGroup1  in (" & TreeC & ") "
            End If


            ' The item number is an exact match, while the item name is matched as a substring of
            ' either the Arabic or the English name. Both values go in as parameters, not as
            ' concatenated text.
            If CmbItemNo.Text.Trim <> "" Then
                strSQLWhere = strSQLWhere & " And ItemID = @ItemNo "
            End If
            If CmbItemName.Text.Trim <> "" Then
                strSQLWhere = strSQLWhere & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim TreeCostC As String
                TreeCostC = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim strSQLWhere2 As String = " And CostCenterID" & " " & " in (" & TreeCostC & ")" & " "
                strSQLWhere = strSQLWhere & strSQLWhere2
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                strSQLWhere = strSQLWhere & "  And SalesManCode=" & CmbNameSalesman.SelectedValue & ""
            End If
            ' Payment type filter: index 0 applies no filter, index 1 keeps PayType 0 and index 2
            ' keeps PayType 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                strSQLWhere = strSQLWhere & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                strSQLWhere = strSQLWhere & "  And PayType=1"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                strSQLWhere = strSQLWhere & "  And WarehouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbOrderDoc.SelectedIndex = 0 Then
                'اوامر البيع و
                strSQLWhere = strSQLWhere & " And FrmValue in (5,9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                'اوامر الترحيل
                strSQLWhere = strSQLWhere & " And FrmValue in (9,10)"
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                'أوامر البيع
                strSQLWhere = strSQLWhere & " And FrmValue in (5)"
            End If
            Dim NameBranch As String = ""
            If currentLanguage = "ar-Sa" Then
                NameBranch = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                NameBranch = "BWBrWaNameEng"
            End If
            ' With permission 463 the query covers every branch except BranchID 0; without it,
            ' only the logged-in branch is returned.
            If ClsPer.HasPermission(PermissionString, 463) = True Then
                ' One row per branch with rounded sums. The quantity is weighted by QuantityFull.
                ' The item filter values are repeated as columns, and four 0.00 placeholders are
                ' left for SumQty to fill.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(Order By BranchID) as Sr" &
                                        ",BranchID as BranchIDR" &
                                        "            ,(Select " & NameBranch & " from  BranchsAndWarehouse where BWCode=ViewProfitItems.BranchID) as BranchName" &
                                        ",@ItemNo as ItemID" &
                                        ",@ItemName as ItemName" &
                                        ",Round(sum(NetQuantity*QuantityFull),2) as NetQuantity" &
                                        ",Round(sum(NetTotal),2) as NetTotal" &
                                        ",Round(sum(NetCostPriceTotal),2) as NetCostPriceTotal" &
                                        ",0.00 as NetSales" &
                                        ",0.00 as RetNetDetails" &
                                        ", 0.00 as Profit" &
                                        ",0.00 as Per " &
                                        " FROM ViewProfitItems where BranchID<>0 " & strSQLWhere & " Group By BranchID", SqlConstring)
            Else
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(Order By BranchID) as Sr" &
                                        ",BranchID as BranchIDR" &
                                        "            ,(Select " & NameBranch & " from  BranchsAndWarehouse where BWCode=ViewProfitItems.BranchID) as BranchName" &
                                        ",@ItemNo as ItemID" &
                                        ",@ItemName as ItemName" &
                                        ",Round(sum(NetQuantity*QuantityFull),2) as NetQuantity" &
                                        ",Round(sum(NetTotal),2) as NetTotal" &
                                        ",Round(sum(NetCostPriceTotal),2) as NetCostPriceTotal" &
                                        ",0.00 as NetSales" &
                                        ",0.00 as RetNetDetails" &
                                        ", 0.00 as Profit" &
                                        ",0.00 as Per " &
                                        " FROM ViewProfitItems where BranchID=" & BranchID & strSQLWhere & " Group By BranchID", SqlConstring)
            End If
            ' Both parameters are always added, because the select list uses @ItemNo and @ItemName
            ' even when no item filter is applied.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing the rows first stops a refresh from adding to the previous result and its
            ' old totals rows.
            Tb.Clear()

            Ad.Fill(Tb, "ViewProfitItems")
            ' The steps must stay in this order: fill, compute the ledger columns and profit,
            ' bind, then append the totals. Adding the totals earlier would sum the zero
            ' placeholders.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewProfitItems")
            'ADD ROW Total
            ADDTotal()
            MoveRow()
            ItemNo = ""
            MoveRow()

        Catch ex As Exception

        End Try
        ' Runs even when the query fails, because it sits outside the Try block; the wait form is
        ' closed after it.
        Clsmain.DBOperation()

        FrmWait.Close()
    End Sub
    ''' <summary>
    ''' Returns a branch's ledger net for the account chosen by Type, rounded to 2 places. Type 0
    ''' uses AccNo23 as credit minus debit, and type 1 uses AccNo22 as debit minus credit, so both
    ''' normally come out positive. It returns 0 if the account is "0" or any step fails.
    ''' </summary>
    Function SumNetAmount(ByVal Type As String, ByVal BraID As String)
        Try
            SumNetAmount = 0
            Dim AccNo As String = ""
            If Type = 0 Then
                AccNo = AccNo23
            ElseIf Type = 1 Then
                AccNo = AccNo22
            End If
            If AccNo = "0" Then
                Exit Function
            End If
            Dim strSQLWhere As String = ""
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd2 As New SqlCommand

            Cmd2.Connection = Cn
            If Cn.State = ConnectionState.Closed Then
                Cn.Open()
            End If
            ' This date filter uses DateGr only, without the time boxes, so the ledger amounts
            ' cover whole days even when FillGridAccount narrows the range by time.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                strSQLWhere = strSQLWhere & " And DateGr  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If

            ' The cost center filter matches the tree used in FillGridAccount, so the ledger
            ' amounts come from the same cost centers as the sales rows.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim strSQLWhere2 As String
                Dim TreeCostC As String
                TreeCostC = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                strSQLWhere2 = " And CostCenterID" & " " & " in (" & TreeCostC & ")" & " "
                strSQLWhere = strSQLWhere & strSQLWhere2
            End If


            If Type = 0 Then
                Cmd2.CommandText = "SELECT isnull(sum(Credit-Debit),0) As Net FROM TrialBal where  BranchID=" & BraID & " and FinancialID=" & FinancialID & " and AccID ='" & AccNo & "' " & strSQLWhere & ""
            ElseIf Type = 1 Then
                Cmd2.CommandText = "SELECT isnull(sum(Debit-Credit),0) As Net FROM TrialBal where  BranchID=" & BraID & " and FinancialID=" & FinancialID & " and AccID ='" & AccNo & "' " & strSQLWhere & ""
            End If
            Dim ReadSum As SqlDataReader
            ReadSum = Cmd2.ExecuteReader
            ' The aggregate always returns one row, and isnull turns an empty sum into 0.
            If ReadSum.Read Then
                SumNetAmount = Math.Round(Val(ReadSum("Net").ToString), 2)
            End If
            ReadSum.Close()
            Cmd2.Dispose()
            Cn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Moves the current cell to the last grid row, which is the totals row after ADDTotal, so the
    ''' grid scrolls to the totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("BranchName", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                ' A returned "0" means no salesman was picked; a locked combo is disabled, so it
                ' does not take this key event.
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub


End Class
