' Builds a purchases movement report that splits the range from DTFrom to DTTo into daily,
' monthly, quarterly, half-year or yearly periods and sums invoice amounts and quantities for each
' period under the filters chosen in the combo boxes. On Shown, F7 or BtnShow,
' LoadDispaySearchAddItem loads the column layout into the shared DataSet Tb. InsertDate then adds
' one zero row per period, and ForEachItems fills each row through SumNet and SumQuantity.
' ADDTotal appends a separator row and a totals row. The grid, the print path and the chart path
' all read Tb. Printing outputs whatever the last load built, while the chart path rebuilds the
' period rows itself without totals.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports BasicData.FrmSearchData
Imports Reports
Imports Classes
Public Class FrmMovementsPurchaseInvoice
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by the grid, SumTotal, SumNet, ForEachItems and both report paths, so every load or
    ''' chart run clears and refills the same ViewMovementsItems table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Working state for InsertDate. D holds the current period offset as a string and is converted
    ''' with CDbl or numeric addition. DL and DE hold the period start and end as yyyy/MM/dd
    ''' strings. Add holds the DateAdd interval.
    ''' </summary>
    Dim D, DL, DE, Add As String
    ''' <summary>
    ''' Number of Add units in one period: 1, 3 or 6 months, or 1 year, set from DUPeriod.
    ''' </summary>
    Dim day As Integer

    ''' <summary>
    ''' Sets up defaults before the form is shown. DUPeriod starts at index 1, the monthly branch of
    ''' InsertDate, and CmbType starts at 0, which means no type filter. The combos must be filled
    ''' before the customer name is assigned.
    ''' </summary>
    Private Sub FrmMovementsPurchaseInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        DUPeriod.SelectedIndex = 1
        FillComboBoxes()
        ' ProID is set from outside through Account before the form loads, and Shown clears it
        ' again. The customer combo is only preselected when the form was opened that way.
        If ProID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies the chosen number into the
    ''' range start. On Error Resume Next keeps a failed lookup from stopping the form.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                FrmS.Frm = "4"
                FrmS.ShowDialog()
                CmbItemFromNo.Text = FrmS.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Same search as the range start, but fills the range end. With only one of the two boxes
    ''' filled, the queries use that value as an exact ItemID match.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                FrmS.Frm = "4"
                FrmS.ShowDialog()
                CmbItemToNo.Text = FrmS.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same search mode as the number boxes but takes NAMER, the name, which the queries
    ''' match with LIKE against both name columns.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                FrmS.Frm = "4"
                FrmS.ShowDialog()
                CmbItemName.Text = FrmS.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' A NOR of "0" from the dialog leaves the current selection untouched, so closing the search
    ''' without a pick does not reset the filter.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                ' Mode "10" is the group search. Its result is applied as SelectedValue, so it
                ' only takes effect if that code exists in the list filled by FillComboBoxes.
                FrmS.Frm = "10"
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then Exit Sub
                CmbGroups.SelectedValue = FrmS.NOR
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                ' Mode "11" looks up a class code, handled like the group search: "0" keeps the
                ' current choice.
                FrmS.Frm = "11"
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then Exit Sub
                CmbClass.SelectedValue = FrmS.NOR
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                ' Mode "13" looks up a company code, handled like the group search: "0" keeps the
                ' current choice.
                FrmS.Frm = "13"
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then Exit Sub
                CmbCompany.SelectedValue = FrmS.NOR
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                ' Mode "1" looks up a cost center. The combo may already be disabled by
                ' FillComboBoxes, but the Ctrl key handler still assigns the picked value.
                FrmS.Frm = "1"
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then Exit Sub
                CmbCostCenter.SelectedValue = FrmS.NOR
        End Select
    End Sub
    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                ' Mode "21" looks up a customer. The chosen ID becomes the PrCuID filter on the
                ' invoice headers in both summing queries.
                FrmS.Frm = "21"
                FrmS.ShowDialog()
                If FrmS.NOR = "0" Then Exit Sub
                CmbCustomerName.SelectedValue = FrmS.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Fills each filter combo and sets its SelectedValue to 0. SumNet and SumQuantity treat a
    ''' value of 0 as no filter for that field. One DataSet Ds is reused for every list.
    ''' </summary>
    Sub FillComboBoxes()
        Dim SqlSt As String
        Dim Ds As New DataSet
        ' Wires autocomplete for the two item number boxes and the item name box together.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        'Company
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Ds, SqlSt, "1")
        CmbCompany.SelectedValue = 0
        'Class
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Ds, SqlSt, "1")
        CmbClass.SelectedValue = 0
        'Group 
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, SqlSt, "1")
        CmbGroups.SelectedValue = 0
        'Customer
        SqlSt = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbCustomerName, Ds, SqlSt, "1")
        CmbCustomerName.SelectedValue = 0
        'CostCenter
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, SqlSt, "2")
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is set, the cost center is fixed to it and the combo is locked, so
        ' every query in this form filters on that center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Enables Show and Print from the user's permission string. Called from Shown after
    ''' PermissionString is read. The F4 shortcut also checks BtnPrint.Enabled, so the print
    ''' permission covers it too.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Cp As New ClsPermissions
        BtnShow.Enabled = Cp.HasPermission(PermissionString, 256) 'show
        BtnPrint.Enabled = Cp.HasPermission(PermissionString, 257) 'Print
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: F7 reloads, F1 builds the chart, F4 prints if allowed, and Escape
    ''' closes. No value is returned, so the function yields False and the keys still pass on to
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then LoadDispaySearchAddItem()
        If keyData = Keys.F1 Then
            BTNPRINTCHART()
        End If
        If keyData = Keys.F4 Then
            ' F1 has no permission check, while F4 follows the Print button's enabled state.
            If BtnPrint.Enabled Then BTNPRINTED()
        End If
        If keyData = Keys.Escape Then
            Close()
        End If
    End Function
    ''' <summary>
    ''' Main load sequence. The order matters: InsertDate must create the period rows before
    ''' ForEachItems queries them, and ADDTotal must run after ForEachItems so the totals cover the
    ''' filled rows. The separator and totals rows are added last because ForEachItems would
    ''' otherwise query with their non-date values.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        ' The wait form is shown and DoEvents lets it paint before the long run of queries, which
        ' blocks the UI thread.
        Dim Fr As New FrmPleaseWait
        Fr.Show()
        Application.DoEvents()
        Try
            Dim SqlSt, SqlSt1 As String
            SqlSt = ""
            SqlSt1 = ""
            ' This query only supplies the table's column layout. NETTotal comes back as a
            ' constant 0.00 so the column exists for ForEachItems to write. The report's period
            ' rows are added by InsertDate.
            Ad = New SqlDataAdapter("SELECT FromDate,ToDate , CASIN, CRSIN, CSRSIN, CRRSIN, NCACIN , NCRCIN,0.00 as NETTotal, Quantity  FROM ViewMovementsItems where BranchID=0 ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clears rows but keeps the table and its columns, so repeated loads do not stack old
            ' periods under new ones.
            Tb.Clear()
            Ad.Fill(Tb, "ViewMovementsItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItems")
            InsertDate()
            ForEachItems()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        Fr.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the last row, the totals row after ADDTotal, so the grid scrolls
    ''' to the totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE("FromDate", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets a format string on the cells at RowCount - 2 when a row holding the totals caption is
    ''' found. With the grid's new-entry row counted last, RowCount - 2 is the last data row.
    ''' </summary>
    Sub FormDG()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                If row.Cells("ToDate").Value.ToString() = Clsmain.GetMsg("TotalN") Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("CASIN").Index, DGVINVOICE.RowCount - 2).Style.Format = "==========="
                    DGVINVOICE.Item(DGVINVOICE.Columns("CRSIN").Index, DGVINVOICE.RowCount - 2).Style.Format = "==========="
                    DGVINVOICE.Item(DGVINVOICE.Columns("CSRSIN").Index, DGVINVOICE.RowCount - 2).Style.Format = "============"
                    DGVINVOICE.Item(DGVINVOICE.Columns("CRRSIN").Index, DGVINVOICE.RowCount - 2).Style.Format = "============"
                    DGVINVOICE.Item(DGVINVOICE.Columns("NCACIN").Index, DGVINVOICE.RowCount - 2).Style.Format = "============"
                    DGVINVOICE.Item(DGVINVOICE.Columns("NCRCIN").Index, DGVINVOICE.RowCount - 2).Style.Format = "============"
                    DGVINVOICE.Item(DGVINVOICE.Columns("NETTotal").Index, DGVINVOICE.RowCount - 2).Style.Format = "============"
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sums column T over every row of the table with DataTable.Compute and rounds to 2 places. If
    ''' the column is missing or the Compute fails, the result falls back to 0.
    ''' </summary>
    Function SumTotal(ByVal T As String) As Object
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementsItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
            Exit Function
        Catch ex As Exception
        End Try
        SumTotal = 0
    End Function
    ''' <summary>
    ''' Appends two rows: a separator row of zeros, then the totals row captioned with the TotalN
    ''' message. The separator's zeros do not change the sums taken right after. Each total covers
    ''' every row already in the table.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim DRow As DataRow
            DRow = Tb.Tables("ViewMovementsItems").NewRow()
            DRow("FromDate") = "========="
            DRow("ToDate") = "========="
            DRow("Quantity") = 0
            DRow("CASIN") = 0
            DRow("CRSIN") = 0
            DRow("CSRSIN") = 0
            DRow("CRRSIN") = 0
            DRow("NCACIN") = 0
            DRow("NCRCIN") = 0
            DRow("NETTotal") = 0
            ' Must be added before the totals are computed. The totals row itself is added only
            ' after all SumTotal calls, so it never sums itself.
            Tb.Tables("ViewMovementsItems").Rows.Add(DRow)
            DRow = Tb.Tables("ViewMovementsItems").NewRow()
            DRow("ToDate") = Clsmain.GetMsg("TotalN")
            DRow("CASIN") = SumTotal("CASIN")
            DRow("CRSIN") = SumTotal("CRSIN")
            DRow("CSRSIN") = SumTotal("CSRSIN")
            DRow("CRRSIN") = SumTotal("CRRSIN")
            DRow("NCACIN") = SumTotal("NCACIN")
            DRow("NCRCIN") = SumTotal("NCRCIN")
            DRow("NETTotal") = SumTotal("NETTotal")
            DRow("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewMovementsItems").Rows.Add(DRow)

        Catch ex As Exception
        End Try
    End Sub

''' <summary>
''' Creates one zero-filled row per period between DTFrom and DTTo. Dates are compared as yyyy/MM/dd
''' strings, which orders them correctly only when DTTo.Text uses the same layout. Any exception
''' leaves whatever rows were already added.
''' </summary>
Private Sub InsertDate()
    Try
        D = 0

        ' Daily mode: one row per day with the same FromDate and ToDate. D counts days from DTFrom
        ' until the day passes DTTo.
        If DUPeriod.SelectedIndex = 0 Then
            While DTTo.Text >= Format(DateAdd("D", CDbl(D), DTFrom.Text), "yyyy/MM/dd")
                Dim DRow = Tb.Tables("ViewMovementsItems").NewRow()
                DL = Format(DateAdd("D", CDbl(D), DTFrom.Text), "yyyy/MM/dd")
                DRow("FromDate") = DL
                DRow("ToDate") = DL
                DRow("CASIN") = 0
                DRow("CRSIN") = 0
                DRow("CSRSIN") = 0
                DRow("CRRSIN") = 0
                DRow("NCACIN") = 0
                DRow("NCRCIN") = 0
                DRow("NETTotal") = 0
                Tb.Tables("ViewMovementsItems").Rows.Add(DRow)
                D = D + 1
            End While
        Else
            ' Maps the period choice to a DateAdd interval and a period length: index 1 is 1
            ' month, 2 is 3 months, 3 is 6 months and 4 is 1 year.
            If DUPeriod.SelectedIndex = 1 Then
                Add = "M"
                day = 1
            ElseIf DUPeriod.SelectedIndex = 2 Then
                Add = "M"
                day = 3
            ElseIf DUPeriod.SelectedIndex = 3 Then
                Add = "M"
                day = 6
            ElseIf DUPeriod.SelectedIndex = 4 Then
                Add = "yyyy"
                day = 1
            End If
        End If

        If DUPeriod.SelectedIndex <> 0 Then

            ' DL is the start of the current period and DE the start of the next one.
            DL = Format(DateAdd(Add, CDbl(D), DTFrom.Text), "yyyy/MM/dd")
            DE = Format(DateAdd(Add, D + day, DTFrom.Text), "yyyy/MM/dd")
            While DTTo.Text >= DL
                ' When DTTo lies beyond the next period's start, a full period row is added,
                ' ending one day before DE. Example for monthly with DTTo exactly two months after
                ' DTFrom: the first pass gives the row from the start to one month minus a day and
                ' sets D to 1. On the second pass DTTo equals DE, so the ElseIf adds the row from
                ' the start plus one month to DTTo and stops.
                If DTTo.Text > DE Then
                    DL = Format(DateAdd(Add, CDbl(D), DTFrom.Text), "yyyy/MM/dd")
                    DE = Format(DateAdd(Add, D + day, DTFrom.Text), "yyyy/MM/dd")
                    DE = Format(DateAdd("D", -1, DE), "yyyy/MM/dd")
                    Dim DRow = Tb.Tables("ViewMovementsItems").NewRow()
                    DRow("FromDate") = DL
                    DRow("ToDate") = DE
                    DRow("CASIN") = 0
                    DRow("CRSIN") = 0
                    DRow("CSRSIN") = 0
                    DRow("CRRSIN") = 0
                    DRow("NCACIN") = 0
                    DRow("NCRCIN") = 0
                    DRow("NETTotal") = 0
                    Tb.Tables("ViewMovementsItems").Rows.Add(DRow)
                    ' Advances to the next period: D grows by day units, and DL and DE are
                    ' recomputed from DTFrom rather than from the previous end. This keeps month
                    ' lengths right, for example three months at a time for quarterly.
                    DL = Format(DateAdd(Add, D + day, DTFrom.Text), "yyyy/MM/dd")
                    D = D + day
                    DE = Format(DateAdd(Add, D + day, DTFrom.Text), "yyyy/MM/dd")
                ElseIf DTTo.Text <= DE Then
                    Dim DRow = Tb.Tables("ViewMovementsItems").NewRow()
                    DRow("FromDate") = Format(DateAdd(Add, CDbl(D), DTFrom.Text), "yyyy/MM/dd")
                    DRow("ToDate") = DTTo.Text
                    DRow("CASIN") = 0
                    DRow("CRSIN") = 0
                    DRow("CSRSIN") = 0
                    DRow("CRRSIN") = 0
                    DRow("NCACIN") = 0
                    DRow("NCRCIN") = 0
                    DRow("NETTotal") = 0
                    Tb.Tables("ViewMovementsItems").Rows.Add(DRow)
                    Exit While
                End If
            End While

        End If
    Catch ex As Exception
    End Try
End Sub

    ''' <summary>
    ''' Fills every period row with six queries: four SumNet calls and two SumQuantity calls, each
    ''' opening its own connection. The row count is taken once at the start, so only the rows from
    ''' InsertDate are processed.
    ''' </summary>
    Sub ForEachItems()
        Dim y As Integer = Tb.Tables("ViewMovementsItems").Rows.Count - 1
        For i As Integer = 0 To y Step 1
            ' SumNet writes into the row itself. FrmValue 12 with PayType 0 goes to CASIN and
            ' PayType 1 to CRSIN. FrmValue 13 with PayType 0 goes to CSRSIN and PayType 1 to
            ' CRRSIN.
            SumNet(12, i, "CASIN", Tb.Tables("ViewMovementsItems").Rows.Item(i)("FromDate"), Tb.Tables("ViewMovementsItems").Rows.Item(i)("ToDate"), 0)
            SumNet(12, i, "CRSIN", Tb.Tables("ViewMovementsItems").Rows.Item(i)("FromDate"), Tb.Tables("ViewMovementsItems").Rows.Item(i)("ToDate"), 1)
            SumNet(13, i, "CSRSIN", Tb.Tables("ViewMovementsItems").Rows.Item(i)("FromDate"), Tb.Tables("ViewMovementsItems").Rows.Item(i)("ToDate"), 0)
            SumNet(13, i, "CRRSIN", Tb.Tables("ViewMovementsItems").Rows.Item(i)("FromDate"), Tb.Tables("ViewMovementsItems").Rows.Item(i)("ToDate"), 1)
            ' Net columns are derived from the fetched sums. Example: CASIN 500 and CSRSIN 120
            ' give NCACIN 380. CRSIN 200 and CRRSIN 50 give NCRCIN 150. NETTotal is then 530.
            Tb.Tables("ViewMovementsItems").Rows.Item(i)("NCACIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows.Item(i)("CASIN")) - Val(Tb.Tables("ViewMovementsItems").Rows.Item(i)("CSRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows.Item(i)("NCRCIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows.Item(i)("CRSIN")) - Val(Tb.Tables("ViewMovementsItems").Rows.Item(i)("CRRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows.Item(i)("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows.Item(i)("NCRCIN")) + Val(Tb.Tables("ViewMovementsItems").Rows.Item(i)("NCACIN")), 2)
            ' Quantity is the FrmValue 12 quantity minus the FrmValue 13 quantity for the same
            ' period. For example, 40 minus 6 gives 34.
            Tb.Tables("ViewMovementsItems").Rows.Item(i)("Quantity") = Math.Round(Val(SumQuantity(12, Tb.Tables("ViewMovementsItems").Rows.Item(i)("FromDate"), Tb.Tables("ViewMovementsItems").Rows.Item(i)("ToDate"))) - Val(SumQuantity(13, Tb.Tables("ViewMovementsItems").Rows.Item(i)("FromDate"), Tb.Tables("ViewMovementsItems").Rows.Item(i)("ToDate"))), 2)
        Next
    End Sub
    ''' <summary>
    ''' Returns the sum of (Quantity + QuantityBouns) * QuantityFull over invoice detail lines in
    ''' the period for the given FrmValue. It applies the same filters as SumNet. If the query
    ''' fails, nothing is assigned and the function returns Nothing.
    ''' </summary>
    Function SumQuantity(ByVal Frm As String, ByVal FromDate As String, ByVal ToDate As String)
        Try
            Dim SqlSr, SqlSr2 As String
            SqlSr = ""
            SqlSr2 = ""
            Dim SqlConnection1 As SqlConnection
            Dim cmd As SqlCommand
            Dim reader As SqlDataReader


            '*************************Search On Categroy   الاصناف******************************
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' LoadTreeGroup returns a list of codes that is placed inside IN (...), so the
                ' group filter matches items under the chosen group's tree, not just the group
                ' itself.
                Dim MDCodeGroup As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                SqlSr2 = SqlSr2 + " And  MDCodeGroup  in (" & MDCodeGroup & ")"

            End If

            '******************************شركة التصنيع*************************************
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MDCodeGroup1 As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                SqlSr2 = SqlSr2 & " And MDCodeGroup1  in (" & MDCodeGroup1 & ") "
            End If
            '********************Search On Class Reference************************************
            If CmbClass.SelectedValue = 0 Then
            Else
                SqlSr2 = SqlSr2 & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""

            End If

            '********************Search On Range From Item No*********************************
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                SqlSr2 = SqlSr2 & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                SqlSr2 = SqlSr2 & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                SqlSr2 = SqlSr2 & " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                SqlSr2 = SqlSr2 & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            ' Index 0 means all types. Otherwise TypeItems must equal the index minus one, so
            ' index 2 matches TypeItems 1.
            If CmbType.SelectedIndex = 0 Then
            Else
                SqlSr2 = SqlSr2 & "  And TypeItems=" & (CmbType.SelectedIndex - 1) & ""
            End If
            ' All item-level conditions are wrapped in one subquery on Items. The prefix ID<>0
            ' lets each condition start with And. With no item filters, SqlSr2 stays empty and all
            ' items count.
            If SqlSr2 <> "" Then
                SqlSr2 = " And ItemID in (Select ItemID from Items where ID<>0" & SqlSr2 & ") "
            End If
            '********************Search On Customer Data*********************************
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                SqlSr = SqlSr & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                '*************************Search On Categroy Cost Center   مراكز التكلفة***********
                Dim MDCodeGroup As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                ' The cost center filter includes every center that LoadTreeCostCenter returns for
                ' the chosen one.
                Dim SqlSrr As String = " And CostCenterID  in (" & MDCodeGroup & ") "
                SqlSr = SqlSr + SqlSrr
            End If

            SqlConnection1 = New SqlConnection()
            SqlConnection1.ConnectionString = SqlConstring
            cmd = New SqlCommand()
            cmd.Connection = SqlConnection1
            If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
            ' Invoices are limited to the current branch, the current FinancialID and the given
            ' FrmValue. Their DateGr must fall between the period bounds, which are passed as
            ' parameters, and isnull makes a period with no lines return 0.
            cmd.CommandText = "SELECT  isnull(sum((Quantity+QuantityBouns)*(QuantityFull)),0) As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " " & SqlSr & ") " & SqlSr2 & ""
            ' All five parameters are always added, even when the condition that uses them was not
            ' appended to the SQL.
            cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd.Parameters.AddWithValue("@FromDate", If(FromDate, ""))
            cmd.Parameters.AddWithValue("@ToDate", If(ToDate, ""))
            reader = cmd.ExecuteReader()
            If reader.Read Then
                SumQuantity = Val(reader("Net").ToString())

            End If
            reader.Close()
            SqlConnection1.Close()
        Catch ex As Exception
        End Try
    End Function
    Function SumNet(ByVal Frm As String, ByVal I As Integer, ByVal Net As String, ByVal FromDate As String, ByVal ToDate As String, ByVal Type As String)
        Try
            Dim SqlSr, SqlSr2 As String
            SqlSr = ""
            SqlSr2 = ""
            Dim SqlConnection1 As SqlConnection
            Dim cmd As SqlCommand
            Dim reader As SqlDataReader


            '*************************Search On Categroy   الاصناف******************************
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim MDCodeGroup As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                SqlSr2 = SqlSr2 + " And  MDCodeGroup  in (" & MDCodeGroup & ")"
            End If
            '*************************************************************************************
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim MDCodeGroup1 As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                SqlSr2 = SqlSr2 & " And MDCodeGroup1  in (" & MDCodeGroup1 & ") "
            End If
            '************************************************************************************
            If CmbClass.SelectedValue = 0 Then
            Else
                SqlSr2 = SqlSr2 & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""

            End If
            '********************Search On Range From Item No*********************************
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                SqlSr2 = SqlSr2 & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                SqlSr2 = SqlSr2 & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                SqlSr2 = SqlSr2 & " And ItemID = @ItemToNo"
            End If

            If CmbItemName.Text.Trim <> "" Then
                SqlSr2 = SqlSr2 & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                SqlSr2 = SqlSr2 & "  And TypeItems=" & (CmbType.SelectedIndex - 1) & ""
            End If
            If SqlSr2 <> "" Then
                SqlSr2 = " And ItemID in (Select ItemID from Items where ID<>0" & SqlSr2 & ") "
            End If

            '********************Search On Customer Data*********************************
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                SqlSr = SqlSr & "  And PrCuID=" & CmbCustomerName.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                '*************************Search On Categroy Cost Center   مراكز التكلفة***********
                Dim MDCodeGroup As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim SqlSrr As String = " And CostCenterID  in (" & MDCodeGroup & ") "
                SqlSr = SqlSr + SqlSrr
            End If

            SqlConnection1 = New SqlConnection()
            SqlConnection1.ConnectionString = SqlConstring
            cmd = New SqlCommand()
            cmd.Connection = SqlConnection1
            If SqlConnection1.State = ConnectionState.Closed Then SqlConnection1.Open()
            ' ChAddTax chooses whether amounts include tax. When it is checked the sum is
            ' NetDetails; otherwise TaxDetails is subtracted from each line first.
            If ChAddTax.Checked = True Then
                cmd.CommandText = "SELECT isnull(sum(NetDetails),0) As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from  AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " and PayType=" & Type & SqlSr & ") " & SqlSr2 & ""
            Else
                'NetDetails-TaxDetails
                cmd.CommandText = "SELECT isnull(sum(NetDetails-TaxDetails),0) As Net FROM AllInvoicesDetails where InvoiceCode in (Select InvoiceCode from  AllInvoices where DateGr  BETWEEN @FromDate AND @ToDate and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=" & Frm & " and PayType=" & Type & SqlSr & ") " & SqlSr2 & ""
            End If
            cmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            cmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd.Parameters.AddWithValue("@FromDate", If(FromDate, ""))
            cmd.Parameters.AddWithValue("@ToDate", If(ToDate, ""))

            reader = cmd.ExecuteReader()
            If reader.Read Then
                ' Val turns the result into a number, so the column holds 0 when the text has no
                ' leading number.
                Tb.Tables("ViewMovementsItems").Rows.Item(I)(Net) = Val(reader("Net").ToString())
            End If
            reader.Close()
            SqlConnection1.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current contents of Tb, including the separator and totals rows, without
    ''' reloading. The .rpt file and header text depend on currentLanguage. With any other language
    ''' the report path stays empty.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim PrePrinted As String = ""
            Dim Header As String = ""
            If currentLanguage = "ar-Sa" Then
                PrePrinted = Application.StartupPath & "\ReportPurchasesMovement.rpt"
                Header = " كشف حركة المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PrePrinted = Application.StartupPath & "\ReportPurchasesMovementEng.rpt"
                Header = "Report Of Movement Purchase From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim ClsRe As New ClsReport
            ' The DataSet is handed over under the name ViewMovementsItems, which must match the
            ' table the report file expects.
            ClsRe.SetvaluesForReport("", Tb, PrePrinted, "ViewMovementsItems")
            Dim FName As New FrmMainReport
            FName.GetValue(2, Header, "", "", "")
            FName.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds a chart report. It rebuilds the period rows from the current filters but does not
    ''' call ADDTotal, so the chart has only period rows. The header names the period type from
    ''' DUPeriod.
    ''' </summary>
    Function BTNPRINTCHART()
        Try
            Dim Header As String = ""
            If currentLanguage = "ar-Sa" Then
                If DUPeriod.SelectedIndex = 0 Then
                    Header = " تقرير حركة المشتريات اليوميه"
                ElseIf DUPeriod.SelectedIndex = 1 Then
                    Header = " تقرير حركة المشتريات الشهريه"
                ElseIf DUPeriod.SelectedIndex = 2 Then
                    Header = " تقرير حركة المشتريات الربع"
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    Header = " تقرير حركة المشتريات النصف سنويه"
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    Header = " تقرير حركة المشتريات السنويه"
                End If
                Header = Header & " من : " & DTFrom.Text & " إلى : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                If DUPeriod.SelectedIndex = 0 Then
                    Header = " Report Of Purchases Movement Daliy"
                ElseIf DUPeriod.SelectedIndex = 1 Then
                    Header = " Report Of Purchases Movement Monthly"
                ElseIf DUPeriod.SelectedIndex = 2 Then
                    Header = " Report Of Purchases Movement Quarterly"
                ElseIf DUPeriod.SelectedIndex = 3 Then
                    Header = " Report Of Purchases Movement Half Year"
                ElseIf DUPeriod.SelectedIndex = 4 Then
                    Header = " Report Of Purchases Movement Yearly"
                End If
                Header = Header & " From : " & DTFrom.Text & " To : " & DTTo.Text & ""
            End If
            Dim SqlSt, SqlSt1 As String
            SqlSt = ""
            SqlSt1 = ""
            ' This select has no NETTotal or Quantity column. Because Tb already holds this table
            ' from the load on Shown, the fill reuses it and those columns stay for ForEachItems
            ' to write.
            Ad = New SqlDataAdapter("SELECT  FromDate,ToDate , CASIN, CRSIN, CSRSIN, CRRSIN, NCACIN , NCRCIN  FROM ViewMovementsItems where BranchID=0 ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Replaces the grid's rows too, since the grid is bound to the same table. After a
            ' chart run, the grid shows periods without totals until the next load.
            Tb.Clear()
            Ad.Fill(Tb, "ViewMovementsItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsItems")
            InsertDate()
            ForEachItems()
            '********************** Finish Print ***********************
            Dim PrePrinted As String = ""
            If currentLanguage = "ar-Sa" Then
                PrePrinted = Application.StartupPath & "\MovementSalesChart.rpt"
            ElseIf currentLanguage = "en-Us" Then
                PrePrinted = Application.StartupPath & "\MovementSalesChartEng.rpt"
            End If
            Dim ClsRe As New ClsReport
            ClsRe.SetvaluesForReport("", Tb, PrePrinted, "ViewMovementsItems")
            Dim FName As New FrmMainReport
            FName.GetValue(2, Header, "", "", "")
            FName.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnChart.Click
        BTNPRINTCHART()
    End Sub
    ''' <summary>
    ''' Runs the first load once the form is visible, then reads the user's permission string for
    ''' this branch and applies it. ProID is cleared so a later reopen does not preselect the same
    ''' customer.
    ''' </summary>
    Private Sub FrmMovementsPurchaseInvoice_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        LoadDispaySearchAddItem()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ProID = ""
    End Sub
    ''' <summary>
    ''' Sets ProID before the form loads so Load can preselect that customer. Because the function
    ''' body assigns no return value, it returns Nothing.
    ''' </summary>
    Public Function Account(AccR As String)
        ProID = AccR
    End Function
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to match the interface language when the item name box gets
    ''' focus.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Both item number boxes force the English layout, whatever the interface language.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbCustomerName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCustomerName.SelectedIndexChanged
    End Sub

End Class
