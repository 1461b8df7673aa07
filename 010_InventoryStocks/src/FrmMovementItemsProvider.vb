' Builds a per-item report of invoice quantities and amounts over a date range, filtered by item
' group, company, class, item number range, item name, provider and warehouse. FillGridAccount
' assembles the filter text, embeds four correlated subqueries from GetSum and fills the shared
' DataSet Tb. SumQty then derives the net columns, ADDTotal appends a separator row and a totals
' row, and the grid is bound to the table. BTNPRINTED hands the same Tb to the report viewer. Load
' fills the combos before Shown reads permissions and runs the first query.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Imports BasicData
Public Class FrmMovementItemsProvider

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Tb is shared state: FillGridAccount fills its "MoveProviderOrCustomer" table, SumQty,
    ''' SumTotal and ADDTotal edit it in place, and BTNPRINTED prints it as it stands.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Runs the report query and rebuilds the grid. The order SumQty, then binding, then ADDTotal
    ''' matters: the totals row sums NetQty and NetAmount, which exist only after SumQty fills them.
    ''' </summary>
    Private Sub FillGridAccount()
        ' The wait form is shown and DoEvents lets it paint before the blocking query runs on the
        ' UI thread.
        Dim fNewForm As New FrmPleaseWait
        fNewForm.Show()
        System.Windows.Forms.Application.DoEvents()

        Try
            Dim Condition As String = ""
            Dim CustID As String = ""
            Dim WBID As String = ""
            Dim StrGr As String = ""

            ' A combo value of "0" is the "all" choice that FillComboBoxes sets, so no condition
            ' is added. Otherwise LoadTreeGroup returns a list that goes inside the IN clause.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim StrGr1, StrGr2 As String
                StrGr2 = ""
                StrGr1 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, StrGr2, 2)
                Condition = Condition & " And MDCodeGroup  in (" & StrGr1 & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim StrGr1, StrGr2 As String
                StrGr2 = ""
                StrGr1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, StrGr2, 6)
                Condition = Condition & " And MDCodeGroup1  in (" & StrGr1 & ") "
            End If

            ' The class filter uses a parameter, which is added further down only under the same
            ' test.
            If CmbClass.SelectedValue = 0 Then
            Else
                Condition = Condition & "  And MDCodeGroup2=@MDCodeGroup2"
            End If
            ' The item range has three cases. Both ends give BETWEEN. For example, only From =
            ' "100" gives ItemID = @ItemFrom, and only To gives ItemID = @ItemTo.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Condition &= " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Condition &= " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Condition &= " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name filter matches either name column. The parameter is wrapped in % on
                ' both sides further down, so it is a substring match.
                Condition &= "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            If CmbProviderName.SelectedValue = "0" Then
            Else
                ' The provider condition goes inside the AllInvoices subquery. The warehouse
                ' condition is placed after that subquery closes, so it filters AllInvoicesDetails
                ' rows.
                CustID = CustID & " And PrCuID=@PrCuID"
            End If
            If CmbWarehouse.SelectedValue = "0" Then

            Else
                WBID = WBID & "  And WareHouseID=@WareHouseID"
            End If
            ' Keeps only items with at least one detail line on an invoice with FrmValue 12 or 13
            ' in the date range, branch and financial ID. This outer test does not apply the
            ' CmbTypeInvoice pay-type filter, so an item can still appear with all-zero sums.
            Condition = Condition & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and DateGr>=@DateFrom and DateGr<=@DateTo and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & CustID & ")" & WBID & ")"
            StrGr = ""
            ' StrGr picks the name column shown as ItemName to match the UI language.
            If currentLanguage = "ar-Sa" Then
                StrGr = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                StrGr = "ItemNameEng"
            End If
            Dim OrderIn As String = ""
            ' OrderIn is used both in the ORDER BY and in ROW_NUMBER, so the S numbering follows
            ' the same order as the rows.
            If CmbOrder.SelectedIndex = 0 Then
                Condition = Condition & " Order by ItemID"
                OrderIn = "ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Condition = Condition & " Order by ItemName"
                    OrderIn = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    Condition = Condition & " Order by ItemNameEng"
                    OrderIn = "ItemNameEng"
                End If
            End If
            ' Each GetSum call returns a correlated subquery keyed on Items.ItemID. NetQty and
            ' NetAmount are selected as 0.00 placeholders that SumQty overwrites on the client.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY " & OrderIn & ") as S,ItemID," & StrGr & " as ItemName, Round(isnull(" & GetSum("QP") & ",0),2) as QtyIn,Round(isnull(" & GetSum("RQP") & ",0),2) as RQtyIn, Round(isnull(" & GetSum("NP") & ",0),2) as QtyAmount,Round(isnull(" & GetSum("RNP") & ",0),2) as RQtyAmount  , 0.00 as NetQty, 0.00 as NetAmount from Items where  ID<>0 " & Condition & "" & "", SqlConstring)
            ' The item and date parameters are always added. The SQL text references them only
            ' when the matching condition was appended. @PrCuID and @WareHouseID are added once
            ' but referenced both in the outer filter and in every GetSum subquery.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            If CmbClass.SelectedValue <> 0 Then
                Ad.SelectCommand.Parameters.AddWithValue("@MDCodeGroup2", CmbClass.SelectedValue)
            End If
            If CmbProviderName.SelectedValue <> "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@PrCuID", CmbProviderName.SelectedValue)
            End If
            If CmbWarehouse.SelectedValue <> "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@WareHouseID", CmbWarehouse.SelectedValue)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clear removes the rows but keeps the existing table, so Fill appends fresh rows into
            ' it instead of onto the previous result.
            Tb.Clear()
            Ad.Fill(Tb, "MoveProviderOrCustomer")
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("MoveProviderOrCustomer")
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        fNewForm.Close()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the last grid row, which is the totals row, so the grid scrolls to
    ''' the totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Computes net values per row and rounds them to 2 places. For example, QtyIn 72 and RQtyIn 12
    ''' give NetQty 60. QtyAmount 500 and RQtyAmount 80 give NetAmount 420.
    ''' </summary>
    Public Sub SumQty()
        For i = 0 To Tb.Tables("MoveProviderOrCustomer").Rows.Count - 1
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetQty") = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyIn")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyIn")), 2)
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetAmount") = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyAmount")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyAmount")), 2)
        Next
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number. "QP" and "RQP" sum quantities for FrmValue 12 and 13. "NP"
    ''' and "RNP" sum amounts for the same two values. Any other code leaves the result unset. The
    ''' provider, warehouse and pay-type filters are rebuilt here so that every subquery applies
    ''' them.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        Dim StrCondition As String = ""
        Dim WBID As String = ""
        If CmbProviderName.SelectedValue = "0" Then
        Else
            StrCondition = StrCondition & "  And PrCuID=@PrCuID"
        End If
        If CmbWarehouse.SelectedValue = "0" Then

        Else
            WBID = WBID & "  And WareHouseID=@WareHouseID"
        End If
        ' CmbTypeInvoice index 0 adds no PayType filter. Index 1 selects PayType 0 and index 2
        ' selects PayType 1.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            StrCondition &= "  And PayType=0"
        ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
            StrCondition &= "  And PayType=1"
        End If

        If NoR = "QP" Then

            ' The quantity per line is (Quantity + QuantityBouns) * QuantityFull. For example, 10
            ' plus 2 bonus at QuantityFull 6 gives 72. Lines with no match give 0 through isnull.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =12 and DateGr>=@DateFrom and DateGr<=@DateTo " & StrCondition & " )" & WBID & ")"
        ElseIf NoR = "RQP" Then

            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where  BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =13 and DateGr>=@DateFrom and DateGr<=@DateTo " & StrCondition & " )" & WBID & ")"
        ElseIf NoR = "NP" Then
            ' With ChAddTax checked the amount keeps tax, otherwise TaxDetails is subtracted. For
            ' example, NetDetails 115 and TaxDetails 15 give 115 when checked and 100 when
            ' unchecked.
            If ChAddTax.Checked Then
                GetSum = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =12 and DateGr>=@DateFrom and DateGr<=@DateTo  " & StrCondition & " )" & WBID & ")"
            Else
                GetSum = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =12 and DateGr>=@DateFrom and DateGr<=@DateTo  " & StrCondition & " )" & WBID & ")"
            End If
        ElseIf NoR = "RNP" Then
            If ChAddTax.Checked Then
                GetSum = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =13 and DateGr>=@DateFrom and DateGr<=@DateTo  " & StrCondition & " )" & WBID & ")"
            Else
                GetSum = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =13 and DateGr>=@DateFrom and DateGr<=@DateTo  " & StrCondition & " )" & WBID & ")"
            End If
        End If
    End Function


    ''' <summary>
    ''' Sums the whole column through DataTable.Compute with no row filter and rounds to 2 places.
    ''' On an error, such as a missing table, it returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a separator row of zeros, then a totals row. The separator is added first, so it is
    ''' included in the sums but adds 0. The totals row is added only after its values are computed,
    ''' so it never counts itself.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim R As DataRow = Tb.Tables("MoveProviderOrCustomer").NewRow
            R("ItemID") = "====="
            R("ItemName") = "======="
            R("QtyIn") = 0
            R("RQtyIn") = 0
            R("QtyAmount") = 0
            R("RQtyAmount") = 0
            R("NetQty") = 0
            R("NetAmount") = 0
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(R)
            R = Tb.Tables("MoveProviderOrCustomer").NewRow
            ' The totals row leaves ItemID empty, which the double-click handler relies on to
            ' ignore that row.
            R("ItemName") = Clsmain.GetMsg("TotalN")
            R("QtyIn") = SumTotal("QtyIn")
            R("RQtyIn") = SumTotal("RQtyIn")
            R("NetQty") = SumTotal("NetQty")
            R("NetAmount") = SumTotal("NetAmount")
            R("QtyAmount") = SumTotal("QtyAmount")
            R("RQtyAmount") = SumTotal("RQtyAmount")
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(R)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the item movement form for the clicked row's item by setting the shared ItemNo first.
    ''' The totals row has no ItemID, which converts to an empty string, so it opens nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Fr As New FrmMovementItems
                Fr.MdiParent = Me.MdiParent
                Fr.Show()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs before Shown. The combos must hold their "0" defaults and the two indexes must be set
    ''' before the first FillGridAccount, which reads them.
    ''' </summary>
    Private Sub FrmMovementItemsProvider_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Item numbers are typed with the keyboard layout forced to English.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the modal search form in mode "4" and writes the chosen number, NOR,
    ''' into the box. The To box and the name box do the same, and the name box uses NAMER.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "4"
                fNewForm.ShowDialog()
                CmbItemFromNo.Text = fNewForm.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "4"
                fNewForm.ShowDialog()
                CmbItemToNo.Text = fNewForm.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "4"
                fNewForm.ShowDialog()
                CmbItemName.Text = fNewForm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' In these lookup handlers a returned "0" leaves the current selection unchanged. Any other
    ''' value becomes the combo's SelectedValue.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "10"
                fNewForm.ShowDialog()
                If fNewForm.NOR <> "0" Then CmbGroups.SelectedValue = fNewForm.NOR
        End Select

    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "11"
                fNewForm.ShowDialog()
                If fNewForm.NOR <> "0" Then CmbClass.SelectedValue = fNewForm.NOR
        End Select

    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "13"
                fNewForm.ShowDialog()
                If fNewForm.NOR <> "0" Then CmbCompany.SelectedValue = fNewForm.NOR
        End Select

    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "14"
                fNewForm.ShowDialog()
                If fNewForm.NOR <> "0" Then CmbWarehouse.SelectedValue = fNewForm.NOR
        End Select

    End Sub

    ''' <summary>
    ''' Each combo is bound through filldataset and then set to 0, the value that FillGridAccount
    ''' and GetSum test against "0" as "no filter".
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim SqlItemCo As String
        Dim ds As New DataSet
        SqlItemCo = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, SqlItemCo, "1")
        CmbGroups.SelectedValue = 0
        Dim dsClass As New DataSet
        SqlItemCo = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, SqlItemCo, "1")
        CmbClass.SelectedValue = 0
        Dim dsCustomer As New DataSet
        ' The provider list is limited to the current branch and FrmValueCust=1.
        SqlItemCo = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, dsCustomer, SqlItemCo, "1")
        CmbProviderName.SelectedValue = 0
        Dim ds3 As New DataSet
        SqlItemCo = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, ds3, SqlItemCo, "1")
        CmbWarehouse.SelectedValue = 0
        Dim ds0 As New DataSet
        SqlItemCo = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds0, SqlItemCo, "1")
        CmbCompany.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Permissions 483 and 484 gate the show and print buttons. ProcessCmdKey checks the same
    ''' Enabled flags, so the F7 and F5 shortcuts follow them.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim _ClsPermissions As New ClsPermissions()
        BtnShow.Enabled = _ClsPermissions.HasPermission(PermissionString, 483)
        BtnPrint.Enabled = _ClsPermissions.HasPermission(PermissionString, 484)
    End Sub

    ''' <summary>
    ''' Enter moves focus like Tab. F7 runs the query, F5 prints and Escape closes, each only when
    ''' its button is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridAccount()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' PermissionString is read for the current user and branch before the buttons are enabled. The
    ''' first query runs whatever BtnShow's state is.
    ''' </summary>
    Private Sub FrmMovementItemsProvider_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub
    Private Sub BtnPrint_Click_1(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the Arabic or English report file and caption by language. The provider name is
    ''' added to the caption only when a provider is selected. The report receives Tb as it is,
    ''' including the separator and totals rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim StrGr As String = ""
            Dim UrlPath As String = ""
            Dim stCaption As String = ""
            If currentLanguage = "ar-Sa" Then
                UrlPath = Application.StartupPath & "\MovementItemsProvider.rpt"
                stCaption = " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                If CmbProviderName.SelectedValue <> 0 Then
                    stCaption = stCaption & " , أسم المورد :  " & CmbProviderName.Text & ""
                End If
            ElseIf currentLanguage = "en-Us" Then
                UrlPath = Application.StartupPath & "\MovementItemsProviderEng.rpt"
                stCaption = " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                If CmbProviderName.SelectedValue <> 0 Then
                    stCaption = stCaption & " , Supplier Name :  " & CmbProviderName.Text & ""
                End If
            End If
            Dim ObjRpt As New ClsReport
            ObjRpt.SetvaluesForReport("", Tb, UrlPath, "MoveProviderOrCustomer")
            Dim frm As New FrmMainReport
            frm.GetValue(2, stCaption, "", "", "")
            frm.Show()

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Renumbers S from 1 over the data rows each time rows are added. It stops at the separator
    ''' row, so the separator and totals rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim i As Integer = 1
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Row.IsNewRow Then Continue For
            If Row.Cells("ItemName").Value = "=======" Then Exit For
            Row.Cells("S").Value = i
            i += 1
        Next
    End Sub

    Private Sub CmbProviderName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim fNewForm As New FrmSearchData
                fNewForm.Frm = "21"
                fNewForm.ShowDialog()
                If fNewForm.NOR <> "0" Then CmbProviderName.SelectedValue = fNewForm.NOR
        End Select
    End Sub

    ''' <summary>
    ''' The name box switches the keyboard layout to the current UI language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
End Class
