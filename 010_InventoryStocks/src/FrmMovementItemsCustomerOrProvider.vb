' Builds a per-item stock movement report for the current branch, financial period and date range,
' optionally narrowed by group, company, class, item number range, item name, customer, provider
' and warehouse. FillGridAccount turns the filter controls into one SQL query, using GetSum for
' the per-invoice-kind quantity subqueries, and fills the shared dataset Tb. SumQty then works out
' Diff and Net for each row, ADDTotal appends a separator row and a totals row, and MoveRow
' selects the last row. On Load the combo boxes are filled and set to 0, which means no filter. On
' Shown the permissions are read before the first fill, and BTNPRINTED hands the same Tb to the
' report viewer.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmMovementItemsCustomerOrProvider

    Dim Clsmain As New Classes.ClsClasses

    ' Instance of the SQL data adapter, that used to give the data to table
    Dim Tb As New DataSet
    ''' <summary>
    ''' Ad and cmd are replaced on every FillGridAccount call, so they always belong to the latest
    ''' query.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the report query from the current filters, fills Tb, computes derived columns and
    ''' totals, and binds the grid; it runs from BtnShow, from F7, and once when the form is first
    ''' shown.
    ''' </summary>
    Private Sub FillGridAccount()

        Dim FmM As New Classes.FrmPleaseWait
        FmM.Show()
        ' DoEvents lets the wait form paint before the blocking database call below takes over the
        ' UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            ' Stff collects item-level WHERE clauses and ends with ORDER BY, AddRep holds the
            ' invoice-header customer/provider condition, CW holds the warehouse condition, and SN
            ' holds the sort column.
            Dim Stff As String = ""
            Dim AddRep As String = ""
            Dim CW As String = ""
            Dim SN As String = ""
            '------------Add Group------------------------------'
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim GDStr As String
                Dim CDStr As String = ""
                GDStr = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, CDStr, 2)
                Stff &= " And MDCodeGroup  in (" & GDStr & ") "
            End If
            '------------Add Group------------------------------'
            '------------Add Company------------------------------'
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim GDStr1 As String
                Dim CDStr1 As String = ""
                ' Same pattern for company, using MFrmValue 6 to match how CmbCompany is filled.
                GDStr1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, CDStr1, 6)
                Stff &= " And MDCodeGroup1  in (" & GDStr1 & ") "
            End If
            '------------Add Company------------------------------'
            '------------Add Class------------------------------'
            If CmbClass.SelectedValue = 0 Then
            Else
                Stff &= "  And MDCodeGroup2=@ClassID"
            End If
            '------------Add Class------------------------------'


            If Not CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                Stff &= " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Not CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim = "" Then
                Stff &= " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                Stff &= " And ItemID = @ItemToNo"
            End If

            '------------Add ItemName------------------------------'
            If Not CmbItemName.Text.Trim = "" Then
                ' The name text is wrapped in wildcards and tested against both name columns, so
                ' it matches in either language whatever the UI language is.
                Stff &= "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            '----------------------------------------'

            If CmbCustomerName.SelectedValue <> "0" And CmbProviderName.SelectedValue <> "0" Then
                AddRep &= " And (PrCuID=@CustomerID Or PrCuID=@ProviderID)"
            ElseIf CmbCustomerName.SelectedValue <> "0" And CmbProviderName.SelectedValue = "0" Then
                AddRep &= " And PrCuID=@CustomerID"
            ElseIf CmbCustomerName.SelectedValue = "0" And CmbProviderName.SelectedValue <> "0" Then
                AddRep &= " And PrCuID=@ProviderID"
            End If

            If CmbWarehouse.SelectedValue = "0" Then
            Else
                CW &= "  And WareHouseID=@WarehouseID"
            End If
            ' Keeps only items that appear in invoice details whose invoice header falls in this
            ' branch, financial period and date range, has FrmValue 9, 10, 12 or 13 and passes the
            ' party condition; CW is applied to the detail rows, not the header.
            Stff &= " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and DateGr>=@DateFrom and DateGr<=@DateTo and FinancialID=" & FinancialID & " and FrmValue in (9,10,12,13) " & AddRep & ")" & CW & ")"
            Dim ItemN As String
            ItemN = ""
            ' ItemN picks which name column is shown as ItemName, following the UI language.
            If currentLanguage = "ar-Sa" Then
                ItemN = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemN = "ItemNameEng"
            End If


            ' ORDER BY is appended last because Stff forms the tail of the query; SN repeats the
            ' same column so ROW_NUMBER numbers S in the order the rows are displayed.
            If CmbOrder.SelectedIndex = 0 Then
                Stff &= " Order by ItemID"
                SN = "ItemID"

            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Stff &= " Order by ItemName"
                    SN = "ItemName"

                ElseIf currentLanguage = "en-Us" Then
                    Stff &= " Order by ItemNameEng"
                    SN = "ItemNameEng"

                End If
            End If
            ' OtyO sums QuantityIn from Quantity for the item in this branch (and warehouse when
            ' chosen) with no date limit; QtyIn is kind 12 minus kind 13, QtyOut is kind 9 minus
            ' kind 10; PriceCost is the largest UnitPriceAverage for the item's own unit, or 0;
            ' Diff and Net start at 0.00 and are filled by SumQty.
            Ad = New SqlDataAdapter("select ROW_NUMBER() OVER(ORDER BY " & SN & ") as S,ItemID," & ItemN & " as ItemName,Round(isnull((Select sum(QuantityIn) from Quantity where Quantity.ItemID=Items.ItemID and BranchID=" & BranchID & "" & CW & "),0),2) as OtyO, Round(" & GetSum(CType(12, String)) & "-" & GetSum(CType(13, String)) & ",2) as QtyIn,Round(" & GetSum(CType(9, String)) & "-" & GetSum(CType(10, String)) & ",2) as QtyOut , 0.00 as Diff,(isnull((select max(UnitPriceAverage) from UnitsItems where UnitsItems.ItemID=Items.ItemID and UnitsItems.UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & BranchID & "),0)) as PriceCost,0.00 as Net from Items where  ID<>0 " & Stff & "", SqlConstring)
            ' Every parameter is added whether or not its clause was appended, so the query text
            ' and the parameter list never need to agree on which filters are active.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            ' Dates are passed as the pickers' text, so the database converts them when comparing
            ' with DateGr.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' If(..., DBNull.Value) sends a database null when a combo has no SelectedValue at
            ' all.
            Ad.SelectCommand.Parameters.AddWithValue("@ClassID", If(CmbClass.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerID", If(CmbCustomerName.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@ProviderID", If(CmbProviderName.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@WarehouseID", If(CmbWarehouse.SelectedValue, DBNull.Value))
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated run from appending new rows after the old results
            ' and old total rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsMove")
            ' SumQty must run before ADDTotal, because the totals sum the Diff and Net values that
            ' SumQty writes.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsMove")
            ADDTotal()
            MoveRow()

        Catch ex As Exception
        End Try
        ' This runs outside the Try, so the wait form is closed whether the fill succeeded or
        ' failed.
        Clsmain.DBOperation()
        FmM.Close()
    End Sub

#Region "MoveRows"
    ''' <summary>
    ''' Moves the grid's current cell to the ItemID column of the last row, which after ADDTotal is
    ''' the totals row.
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
    ''' For each row, Diff = OtyO + QtyIn - QtyOut and Net = PriceCost * Diff, each rounded to 2
    ''' places; e.g. 10 + 5 - 3 = 12, and 2.5 * 12 = 30.
    ''' </summary>
    Sub SumQty()
        For i As Integer = 0 To Tb.Tables("ViewItemsMove").Rows.Count - 1
            Tb.Tables("ViewItemsMove").Rows(i)("Diff") = Math.Round(Val(Tb.Tables("ViewItemsMove").Rows(i)("OtyO")) + Val(Tb.Tables("ViewItemsMove").Rows(i)("QtyIn")) - Val(Tb.Tables("ViewItemsMove").Rows(i)("QtyOut")), 2)
            Tb.Tables("ViewItemsMove").Rows(i)("Net") = Math.Round(Val(Tb.Tables("ViewItemsMove").Rows(i)("PriceCost")) * Val(Tb.Tables("ViewItemsMove").Rows(i)("Diff")), 2)
        Next
    End Sub

    ''' <summary>
    ''' Returns a SQL subquery text, not a number: the summed quantity of the current item over
    ''' invoices of kind NoR in the date range. Kinds 12 and 13 are filtered by the chosen provider,
    ''' kinds 9 and 10 by the chosen customer, and for any other kind the function returns Nothing.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        Dim Str1 As String = ""
        Dim Str2 As String = ""
        Dim Str3 As String = ""
        '---------------------------------------------------

        If CmbCustomerName.SelectedValue <> "0" Then
            Str1 &= "  And PrCuID=@CustomerID"
        End If
        If CmbProviderName.SelectedValue <> "0" Then
            Str2 &= "  And PrCuID=@ProviderID"
        End If
        If CmbWarehouse.SelectedValue <> "0" Then
            Str3 &= "  And WareHouseID=@WarehouseID"
        End If

        '-----------------------------------------------Quantity In-------------------------------------------------
        If NoR = 12 Or NoR = 13 Then
            ' Each detail line counts as (Quantity + QuantityBouns) * QuantityFull; e.g. 4 + 1
            ' bonus with QuantityFull 12 adds 60.
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  and DateGr>=@DateFrom and DateGr<=@DateTo " & Str2 & " )" & Str3 & ")"
            Exit Function
        End If

        '-----------------------------------------------Quantity Out-------------------------------------------------
        If NoR = 9 Or NoR = 10 Then
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & NoR & "  and DateGr>=@DateFrom and DateGr<=@DateTo " & Str1 & " )" & Str3 & ")"
            Exit Function
        End If

    End Function
    ' Function Sum Total
    Public Function SumTotal(ByVal T As String)
        ' DataTable.Compute sums the named column over every row currently in the table; any
        ' failure, such as a missing table, yields 0.
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewItemsMove").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ' Add Total
    Private Sub ADDTotal()
        ' Adds two rows: a separator filled with "=" marks and zeros, then a totals row. The
        ' separator's zeros leave the sums unchanged even though it is already in the table when
        ' SumTotal runs.
        Try
            Dim r As DataRow
            r = Tb.Tables("ViewItemsMove").NewRow
            r("ItemID") = "====="
            r("ItemName") = "======="
            r("OtyO") = 0
            r("QtyIn") = 0
            r("QtyOut") = 0
            r("Diff") = 0
            r("PriceCost") = 0
            r("Net") = 0
            Tb.Tables("ViewItemsMove").Rows.Add(r)

            Dim r2 As DataRow
            r2 = Tb.Tables("ViewItemsMove").NewRow
            ' The totals row leaves ItemID unset, so its cell shows as empty; the double-click
            ' handler relies on that to ignore it.
            r2("ItemName") = Clsmain.GetMsg("TotalN")
            r2("OtyO") = SumTotal("OtyO")
            r2("QtyIn") = SumTotal("QtyIn")
            r2("QtyOut") = SumTotal("QtyOut")
            r2("Diff") = SumTotal("Diff")
            r2("PriceCost") = SumTotal("PriceCost")
            r2("Net") = SumTotal("Net")

            Tb.Tables("ViewItemsMove").Rows.Add(r2)
        Catch ex As Exception
        End Try
    End Sub

#End Region

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' An empty ItemID (the totals row) stops here; otherwise the shared ItemNo is set to
            ' the clicked item before FrmMovementItems is opened inside the same MDI parent.
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString = "" Then Exit Sub
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
            Dim Frm As New FrmMovementItems
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmMovementItemsCustomerOrProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start date comes from the stored setting "D", and the sort defaults to item number
        ' before the combos are filled.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Item number boxes always switch the keyboard to English input.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog (Frm "4") and copies the chosen number back; the
    ''' item-to box and the item-name box below do the same, the name box copying NAMER instead.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemFromNo.Text = FrmSearchData.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemToNo.Text = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemName.Text = FrmSearchData.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' For the lookup combos, a returned NOR of "0" means nothing was picked, so the current
    ''' selection is kept; each combo passes its own Frm code to the search dialog.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "10"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "11"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbClass.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "13"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "14"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills the item autocomplete and every filter combo, then sets each combo to value 0, which
    ''' FillGridAccount and GetSum read as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Str As String
        Dim DsItem As DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        '-----------------------------------------Fill Group---------------------------------
        DsItem = New DataSet
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, DsItem, Str, "1")
        CmbGroups.SelectedValue = 0
        '-----------------------------------------Fill Class---------------------------------
        Dim DsProj As DataSet
        DsProj = New DataSet
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, DsItem, Str, "1")
        CmbClass.SelectedValue = 0
        '-----------------------------------------Fill Customer---------------------------------

        Dim DsCust As DataSet
        DsCust = New DataSet
        ' Customers and providers come from the same table for this branch, told apart by
        ' FrmValueCust 0 or 1.
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, DsCust, Str, "1")
        CmbCustomerName.SelectedValue = 0
        '-----------------------------------------Fill Provider---------------------------------

        Dim DsProv As DataSet
        DsProv = New DataSet
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbProviderName, DsProv, Str, "1")
        CmbProviderName.SelectedValue = 0
        '-----------------------------------------Fill Warehouse---------------------------------

        Dim DsWa As DataSet
        DsWa = New DataSet
        Str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, DsWa, Str, "1")
        CmbWarehouse.SelectedValue = 0
        '-----------------------------------------Fill Analysis 1---------------------------------

        Dim DsAnalysis1 As DataSet
        DsAnalysis1 = New DataSet
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, DsAnalysis1, Str, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Enables Show and Print from the permission string loaded in the Shown handler; ProcessCmdKey
    ''' checks these same Enabled flags before running the F7 and F5 shortcuts.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Dim Prm As New Classes.ClsPermissions

        BtnShow.Enabled = Prm.HasPermission(PermissionString, 334)
        BtnPrint.Enabled = Prm.HasPermission(PermissionString, 335)

    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields, F7 shows the report, F5 prints it, and
    ''' Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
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
        If keyData = Keys.Escape Then Me.Close()

    End Function
    Private Sub CmbCustomerName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "20"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbProviderName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "21"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbProviderName.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmMovementItemsCustomerOrProvider_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The user's permission string for this branch is loaded before SetThisFormPermissions
        ' reads it, and the first fill runs only after that.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub


    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints whatever Tb holds from the last FillGridAccount, including the separator and totals
    ''' rows, using the Arabic or English report file and a caption built from the date range and
    ''' any chosen customer or provider names.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SearchString1 As String = ""
            Dim ReportName As String = ""
            Dim SearchString As String = ""
            '---------------------Check Language-------------------------------------'
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath() & "\MovementItemsCustomerProvider.rpt"
                SearchString = " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                If CmbCustomerName.SelectedValue <> 0 Then
                    SearchString &= " , أسم العميل :  " & CmbCustomerName.Text
                End If
                If CmbProviderName.SelectedValue <> 0 Then
                    SearchString &= " , أسم المورد :  " & CmbProviderName.Text
                End If
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath() & "\MovementItemsCustomerProvidereng.rpt"
                SearchString = " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                If CmbCustomerName.SelectedValue <> 0 Then
                    SearchString &= " , Customer Name :  " & CmbCustomerName.Text
                End If
                If CmbProviderName.SelectedValue <> 0 Then
                    SearchString &= " , Supplier Name :  " & CmbProviderName.Text
                End If

            End If

            '-----------------------------------------------------------------------'
            Dim Rp As New Reports.ClsReport
            ' The report is bound to the ViewItemsMove table name, the same name FillGridAccount
            ' uses when filling Tb.
            Rp.SetvaluesForReport("", Tb, ReportName, "ViewItemsMove")
            Dim Fr As New Reports.FrmMainReport
            Fr.GetValue(2, SearchString, "", "", "")
            Fr.Show()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The item name box switches the keyboard to the UI language, so typed names match that
    ''' language's name column.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
End Class
