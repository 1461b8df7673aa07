' Builds a filtered and ordered list of inventory-stock invoice detail rows for the current
' branch, shows it in a grid with a separator row and a totals row, and hands the same data to a
' report viewer. On load the filter controls are filled and set to their first entries. When the
' form is shown, the user's permission string is read, the show and print buttons are enabled from
' it, and the first query runs. LoadDispaySearchAddItem turns the controls into WHERE and ORDER BY
' fragments and refills the class-level Tb; ADDTotal then appends the summary rows and MoveRow
' moves to the end. BTNPRINTED reuses Tb, so it prints whatever the last query left there, totals
' rows included.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Public Class FrmReportOfInventoryStocksDetails
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by the grid, SumTotal, ADDTotal and the report. Each query clears and refills it in
    ''' place rather than replacing the object.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Rebuilt on the current adapter each time the query runs.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    Private Sub FrmReportOfInventoryStocksDetails_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Only the start date is preset, from the stored setting "D"; the end date keeps its
        ' designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 0 of these three lists is the no-filter choice read by LoadDispaySearchAddItem:
        ' type 0 adds no type clause, order 0 sorts by invoice number, and balance 0 adds no
        ' quantity condition.
        CmbType.SelectedIndex = 0
        DUOrder.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
    End Sub


    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            ' Item numbers are typed in English; any failure to switch the keyboard is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Releasing Ctrl opens the search dialog in mode "4" and copies the chosen number (NOR) into
    ''' the combo text.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "4"
                SFD.ShowDialog()
                CmbItemFromNo.Text = SFD.NOR
        End Select
    End Sub


    Private Sub CmbItemToNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "4"
                SFD.ShowDialog()
                CmbItemToNo.Text = SFD.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same dialog mode as the number fields, but the chosen name (NAMER) is copied instead of the
    ''' number.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "4"
                SFD.ShowDialog()
                CmbItemName.Text = SFD.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' The lookup combos take the dialog's NOR as SelectedValue only when it is not "0", so a "0"
    ''' result leaves the current selection untouched.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "10"
                SFD.ShowDialog()
                If SFD.NOR <> "0" Then
                    Me.CmbGroups.SelectedValue = SFD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "11"
                SFD.ShowDialog()
                If SFD.NOR <> "0" Then
                    Me.CmbClass.SelectedValue = SFD.NOR
                End If
        End Select
    End Sub

    Private Sub CmbModelName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "12"
                SFD.ShowDialog()
                If SFD.NOR <> "0" Then
                    Me.CmbModelName.SelectedValue = SFD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "13"
                SFD.ShowDialog()
                If SFD.NOR <> "0" Then
                    Me.CmbCompany.SelectedValue = SFD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "14"
                SFD.ShowDialog()
                If SFD.NOR <> "0" Then
                    Me.CmbWarehouse.SelectedValue = SFD.NOR
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SFD As New FrmSearchData
                SFD.Frm = "15"
                SFD.ShowDialog()
                If SFD.NOR <> "0" Then
                    Me.CmbUnit.SelectedValue = SFD.NOR
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Binds each lookup combo through filldataset and then sets SelectedValue to 0, which
    ''' LoadDispaySearchAddItem treats as "no filter". The local Tb hides the class field, so the
    ''' report dataset is not touched here.
    ''' </summary>
    Sub FillComboBoxes()
        Dim SqlGroups = ""
        Dim Tb As New DataSet
        ' Item number and name combos get autocomplete lists instead of a bound table.
        Clsmain.SetAutoComplete(Me.CmbItemFromNo, Me.CmbItemToNo, Me.CmbItemName, "")
        SqlGroups = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(Me.CmbGroups, Tb, SqlGroups, "1")
        CmbGroups.SelectedValue = 0
        SqlGroups = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(Me.CmbClass, Tb, SqlGroups, "1")
        CmbClass.SelectedValue = 0
        SqlGroups = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(Me.CmbModelName, Tb, SqlGroups, "1")
        CmbModelName.SelectedValue = 0
        SqlGroups = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(Me.CmbUnit, Tb, SqlGroups, "1")
        CmbUnit.SelectedValue = 0
        ' Warehouses are limited to those related to the current branch.
        SqlGroups = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(Me.CmbWarehouse, Tb, SqlGroups, "1")
        CmbWarehouse.SelectedValue = 0
        SqlGroups = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(Me.CmbCompany, Tb, SqlGroups, "1")
        CmbCompany.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' PermissionString must already be loaded, which the Shown handler does before calling this;
    ''' codes 224 and 225 gate showing and printing.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPermissions As New Global.Classes.ClsPermissions
        Me.BtnShow.Enabled = ClsPermissions.HasPermission(PermissionString, 224)
        Me.BtnPrint.Enabled = ClsPermissions.HasPermission(PermissionString, 225)
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to step between controls. F7 reruns the query, F4 prints only while
    ''' the print button is enabled (the same permission), and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function


    Private Sub LoadDispaySearchAddItem()
        ' The wait form is shown and DoEvents lets it paint before the blocking query. Errors in
        ' the query are swallowed, so the form is always closed afterwards.
        Dim FrmWait As New FrmPleaseWait
        FrmWait.Show()
        Application.DoEvents()
        Try
            Dim Sql As String = ""
            Dim SqlOerderBY As String = ""
            Dim SqlOPT As String = ""
            Dim SqlNameItem = "", SqlUnitName As String = ""
            Dim SqlParams As New List(Of SqlParameter)

            ' Name and unit column names follow the UI language and are reused in the SELECT list
            ' and in ordering by name.
            If currentLanguage = "ar-Sa" Then
                SqlNameItem = "ItemName"
                SqlUnitName = "Unit"
            ElseIf currentLanguage = "en-Us" Then
                SqlNameItem = "ItemNameEng"
                SqlUnitName = "UnitEng"
            End If
            ' Both invoice numbers give a range and From alone gives an exact match. To alone adds
            ' no invoice filter. Example: From "5" with To empty appends "InvoiceID =Cast(@FromNo
            ' as int)".
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Sql += "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                SqlParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                SqlParams.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            Else
                If TxtFromNo.Text <> "" Then
                    Sql += "And InvoiceID  =Cast(@FromNo as int)"
                    SqlParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                End If
            End If
            ' "/  /" is the text of an empty date field. The date range is applied only when both
            ' dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Sql += " And DateGr  BETWEEN @DateFrom AND @DateTo"
                SqlParams.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                SqlParams.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If

            ' Group and company are expanded by LoadTreeGroup into a list of codes, so items in
            ' nested entries under the chosen one also match. Class and model compare a single
            ' code.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim Levels As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Sql += " And MDCodeGroup  in (" & Levels & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim Levels As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Sql += " And MDCodeGroup1  in (" & Levels & ") "
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Sql += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            If CmbModelName.SelectedValue = 0 Then
            Else
                Sql += "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            ' Same pattern as the invoice range, except that To alone also filters. Example: From
            ' empty and To "100" appends "ItemID = @ItemTo".
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Sql += " And ItemID Between @ItemFrom and @ItemTo"
                SqlParams.Add(New SqlParameter("@ItemFrom", CmbItemFromNo.Text))
                SqlParams.Add(New SqlParameter("@ItemTo", CmbItemToNo.Text))
            Else
                If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                    Sql += " And ItemID = @ItemFrom"
                    SqlParams.Add(New SqlParameter("@ItemFrom", CmbItemFromNo.Text))
                ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                    Sql += " And ItemID = @ItemTo"
                    SqlParams.Add(New SqlParameter("@ItemTo", CmbItemToNo.Text))
                End If
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' Matches the text as a substring of either name column, whatever the UI language.
                Sql += "  And (ItemName like N'%'+@ItemName+N'%' or ItemNameEng like N'%'+@ItemName+N'%')"
                SqlParams.Add(New SqlParameter("@ItemName", CmbItemName.Text))
            End If

            ' The type index is shifted down by one because index 0 means all types. Example:
            ' index 2 appends "TypeItems=1".
            If CmbType.SelectedIndex = 0 Then
            Else
                Sql += "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            If CmbWarehouse.SelectedValue = 0 Then
            Else
                Sql += "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            ' Balance uses the same QuantityBouns minus Quantity expression as the Difference
            ' column: 1 keeps positive, 2 negative, 3 zero; 0 adds nothing.
            If CmbQtyBalance.SelectedIndex = 1 Then
                Sql += "  And QuantityBouns-Quantity > 0"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                Sql += "  And QuantityBouns-Quantity < 0"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                Sql += "  And QuantityBouns-Quantity = 0"

            End If
            If Me.CmbUnit.SelectedValue = "0" Then
            Else
                Sql += "  And UnitID= " & Me.CmbUnit.SelectedValue & ""
            End If


            ' ORDER BY goes last in Sql because Sql is appended at the end of the WHERE clause.
            ' The same ordering is kept in SqlOerderBY for ROW_NUMBER, so the S column counts in
            ' display order. Index 0 casts InvoiceID to int, so 10 sorts after 9.
            If DUOrder.SelectedIndex = 0 Then
                Sql += " ORDER BY Cast(InvoiceID as int) "
                SqlOerderBY = "Order By InvoiceID"
            Else
                If DUOrder.SelectedIndex = 1 Then
                    Sql += " Order By DateGr"
                    SqlOerderBY = "Order By DateGr"
                Else
                    If DUOrder.SelectedIndex = 2 Then
                        Sql += " Order By ItemID"
                        SqlOerderBY = "Order By ItemID"
                    Else
                        Sql += " Order By " & SqlNameItem & ""
                        SqlOerderBY = "Order By " & SqlNameItem & ""
                    End If
                End If
            End If

            ' The branch and FrmValue=7 conditions come first, so each fragment in Sql can start
            ' with "And". A non-empty BatchNo is shown after the item name as " # BatchNo".
            ' Difference is rounded to two places.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(" & SqlOerderBY & ") as S,InvoiceCode," +
                                    "InvNo as InvoiceID,DateGr,ItemID," +
                                    "Case When  BatchNo ='' then " & SqlNameItem & "  else " & SqlNameItem & " +' # '+ BatchNo end as ItemName," &
                                    "" & SqlUnitName & " as Unit," +
                                    "Quantity,QuantityBouns,Round(QuantityBouns-Quantity,2) as Difference,Price,NetDetails FROM ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and FrmValue=7  " & Sql & " ", SqlConstring)
            ' Only the parameters whose placeholders were appended are in the list, so the names
            ' always match the query text.
            Ad.SelectCommand.Parameters.AddRange(SqlParams.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous result and its separator and totals rows before
            ' refilling.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice_InvoiceDetails")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice_InvoiceDetails")
            ' Totals are added before MoveRow, so the current cell lands on the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs after the query whether it succeeded or threw.
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub

    ''' <summary>
    ''' Selects the InvoiceID cell of the last row, which after ADDTotal is the totals row, so the
    ''' grid scrolls to the end.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE("InvoiceID", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums one column with DataTable.Compute, converts the text with Val and rounds to two places.
    ''' An empty table gives DBNull, whose text Val reads as 0. Any error also returns 0. Example:
    ''' 1.234 and 2.5 sum to 3.734, returned as 3.73.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice_InvoiceDetails").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a separator row of "=" text and then a totals row. The separator's numeric columns
    ''' stay null, and Compute ignores nulls, so the totals it computes are the sums of the fetched
    ''' rows only.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim row As DataRow
            row = Tb.Tables("ViewAllInvoice_InvoiceDetails").NewRow
            row("DateGr") = "======"
            row("ItemID") = "==========="
            row("Unit") = "====="
            row("ItemName") = "==========="
            Tb.Tables("ViewAllInvoice_InvoiceDetails").Rows.Add(row)
            '===================================================================
            row = Tb.Tables("ViewAllInvoice_InvoiceDetails").NewRow
            ' The label comes from the message store under "TotalN", so it follows the UI
            ' language.
            row("ItemName") = Clsmain.GetMsg("TotalN")
            row("Price") = SumTotal("Price")
            row("Quantity") = SumTotal("Quantity")
            row("QuantityBouns") = SumTotal("QuantityBouns")
            row("Difference") = SumTotal("Difference")
            row("NetDetails") = SumTotal("NetDetails")
            Tb.Tables("ViewAllInvoice_InvoiceDetails").Rows.Add(row)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Opens the stock form for the invoice found by GetInvoiceRef from the InvoiceID cell, which
    ''' holds InvNo. The separator and totals rows have an empty InvoiceID and are skipped. The form
    ''' is sized from the "Dif" setting when it is not "0" and opened in the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim FrmInvoices As New FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    FrmInvoices.Width = (Clsmain.GetSizeWForm("Dif"))
                End If
                FrmInvoices.GetTypeAddj(0, Clsmain.GetInvoiceRef(Me.DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FrmInvoices.MdiParent = Me.MdiParent
                FrmInvoices.Show()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog for values it
    ''' cannot display.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub


    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and title by UI language and puts the entered date texts into the
    ''' title. It then passes Tb and its table name to ClsReport before opening FrmMainReport in
    ''' mode 2. Any error is swallowed.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Reppath = ""
            Dim RepTitle = ""

            If currentLanguage = "ar-Sa" Then
                Reppath = Application.StartupPath & "\ReportInventoryStockDetail.rpt"
                RepTitle = " تقرير فروقات الجرد المخزني تفصيلي من تاريخ  : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Reppath = Application.StartupPath & "\ReportInventoryStockDetailEng.rpt"
                RepTitle = " Report Of Inventory Stock Differences Details From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim CLSR As New ClsReport
            CLSR.SetvaluesForReport("", Tb, Reppath, "ViewAllInvoice_InvoiceDetails")
            Dim FrmReprot As New FrmMainReport
            FrmReprot.GetValue(2, RepTitle, "", "", "")
            FrmReprot.Show()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' The permission string is fetched for the logged-in user and current branch before the
    ''' buttons are enabled. The first query then runs.
    ''' </summary>
    Private Sub FrmReportOfInventoryStocksDetails_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    ''' <summary>
    ''' The name field switches the keyboard to the UI language, unlike the number fields, which
    ''' always use English.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub TxtFromNo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows only digits, Enter (13), the null character (0) and Backspace (8). Any other key
        ' is discarded by marking it handled.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 0 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) = True Then : e.Handled = True
        End If
    End Sub


    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbModelName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbModelName.SelectedIndexChanged

    End Sub


    Private Sub CmbGroups_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbGroups.SelectedIndexChanged

    End Sub

    Private Sub Label10_Click(sender As System.Object, e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub Label14_Click(sender As System.Object, e As System.EventArgs) Handles Label14.Click

    End Sub
End Class
