' Builds a per-item report, for the current branch and financial period and a date range, of
' quantities and values from invoice lines of FrmValue 9 (QtyIn, QtyAmount) and FrmValue 10
' (RQtyIn, RQtyAmount), then nets each pair and appends a separator row and a totals row.
' FillGridAccount turns the filter controls into SQL text, asks GetSum for one correlated subquery
' per summed column, and fills the shared DataSet Tb. SumQty, ADDTotal and MoveRow then work on
' that same table, which the grid shows and BTNPRINTED hands to the report. The Shown event loads
' permissions and runs the first fill. F7, F5 and Escape trigger show, print and close.
Imports System.Data.SqlClient
Public Class FrmMovementItemsCustomer
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the one result table "MoveProviderOrCustomer". It is cleared and refilled on each
    ''' refresh, and it stays bound to the grid and is passed to the report as is.
    ''' </summary>
    Dim Tb As New DataSet

    Dim Ad As SqlDataAdapter

    Dim cmd As SqlCommandBuilder
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the whole refresh. It builds the filter, queries, computes the net columns, binds the
    ''' grid, appends the total rows and selects the last row. Any exception is swallowed, and the
    ''' wait form still closes because the close comes after the Try block.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim FRM As New Classes.FrmPleaseWait
        FRM.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim ReFilter = ""
            Dim whseFilter As String = ""
            Dim ContainerName = ""
            Dim GRP = ""
            Dim containerGrp = ""
            Dim GRP1 = ""
            Dim ContainerGrp1 = ""
            ' A combo value of "0" means no filter. Otherwise LoadTreeGroup's result is pasted
            ' inside IN (...), so it must be a comma-separated list of codes.
            If CmbGroups.SelectedValue = "0" Then
            Else
                GRP = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, containerGrp, 2)
                ReFilter = ReFilter & " And MDCodeGroup  in (" & GRP & ") "

            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                GRP1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, ContainerGrp1, 6)
                ReFilter = ReFilter & " And MDCodeGroup1  in (" & GRP1 & ") "

            End If
            ' Compared with the number 0, not the string "0" as the other combos are.
            If CmbClass.SelectedValue = 0 Then
            Else
                ReFilter = ReFilter & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""

            End If

            ' If both item numbers are given, a BETWEEN range is used. If only one is given, it is
            ' an exact match on that number. For example, From "A10" with To empty gives ItemID =
            ' N'A10'. Single quotes are doubled so that typed text stays inside the literal.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                ReFilter = ReFilter & " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                ReFilter = ReFilter & " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                ReFilter = ReFilter & " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            End If
            ' Substring match against either the Arabic or the English item name, whichever
            ' language is shown.
            If CmbItemName.Text.Trim <> "" Then
                ReFilter = ReFilter & "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
            End If

            'تعريف الفلتر في جمله الاستعام 
            If CmbProviderName.SelectedValue = "0" Then
            Else
                ' Despite its name, whseFilter here carries the customer condition. It goes into
                ' the AllInvoices (header) subquery, while ContainerName carries the conditions on
                ' detail lines.
                whseFilter = whseFilter & " And PrCuID=" & CmbProviderName.SelectedValue & ""
            End If

            If ChAddJoinItem.Checked = True Then
                ContainerName = " And ProductItem='0'"
            End If
            If CmbWarehouse.SelectedValue = "0" Then
            Else
                ContainerName = ContainerName & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""

            End If

            ' Keeps only items that have at least one detail line on a type 9 or 10 invoice
            ' matching the branch, period, dates, customer, ProductItem and warehouse. The PayType
            ' choice is not part of this condition, so an item can still appear with all sums
            ' zero. Dates are compared as the text of the date pickers.
            ReFilter = ReFilter & " And  ItemID In (Select ItemID from  AllInvoicesDetails where InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' and FinancialID=" & FinancialID & " and FrmValue in (9,10) " & whseFilter & ") " & ContainerName & ")"
            ' The name column selected for display follows the UI language. Other language values
            ' leave NAME empty.
            Dim NAME = ""
            If currentLanguage = "ar-Sa" Then
                NAME = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                NAME = "ItemNameEng"
            End If
            Dim Order = ""
            'ترتيب بحسب اختيار المستخدم
            If CmbOrder.SelectedIndex = 0 Then
                ReFilter = ReFilter & " Order by ItemID"
                Order = "ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then

                If currentLanguage = "ar-Sa" Then

                    ReFilter = ReFilter & " Order by ItemName"
                    Order = "ItemName"
                ElseIf currentLanguage = "en-Us" Then

                    ReFilter = ReFilter & " Order by ItemNameEng"
                    Order = "ItemNameEng"
                End If
            End If
            ' Each summed column is a correlated subquery from GetSum, rounded to 2 decimals.
            ' NetQty and NetAmount come back as 0.00 placeholders that SumQty fills in on the
            ' client. ID<>0 leaves out the item with ID zero.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY " & Order & ") as S,ItemID," & NAME & " as ItemName, Round(isnull(" & GetSum("QP") & ",0),2) as QtyIn,Round(isnull(" & GetSum("RQP") & ",0),2) as RQtyIn, Round(isnull(" & GetSum("NP") & ",0),2) as QtyAmount,Round(isnull(" & GetSum("RNP") & ",0),2) as RQtyAmount  , 0.00 as NetQty, 0.00 as NetAmount from Items where  ID<>0 " & ReFilter & "", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first drops the previous results, including the old separator and total
            ' rows, so repeated refreshes do not pile up rows.
            Tb.Clear()
            Ad.Fill(Tb, "MoveProviderOrCustomer")

            ' Must run before ADDTotal, because the totals row sums NetQty and NetAmount. Running
            ' it earlier also keeps the separator and totals rows out of the per-row netting.
            SumQty()
            DGVINVOICE.DataSource = Tb.Tables("MoveProviderOrCustomer")
            ' Rows added after binding still show in the grid, because the grid is bound to this
            ' same DataTable.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        FRM.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the last grid row. After ADDTotal, that is the totals row.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    'حساب كميه الوارد وكميه الصادر 

    Sub SumQty()
        ' Computes the net columns row by row. For example, QtyIn 12.5 and RQtyIn 2.25 give NetQty
        ' 10.25, and QtyAmount 300 and RQtyAmount 45.5 give NetAmount 254.5. The SQL isnull calls
        ' mean these columns are never null here.
        For i As Integer = 0 To Tb.Tables("MoveProviderOrCustomer").Rows.Count - 1
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetQty") = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyIn")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyIn")), 2)
            Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("NetAmount") = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("QtyAmount")) - Val(Tb.Tables("MoveProviderOrCustomer").Rows(i).Item("RQtyAmount")), 2)
        Next

    End Sub

    ''' <summary>
    ''' Returns SQL text, not a number. The fragment refers to Items.ItemID, so it only works inside
    ''' FillGridAccount's SELECT ... FROM Items. The local ReFilter holds the header conditions
    ''' (customer and PayType), and whseFilter holds the detail-line conditions (ProductItem and
    ''' warehouse).
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        Dim ReFilter = ""
        Dim whseFilter = ""
        If CmbProviderName.SelectedValue = "0" Then
        Else
            ReFilter = ReFilter & "  And PrCuID=" & CmbProviderName.SelectedValue & ""
        End If
        '/*تعريف فلتر بحسب اختيار المستخدم نوع الفاتورة*/
        If CmbTypeInvoice.SelectedIndex = 1 Then
            'مرتبطه بصندوق/بنك
            ReFilter = ReFilter & "  And PayType=0"
        ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
            'نقدي
            ReFilter = ReFilter & "  And PayType=1"
        End If
        '/*استبعاد الاصناف المرتبطة بشكل فرعي */ 
        If ChAddJoinItem.Checked = True Then
            whseFilter = " And ProductItem='0'"
        End If
        If CmbWarehouse.SelectedValue = "0" Then
        Else
            whseFilter = whseFilter & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
        End If
        ' Quantities are converted to the base unit by multiplying by QuantityFull. For example, 3
        ' units plus 1 bonus with QuantityFull 12 counts as 48.
        If NoR = "QP" Then
            '/*حساب كميات الوارد بوحدة الاساسية*/ 
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where  AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =9 and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' " & ReFilter & " )" & whseFilter & ")"
        ElseIf NoR = "RQP" Then
            '/*حساب كميات الوارد مردود بوحدة الاساسية*/
            GetSum = "(Select isnull(SUM((Quantity+QuantityBouns)*(QuantityFull)),0) from  AllInvoicesDetails where  AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where  BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =10 and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "' " & ReFilter & " )" & whseFilter & ")"
        ElseIf NoR = "NP" Then
            '/*حساب قيمه الوارد */

            If ChAddTax.Checked = True Then
                GetSum = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where  AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =9 and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "'  " & ReFilter & " )" & whseFilter & ")"
            Else
                'بدون ضريبه
                GetSum = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where  AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =9 and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "'  " & ReFilter & " )" & whseFilter & ")"
            End If

        ElseIf NoR = "RNP" Then
            '/*حساب قيمه الوارد مردود*/
            If ChAddTax.Checked = True Then
                GetSum = "(Select isnull(SUM(NetDetails),0) from  AllInvoicesDetails where  AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =10 and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "'  " & ReFilter & " )" & whseFilter & ")"
            Else
                'بدون ضريبه
                GetSum = "(Select isnull(SUM(NetDetails-TaxDetails),0) from  AllInvoicesDetails where  AllInvoicesDetails.ItemID=Items.ItemID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from  AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue =10 and DateGr>='" & DTFrom.Text & "' and DateGr<='" & DTTo.Text & "'  " & ReFilter & " )" & whseFilter & ")"
            End If

        End If

    End Function
    ''' <summary>
    ''' Sums a column of Tb with DataTable.Compute and rounds it to 2 decimals. On an empty table,
    ''' Compute returns DBNull, whose text Val turns into 0. Any error, such as a wrong column name,
    ''' also yields 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("MoveProviderOrCustomer").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    ''' <summary>
    ''' Appends two rows to the result table. The first is a visual separator with all amounts at
    ''' zero, so it does not change the sums taken after it. The second is the totals row, labelled
    ''' with the "TotalN" message, and its ItemID is left unset.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim newRow As DataRow
            'إضافة سطر للمجاميع

            newRow = Tb.Tables("MoveProviderOrCustomer").NewRow()
            newRow("ItemID") = "====="
            newRow("ItemName") = "======="
            newRow("QtyIn") = 0
            newRow("RQtyIn") = 0
            newRow("QtyAmount") = 0
            newRow("RQtyAmount") = 0
            newRow("NetQty") = 0
            newRow("NetAmount") = 0
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(newRow)

            newRow = Tb.Tables("MoveProviderOrCustomer").NewRow()
            ' Each SumTotal call runs after the separator is added, but because that row holds
            ' zeros, the totals equal the sum of the item rows alone.
            newRow("ItemName") = Clsmain.GetMsg("TotalN")
            newRow("QtyIn") = SumTotal("QtyIn")
            newRow("RQtyIn") = SumTotal("RQtyIn")
            newRow("NetQty") = SumTotal("NetQty")
            newRow("NetAmount") = SumTotal("NetAmount")
            newRow("QtyAmount") = SumTotal("QtyAmount")
            newRow("RQtyAmount") = SumTotal("RQtyAmount")
            Tb.Tables("MoveProviderOrCustomer").Rows.Add(newRow)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Rows without an ItemID, such as the totals row, do not open the detail form.
            If DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString = "" Then Exit Sub
            ' Passes the chosen item through the shared ItemNo value before FrmMovementItems is
            ' created. The join-item checkbox state is copied to it as well.
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
            Dim Fr As New FrmMovementItems
            Fr.MdiParent = Me.MdiParent
            Fr.ChAddJoinItem.Checked = ChAddJoinItem.Checked
            Fr.Show()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the start date from setting "D" and the default combo indexes, and fills the filter
    ''' combos. Data is not loaded here but in Shown, after permissions are read.
    ''' </summary>
    Private Sub FrmMovementItemsCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()

    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search (code "4") and puts the chosen number into the field,
    ''' replacing the text even when nothing was picked. On Error Resume Next skips any failure.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemFromNo.Text = frm.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemToNo.Text = frm.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemName.Text = frm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' For the lookup combos, a search result of "0" means nothing was chosen, so the current
    ''' selection is kept.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "11"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbClass.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "13"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Each lookup is filled with a code plus Arabic and English names. Each is then set to 0,
    ''' which the filter code treats as "no filter". Customers are limited to the current branch and
    ''' FrmValueCust=0, and warehouses to the current branch.
    ''' </summary>
    Sub FillComboBoxes()
        Dim str As String

        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim DS As New DataSet
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"

        Clsmain.filldataset(CmbGroups, DS, str, "1")
        CmbGroups.SelectedValue = 0

        Dim DS1 As New DataSet
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"

        Clsmain.filldataset(CmbClass, DS, str, "1")
        CmbClass.SelectedValue = 0

        Dim DS2 As New DataSet
        str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"

        Clsmain.filldataset(CmbProviderName, DS2, str, "1")
        CmbProviderName.SelectedValue = 0
        Dim DS3 As New DataSet
        str = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "

        Clsmain.filldataset(CmbWarehouse, DS3, str, "1")
        CmbWarehouse.SelectedValue = 0

        Dim DS5 As New DataSet
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"

        Clsmain.filldataset(CmbCompany, DS5, str, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Permission 481 gates showing data and 482 gates printing. The F7 and F5 shortcuts check the
    ''' same Enabled flags.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim CPM As New Classes.ClsPermissions
        BtnShow.Enabled = CPM.HasPermission(PermissionString, 481)
        BtnPrint.Enabled = CPM.HasPermission(PermissionString, 482)
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so focus moves field by field. No value is returned, so the
    ''' function returns False and keys continue through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If (keyData = Keys.Enter) Then SendKeys.Send("{TAB}")
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Close()
        End If
    End Function

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmMovementItemsCustomer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The user's permission string for this branch must be loaded before
        ' SetThisFormPermissions reads it. The first fill then runs here whatever BtnShow's state
        ' is.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub

    Private Sub BtnPrint_Click_1(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Picks the Arabic or English report file and builds a title from the date range, adding the
    ''' customer name when one is chosen. The report receives Tb as shown, so the separator and
    ''' totals rows are printed too. The table name passed must match the one the report expects.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim ContainerName = ""
            Dim rpt = ""
            Dim Title = ""
            If currentLanguage = "ar-Sa" Then
                rpt = Application.StartupPath & "\MovementItemsCustomer.rpt"
                Title = " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                If CmbProviderName.SelectedValue <> 0 Then
                    Title = Title & " , أسم العميل :  " & CmbProviderName.Text
                End If
            ElseIf currentLanguage = "en-Us" Then
                rpt = Application.StartupPath & "\MovementItemsCustomerEng.rpt"
                Title = " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""

                If CmbProviderName.SelectedValue <> 0 Then
                    Title = Title & " , Customer Name :  " & CmbProviderName.Text
                End If
            End If

            Dim RP As New Reports.ClsReport
            RP.SetvaluesForReport("", Tb, rpt, "MoveProviderOrCustomer")
            Dim FRM As New Reports.FrmMainReport
            FRM.GetValue(2, Title, "", "", "")
            FRM.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub CmbProviderName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "20"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbProviderName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbProviderName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProviderName.SelectedIndexChanged

    End Sub

    Private Sub CmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGroups.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language before item names are typed.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
End Class
