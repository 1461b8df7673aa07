' Builds and runs a filtered query over ViewSalesPriceItems for purchase or purchase-return lines,
' shows the rows in DGVINVOICE with a separator row and a totals row, opens the source invoice on
' double-click and prints the same data through a Crystal report. LoadDispaySearchAddItem turns
' each non-default filter into a SQL clause plus a parameter, fills the shared dataset Tb, then
' calls ADDTotal and MoveRow. SumTotal, the grid handlers and BTNPRINTED all read that one table,
' so printing shows whatever the last query loaded. Callers set ProID or ItemsNo through Account,
' GetItem or GetItems before the form loads. Load uses them to prefill filters, and Shown clears
' them after applying permissions and running the first query.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports BasicData.FrmSearchData
Imports Classes.ClsClasses
Imports Classes.ClsPermissions
Imports Reports.ClsReport
Public Class FrmPricePurchaseItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared result set. Each query clears and refills its "ViewSalesPriceItems" table, which the
    ''' totals, the grid and the report all read.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every query. The command builder below is attached to it but only the select
    ''' command is used here.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Runs before Shown. It sets the filter defaults that the first query, run from Shown, depends
    ''' on.
    ''' </summary>
    Private Sub FrmPricePurchaseItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DTFrom.Text = Clsmain.GetSetting("D") ' اعداد الشاشة  واليوم الاول فى الشهر
        FillComboBoxes()
        ' Index 0 of CmbTypeInvoice adds no PayType filter, DUOrder index 3 sorts by DateGr, and
        ' CmbTypeDoc index 0 restricts to FrmValue 12 (purchases).
        CmbTypeInvoice.SelectedIndex = 0
        DUOrder.SelectedIndex = 3
        CmbTypeDoc.SelectedIndex = 0
        ' ProID is set through Account by the opening screen. The supplier name is looked up in
        ' the column for the current UI language, limited to FrmValueCust 1 in the current branch.
        If ProID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            End If
        End If
        ' ItemsNo comes from GetItem or GetItems. The item name is fetched by ItemID in the
        ' language-matching column.
        If ItemsNo <> "" Then        'فى حالة اختيار من شاشة الاصناف
            CmbItemNo.Text = ItemsNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
        End If


    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus

        Try
            ' Item numbers are typed in English. Any failure to switch the layout is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard follows the UI language because names are searched in the matching column.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the item search (kind "4") and copies the chosen number and name into
    ''' both item boxes. Under On Error Resume Next, a failing step is skipped and the next one
    ''' still runs.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Same item search as CmbItemNo_KeyUp, so either item box can open it.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the group search (kind "10"). A returned NOR of "0" means nothing was chosen, so
    ''' the current selection is kept.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Class search (kind "11"). It keeps the current value when the dialog returns "0".
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Company search (kind "13"). The "0" result leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "21"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCustomerName.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Cost-center search (kind "1"). Focus is returned to the combo afterwards.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Stores the supplier ID in the shared ProID. It only takes effect if called before this
    ''' form's Load, and Shown clears it afterwards.
    ''' </summary>
    Function Account(ByVal AccR As String)
        ProID = AccR
        Return Nothing
    End Function
    ''' <summary>
    ''' Stores the item number for Load to prefill. GetItems does the same.
    ''' </summary>
    Function GetItem(ByVal ItemR As String)
        ItemsNo = ItemR
        Return Nothing
    End Function
    ''' <summary>
    ''' Renumbers column S from 1 in display order. It stops at the separator row, whose PCName
    ''' "===========" is written by ADDTotal, so the separator and totals rows get no number.
    ''' Example: 3 data rows become 1, 2, 3 and the loop exits at row 4. Errors such as a missing
    ''' column are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    If r.Cells("PCName").Value = "===========" Then
                        Exit For
                    Else
                        r.Cells("S").Value = i
                        i += 1
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every filter combo uses SelectedValue 0 as "no filter", which LoadDispaySearchAddItem tests.
    ''' MainData rows are picked by MFrmValue: 2 groups, 17 classes, 5 branch cost centers, 6
    ''' companies. Suppliers are ProviderCustomers with FrmValueCust 1 in the current branch.
    ''' </summary>
    Sub FillComboBoxes()

        Dim ds As New DataSet
        Dim Str As String
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, Str, 1)
        CmbGroups.SelectedValue = 0
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbCustomerName, ds, Str, 1)
        CmbCustomerName.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, Str, 1)
        CmbClass.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, ds, Str, 2)
        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost center is configured, the combo is locked to it, so every query
        ' filters on that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, Str, 1)
        CmbCompany.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Enter becomes Tab to move between fields, and F7 reruns the query. F4 prints only if
    ''' BtnPrint was enabled by permission 196. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    Function GetItems(ByVal ItemR As String)
        ItemsNo = ItemR
        Return Nothing
    End Function

#Region "Load_SearchItem"
    ''' <summary>
    ''' Shows the wait form and pumps messages so it paints before the blocking query runs. It then
    ''' appends one clause per active filter to SerchAddItem3, adds the ORDER BY last, and fills Tb.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        Dim FrmWait As New FrmPleaseWait
        FrmWait.Show()
        Application.DoEvents()
        Try
            Dim SerchAddItem3 As String = ""
            Dim SerchAddItem4 As String = ""
            Dim Sort As String = ""
            Dim SerchAddItem1 As String = ""
            Dim SerchAddItem2 As String = ""

            ' These strings are bound to @DateFrom and @DateTo and reused in the report header.
            SerchAddItem1 = Format$("yyyy/MM/dd HH:mm", DTFrom.Text + " " + FromTime.Text)
            SerchAddItem2 = Format$("yyyy/MM/dd HH:mm", DTTo.Text + " " + ToTime.Text)
            ' The date clause is added only when both masked boxes hold more than the empty mask
            ' "/  /". DateGr and TimeIN are joined into one string and compared as text against
            ' the parameters.
            If (DTFrom.Text.Trim() <> "/  /" And DTTo.Text.Trim() <> "/  /") Then
                SerchAddItem3 = SerchAddItem3 + " And DateGr +' '+ TimeIN  BETWEEN @DateFrom AND @DateTo"
            End If

            ' LoadTreeGroup returns a code list that is inlined into the IN clause rather than
            ' passed as a parameter.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim MDString As String
                MDString = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                SerchAddItem3 = SerchAddItem3 + " And MDCodeGroup  in (" & MDString & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MDString As String
                MDString = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                SerchAddItem3 = SerchAddItem3 + " And MDCodeGroup1  in (" & MDString & ") "
            End If
            ' An item number gives an exact ItemID match. The @ItemID and @ItemName parameters are
            ' added further down whether or not their clauses exist.
            If CmbItemNo.Text.Trim() <> "" Then
                SerchAddItem3 = SerchAddItem3 + " And ItemID = @ItemID "
            End If
            If CmbItemName.Text.Trim() <> "" Then

                ' Substring match against both the Arabic and English name columns. The N''
                ' prefixes keep the concatenation Unicode.
                SerchAddItem3 = SerchAddItem3 + "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"


            End If
            ' The supplier clause and its @PrCuID parameter below must stay under the same
            ' condition.
            If CmbCustomerName.SelectedValue = "0" Then

            Else
                SerchAddItem3 = SerchAddItem3 & "  And PrCuID=@PrCuID"
            End If
            ' The class filter is tested against numeric 0, here and where @MDCodeGroup2 is added.
            If CmbClass.SelectedValue = 0 Then
            Else
                SerchAddItem3 = SerchAddItem3 & "  And MDCodeGroup2=@MDCodeGroup2"

            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim MDString As String
                ' The cost-center code list from LoadTreeCostCenter is inlined into the IN clause.
                MDString = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                SerchAddItem3 = SerchAddItem3 & " And CostCenterID  in (" & MDString & ") "
            End If
            ' CmbTypeInvoice index 1 filters PayType 0 and index 2 filters PayType 1. Index 0 adds
            ' nothing.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                SerchAddItem3 = SerchAddItem3 & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                SerchAddItem3 = SerchAddItem3 & "  And PayType=1"
            End If
            ' Index 0 selects purchases (FrmValue 12) and index 1 selects returns (13). The
            ' double-click handler opens the matching form for each value.
            If CmbTypeDoc.SelectedIndex = 0 Then
                SerchAddItem3 = SerchAddItem3 & " and FrmValue=12"
            ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                SerchAddItem3 = SerchAddItem3 & " and FrmValue=13"
            End If
            ' The ORDER BY goes at the end of SerchAddItem3, so all WHERE clauses must be appended
            ' before this block. Sort repeats the ordering for ROW_NUMBER, so S follows the
            ' display order. For index 2 the query sorts on Cast(InvoiceID as int), while the OVER
            ' clause uses plain InvoiceID.
            If DUOrder.SelectedIndex = 0 Then
                SerchAddItem3 = SerchAddItem3 + " Order By Price DESC"
                Sort = "Order By Price DESC"
            ElseIf DUOrder.SelectedIndex = 1 Then
                SerchAddItem3 = SerchAddItem3 + " Order By Price  ASC"
                Sort = "Order By Price  ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                SerchAddItem3 = SerchAddItem3 + " ORDER BY Cast(InvoiceID as int) "
                Sort = "Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 3 Then
                SerchAddItem3 = SerchAddItem3 + " Order By DateGr"
                Sort = "Order By DateGr"
            ElseIf DUOrder.SelectedIndex = 4 Then
                If currentLanguage = "ar-Sa" Then
                    SerchAddItem3 = SerchAddItem3 + " Order By PCName"
                    Sort = "Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    SerchAddItem3 = SerchAddItem3 + " Order By PCNameEng"
                    Sort = "Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 5 Then
                SerchAddItem3 = SerchAddItem3 + " Order By ItemID"
                Sort = "Order By ItemID"
            Else
                If currentLanguage = "ar-Sa" Then
                    SerchAddItem3 = SerchAddItem3 + " Order By ItemName"
                    Sort = "Order By ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    SerchAddItem3 = SerchAddItem3 + " Order By ItemNameEng"
                    Sort = "Order By ItemNameEng"
                End If
            End If
            ' Columns in the UI language are aliased to fixed names, so the grid columns and
            ' report fields are the same in both languages.
            Dim ItemName As String = ""
            Dim UnitName As String = ""
            Dim PCName As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                UnitName = "Units"
                PCName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                UnitName = "UnitsEng"
                PCName = "PCNameEng"
            End If
            ' Price is the net line value after discount divided by quantity, rounded to 2 places,
            ' and 0 when Quantity is 0. Example: NetDetails 105, DiscountDetails 5 and Quantity 4
            ' give Price 25, NetDetails 100, and OtherPrice 100 + TaxDetails 15 = 115.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(" & Sort & ") as S,InvNo as InvoiceID,DateGr,ItemID," & PCName & " as PCName," & ItemName & " as ItemName," & UnitName & " as Units,Quantity,QuantityBouns,case when Quantity=0 then 0 else Round(((NetDetails-DiscountDetails)/Quantity),2) End as Price, Round((NetDetails-DiscountDetails),2) as NetDetails,TaxDetails,Round((NetDetails-DiscountDetails+TaxDetails),2) as OtherPrice,FrmValue FROM ViewSalesPriceItems where BranchID=" & BranchID & " " & SerchAddItem3 & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", SerchAddItem1)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", SerchAddItem2)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            ' These two parameters are added only when their clauses were appended above.
            If Not CmbCustomerName.SelectedValue = "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@PrCuID", CmbCustomerName.SelectedValue)
            End If
            If Not CmbClass.SelectedValue = 0 Then
                Ad.SelectCommand.Parameters.AddWithValue("@MDCodeGroup2", CmbClass.SelectedValue)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing also removes the separator and totals rows of the previous run before Fill
            ' adds the new rows.
            Tb.Clear()
            ' The table name "ViewSalesPriceItems" is what SumTotal, ADDTotal and the report look
            ' up.
            Ad.Fill(Tb, "ViewSalesPriceItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewSalesPriceItems")
            ' Totals are added after binding, so the extra rows appear in the grid and are
            ' renumbered by RowsAdded up to the separator.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' This runs after the Try block, so it also runs when the query failed. The wait form is
        ' closed either way.
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub
    ''' <summary>
    ''' Puts the current cell on the last row, the totals row after ADDTotal, so the grid scrolls to
    ''' the bottom.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "DGVINVOICE"

    ''' <summary>
    ''' Opens the source document for the clicked row. The separator and totals rows have no
    ''' InvoiceID, so they fall through. FrmValue 12 opens the purchase form and 13 the return form,
    ''' each sized from its stored width unless that is "0". Each form is shown as a child of this
    ''' form's MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString() <> "" Then
                If Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value) = 12 Then
                    Dim EditInvoice As New FrmPurchaseInvoices
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then
                        EditInvoice.Width = Clsmain.GetSizeWForm("Purch")
                    End If
                    ' GetInvoiceRef maps the displayed InvNo to the reference that GetTypeAddj
                    ' expects.
                    EditInvoice.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString()))
                    EditInvoice.MdiParent = Me.MdiParent
                    EditInvoice.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value) = 13 Then
                    Dim EditInvoice As New FrmReturnPurchasesInvoices
                    If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                        EditInvoice.Width = Clsmain.GetSizeWForm("RPurch")
                    End If
                    EditInvoice.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString()))
                    EditInvoice.MdiParent = Me.MdiParent
                    EditInvoice.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums one column of the loaded table, passes the result through Val and rounds it to 2
    ''' places. An empty table gives a DBNull sum, which becomes 0. Any error, such as a bad column
    ''' name, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewSalesPriceItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Appends a separator row, then a totals row labelled by GetMsg("TotalN"). PCName must stay
    ''' exactly "===========" because RowsAdded stops numbering on that text. The separator's
    ''' numeric cells are empty, so the sums that follow ignore it. Price is not totalled.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim newRoww As DataRow = Tb.Tables("ViewSalesPriceItems").NewRow()
            newRoww("DateGr") = "======"
            newRoww("ItemID") = "==========="
            newRoww("Units") = "====="
            newRoww("PCName") = "==========="
            Tb.Tables("ViewSalesPriceItems").Rows.Add(newRoww)
            Dim newRow As DataRow = Tb.Tables("ViewSalesPriceItems").NewRow()
            newRow("PCName") = Clsmain.GetMsg("TotalN")
            newRow("Quantity") = SumTotal("Quantity")
            newRow("QuantityBouns") = SumTotal("QuantityBouns")
            newRow("NetDetails") = SumTotal("NetDetails")
            newRow("OtherPrice") = SumTotal("OtherPrice")
            newRow("TaxDetails") = SumTotal("TaxDetails")
            Tb.Tables("ViewSalesPriceItems").Rows.Add(newRow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling the event suppresses the grid's default error dialog for values that do not fit a
    ''' column. The body does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

#End Region

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the report file by UI language and by ChAddTax (tax variant), and the header by
    ''' document type. It passes the current Tb, including the separator and totals rows, to the
    ''' report. For a CmbTypeDoc index other than 0 or 1, the header stays empty.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SerchAddItem1 As String = ""
            Dim SerchAddItem2 As String = ""
            ' These date strings are built the same way as in LoadDispaySearchAddItem, so the
            ' header shows the values the query received.
            SerchAddItem1 = Format$("yyyy/MM/dd HH:mm", DTFrom.Text + " " + FromTime.Text)
            SerchAddItem2 = Format$("yyyy/MM/dd HH:mm", DTTo.Text + " " + ToTime.Text)
            Dim RPT As String = ""
            Dim HEADER As String = ""
            If currentLanguage = "ar-Sa" Then
                If ChAddTax.Checked = True Then
                    ' Report files are loaded from the application's startup folder.
                    RPT = Application.StartupPath & "\PurchasesPriceItemsTax.rpt"
                Else
                    RPT = Application.StartupPath & "\PurchasesPriceItems.rpt"
                End If
                If CmbTypeDoc.SelectedIndex = 0 Then
                    HEADER = "تقرير حركة أسعار شراء الأصناف من تاريخ : " + SerchAddItem1 + "  إلى تاريخ : " + SerchAddItem2 + ""
                ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                    HEADER = "تقرير حركة أسعار مرتجعات شراء الأصناف من تاريخ : " + SerchAddItem1 + " إلى تاريخ : " + SerchAddItem2 + ""
                End If
            ElseIf currentLanguage = "en-Us" Then
                If ChAddTax.Checked = True Then
                    RPT = Application.StartupPath & "\PurchasesPriceItemsTaxEng.rpt"
                Else
                    RPT = Application.StartupPath & "\PurchasesPriceItemsEng.rpt"
                End If
                If CmbTypeDoc.SelectedIndex = 0 Then
                    HEADER = " Report Of Price Purchase Items From Date : " + SerchAddItem1 + " To Date : " + SerchAddItem2 + ""
                ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                    HEADER = " Report Of Price Return Purchase Items From Date : " + SerchAddItem1 + " To Date : " + SerchAddItem2 + ""
                End If

            End If
            Dim RE As New Reports.ClsReport
            ' Hands the whole dataset and the table name to the report class, then opens the
            ' viewer with the header text.
            RE.SetvaluesForReport("", Tb, RPT, "ViewSalesPriceItems")
            Dim Frm As New Reports.FrmMainReport
            Frm.GetValue(2, HEADER, "", "", "")
            Frm.Show()
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    Private Sub FrmPricePurchaseItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        'PermissionString
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        'get the definitions in the code
        SetThisFormPermissions()
        ' The first query runs after permissions are applied. ProID and ItemsNo are then cleared
        ' so a later instance does not inherit the prefilled filters.
        LoadDispaySearchAddItem()
        ItemsNo = ""
        ProID = ""

    End Sub


    'لتحديد صلاحيات الاستخدام للشاشة
    Private Sub SetThisFormPermissions()
        ' Permission 195 enables BtnShow and 196 enables BtnPrint. The F4 shortcut checks
        ' BtnPrint.Enabled, so it follows 196 too.
        Dim CLSPER As New ClsPermissions
        Me.BtnShow.Enabled = CLSPER.HasPermission(PermissionString, 195)
        Me.BtnPrint.Enabled = CLSPER.HasPermission(PermissionString, 196)

    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub ChAddTax_CheckedChanged(sender As Object, e As EventArgs) Handles ChAddTax.CheckedChanged
        Try
            ' Column visibility changes only once the grid has a current row, so toggling before
            ' any data is loaded has no effect on the columns. Showing the tax columns hides
            ' PCName, which matches the tax report layout chosen by BTNPRINTED.
            If DGVINVOICE IsNot Nothing AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then
                If ChAddTax.Checked = False Then
                    DGVINVOICE.Columns("OtherPrice").Visible = False
                    DGVINVOICE.Columns("TaxDetails").Visible = False
                    DGVINVOICE.Columns("PCName").Visible = True
                Else
                    DGVINVOICE.Columns("OtherPrice").Visible = True
                    DGVINVOICE.Columns("TaxDetails").Visible = True
                    DGVINVOICE.Columns("PCName").Visible = False

                End If


            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
