' A form that lists item unit prices for items sold in a filtered set of invoices, then writes the
' grid's average price and chosen sales price back into the matching invoice detail lines. Load
' sets filter defaults, fills the lookup combos and reads system settings; Shown loads permissions
' and runs the first search. FillGridSearch fills the shared table Tb through the adapter Ad, and
' the F7 key or BtnShow repeats it. On the F9 key or BtnManten, EditCostPrice runs one UPDATE per
' grid row through UpdateCostPrice, which rebuilds the invoice filter from the controls as they
' are at that moment.
Imports System.Data.SqlClient
Public Class FrmMantenPriceItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Tb is the one table behind the grid for the form's whole life, while Ad and cmd are replaced
    ''' on every search.
    ''' </summary>
    Dim Tb As New DataTable, Ad As SqlDataAdapter, cmd As SqlCommandBuilder
    ''' <summary>
    ''' The default of 2 selects UnitPriceAverage as PriceSales until GetSetting reads SalesmanPrice
    ''' from SettingSystem.
    ''' </summary>
    Dim PriceSalesman As Integer = 2

    Private Sub FrmMantenPriceItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 1 of CmbTypePrice makes an update change only CostPrice, and index 0 of
        ' CmbOrderDoc covers all three invoice FrmValues.
        CmbTypePrice.SelectedIndex = 1
        CmbOrderDoc.SelectedIndex = 0
        FillComboBoxes()
        Call GetSetting()
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row, if any, then sets the number format of the three price
    ''' columns. An exception at any step ends the method silently and skips the steps after it.
    ''' </summary>
    Public Sub GetSetting()
        Try

            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd10 As New SqlClient.SqlCommand
            cmd10.Connection = conn
            conn.Open()
            cmd10.CommandText = "SELECT SalesmanPrice,PriceDeci,QtyDeci FROM  SettingSystem"
            Dim dr As SqlClient.SqlDataReader
            dr = cmd10.ExecuteReader()
            If dr.Read Then
                Price3 = dr("PriceDeci")
                ' The decimal count is the length of PriceDeci minus two. For example, a value of
                ' 0.000 has length 5, which gives 3 decimals and the format N3 below.
                Price3D = Val(Len(Price3)) - 2

                PriceSalesman = dr("SalesmanPrice")
            End If
            cmd10.Dispose()
            dr.Close()
            conn.Close()
            ' If no settings row came back, Price3D keeps whatever value it held before, so the
            ' format uses that count.
            DGVINVOICE.Columns("PriceCost").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceAverage").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceSales").DefaultCellStyle.Format = "N" & Price3D

        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        ' Pressing Ctrl opens the search dialog. Item number and item name both use Frm "4",
        ' taking NOR for the number and NAMER for the name.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "4"
                frm.ShowDialog()
                CmbItemFromNo.Text = frm.NOR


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
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "26"
                frm.ShowDialog()
                ' A returned NOR of "0" means nothing was picked, so the current salesman is kept.
                If frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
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

    ''' <summary>
    ''' Fills the four lookup combos from one shared DataSet. Each combo is then set to 0, which
    ''' FillGridSearch and UpdateCostPrice treat as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim sql As String
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemName, "")

        Dim ds As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, sql, "1")
        CmbGroups.SelectedValue = 0

        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, sql, "1")
        CmbClass.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, sql, "1")
        CmbCompany.SelectedValue = 0
        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, sql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' A nonzero SalesmanPosID fixes the salesman filter to that code and locks the combo so it
        ' can't be changed.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub
    Private Sub SetThisFormPermissions()
        Dim clsper As New Classes.ClsPermissions
        ' Permission 141 enables BtnManten, and ProcessCmdKey also checks this to allow F9.
        BtnManten.Enabled = clsper.HasPermission(PermissionString, 141)
    End Sub
    ''' <summary>
    ''' Builds two filter strings. QrySearch holds the item filters and QrySearchInvoices holds the
    ''' invoice filters. Both are nested into a query on UnitsItems for the current branch, which is
    ''' loaded into Tb and shown in the grid.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmWaiting As New Classes.FrmPleaseWait
        FrmWaiting.Show()
        Application.DoEvents()
        Try
            Dim QrySearch As String = ""
            Dim StrSalesPrice As String = ""
            Dim QrySearchInvoices As String = ""
            Dim strTreeGroup As String
            Dim tmpx As String
            If CmbGroups.SelectedValue = "0" Then
            Else
                tmpx = ""
                ' The group and company filters are widened by LoadTreeGroup into a list that goes
                ' into an IN clause, while the class filter below matches one code exactly.
                strTreeGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, tmpx, 2)
                QrySearch = QrySearch & " And MDCodeGroup in (" & strTreeGroup & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                tmpx = ""
                Dim strTreeCompany As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, tmpx, 6)
                QrySearch = QrySearch & " And MDCodeGroup1 in (" & strTreeCompany & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                QrySearch = QrySearch & " And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbItemFromNo.Text.Trim <> "" Then
                QrySearch = QrySearch & " And ItemID = @ItemNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                QrySearch = QrySearch & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            ' The item filters become a subquery on Items only when at least one is set. The ID<>0
            ' condition gives each appended "And" clause something to follow.
            If QrySearch <> "" Then
                QrySearch = " And ItemID in (Select ItemID from Items Where ID<>0 " & QrySearch & ")"
            End If


            ' Both numbers filled gives a range, and only From filled gives an exact match. Only
            ' To filled adds no invoice number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                QrySearchInvoices = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                QrySearchInvoices = " And InvoiceID  =@FromNo"
            End If

            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                QrySearchInvoices = QrySearchInvoices & " And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If
            If CmbOrderDoc.SelectedIndex = 0 Then '''All Sales Invoices 

                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (9,10,5) "
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (9) "
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (10) "
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (5) "
            End If


            ' A unit row is kept only when its item appears, with the same UnitID, in a detail
            ' line of an invoice for this branch and financial year. That invoice must fall within
            ' the DTFrom–DTTo dates and pass the invoice filters, and the item must also pass the
            ' item filters.
            QrySearch = " and ItemID in (Select ItemID from  AllInvoicesDetails  where UnitsItems.UnitID=AllInvoicesDetails.UnitID and  InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And DateGr BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "' " & QrySearchInvoices & ")" & QrySearch & ")"

            Dim FldName As String = ""
            Dim FldUnitName As String = ""
            ' Item and unit names follow the UI language. Any language other than these two leaves
            ' both field names empty.
            If currentLanguage = "ar-Sa" Then
                FldName = "ItemName"
                FldUnitName = "MName"
            ElseIf currentLanguage = "en-Us" Then
                FldName = "ItemNameEng"
                FldUnitName = "MNameEng"
            End If

            ' SalesmanPrice picks the column shown as PriceSales: 0 is sales, 1 is cost, 2 is
            ' average, 3 is minimum sales and 4 is wholesale price. Any other value leaves
            ' StrSalesPrice empty.
            If PriceSalesman = 0 Then
                StrSalesPrice = "UnitSalesPrice"
            ElseIf PriceSalesman = 1 Then
                StrSalesPrice = "UnitPriceCost"

            ElseIf PriceSalesman = 2 Then

                StrSalesPrice = "UnitPriceAverage"
            ElseIf PriceSalesman = 3 Then
                StrSalesPrice = "UnitMinSalesPrice"

            ElseIf PriceSalesman = 4 Then

                StrSalesPrice = "UnitWholePrice"
            End If


            ' Sr numbers the rows in ItemID order. Item name and unit name come from correlated
            ' subqueries, with units limited to MainData rows where MFrmValue=1. UnitID is kept so
            ' that InsertTrans can match invoice lines.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID,(Select " & FldName & "  from Items where UnitsItems .ItemID =Items.ItemID ) as ItemName,(Select " & FldUnitName & "  from MainData where UnitsItems .UnitID  =MainData .MDCode and MainData.MFrmValue=1 ) as Units,UnitPriceCostOpen,UnitPriceCost as PriceCost,UnitPriceAverage as PriceAverage," & StrSalesPrice & " as PriceSales,UnitID from UnitsItems where  BranchID=" & BranchID & " " & QrySearch & " Order By ItemID", SqlConstring)
            ' All four parameters are added on every search, whether or not the built text refers
            ' to them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops a new search from adding its rows on top of the previous
            ' results.
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs whether or not the search succeeded, and the waiting form is always closed
        ' afterwards.
        Clsmain.DBOperation()
        FrmWaiting.Close()

    End Sub
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress

        ' Lets through Enter (13), NUL (0), Backspace (8) and digits, and drops every other key.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the ItemID column of the last row, which scrolls the
                ' grid to the end.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Enter is turned into Tab. F9, F7 and Escape act only while their buttons are enabled. The
    ''' function returns False on every path, so the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then

            SendKeys.Send("{TAB}")

        End If
        If keyData = Keys.F9 Then
            If BtnManten.Enabled = True Then
                Call EditCostPrice()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Handling this event stops the grid from showing its own error dialog when a cell value fails
    ''' to convert.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub FrmMantenPriceItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Permissions are loaded before the first search, so BtnManten and F9 are already gated
        ' when results appear.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub
    Private Sub BtnManten_Click(sender As Object, e As EventArgs) Handles BtnManten.Click
        EditCostPrice()
    End Sub
    Sub EditCostPrice()
        Dim Answer As Integer
        ' The completion message appears after every row has been processed. Failures inside
        ' UpdateCostPrice are not reported here.
        Answer = MessageBox.Show(Clsmain.GetMsg("MantenPriceCost"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Answer = vbYes Then
            InsertTrans()
            MessageBox.Show(Clsmain.GetMsg("MantenDoneCost"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub InsertTrans()

        ' Each grid row, including edits made in the grid, becomes one UPDATE on its own
        ' connection. Val turns an empty or non-numeric price into 0.
        For Each RR As DataGridViewRow In DGVINVOICE.Rows
            UpdateCostPrice(RR.Cells("ItemID").Value, RR.Cells("UnitID").Value, Val(RR.Cells("PriceAverage").Value), Val(RR.Cells("PriceSales").Value))

        Next


    End Sub
    ''' <summary>
    ''' Rebuilds the same invoice filter as FillGridSearch, with the date range added here, from the
    ''' current controls. If the filters changed after the last search, the update hits a different
    ''' set of invoices than the one shown.
    ''' </summary>
    Function UpdateCostPrice(ItemID As String, UnitID As String, CostPrice As String, CostPriceSa As String)
        Try
            Dim QrySearchInvoices As String = ""

            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                QrySearchInvoices = " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                QrySearchInvoices = " And InvoiceID  =@FromNo"
            End If
            QrySearchInvoices = QrySearchInvoices & " And DateGr BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"

            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                QrySearchInvoices = QrySearchInvoices & " And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If

            If CmbOrderDoc.SelectedIndex = 0 Then '''All Sales Invoices 

                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (9,10,5) "
            ElseIf CmbOrderDoc.SelectedIndex = 1 Then
                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (9) "
            ElseIf CmbOrderDoc.SelectedIndex = 2 Then
                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (10) "
            ElseIf CmbOrderDoc.SelectedIndex = 3 Then
                QrySearchInvoices = QrySearchInvoices & "  And FrmValue in (5) "
            End If
            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd10 As New SqlClient.SqlCommand
            cmd10.Connection = conn
            conn.Open()
            ' Type 0 writes both CostPrice and OtherPrice, type 1 writes only CostPrice and type 2
            ' writes only OtherPrice. Prices are rounded to 4 places, so 12.345678 becomes
            ' 12.3457.
            If CmbTypePrice.SelectedIndex = 0 Then
                cmd10.CommandText = "Update  AllInvoicesDetails set  CostPrice=" & Math.Round(Val(CostPrice), 4) & ",OtherPrice=" & Math.Round(Val(CostPriceSa), 4) & " where ItemID=@ItemID and UnitID=@UnitID and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & QrySearchInvoices & ")"

            ElseIf CmbTypePrice.SelectedIndex = 1 Then

                cmd10.CommandText = "Update  AllInvoicesDetails set  CostPrice=" & Math.Round(Val(CostPrice), 4) & " where ItemID=@ItemID and UnitID=@UnitID and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & QrySearchInvoices & ")"
            ElseIf CmbTypePrice.SelectedIndex = 2 Then
                cmd10.CommandText = "Update  AllInvoicesDetails set  OtherPrice=" & Math.Round(Val(CostPriceSa), 4) & " where ItemID=@ItemID and UnitID=@UnitID and InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " " & QrySearchInvoices & ")"
            End If
            ' A Nothing ID is sent as an empty string, so the UPDATE runs without matching any
            ' detail line.
            cmd10.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            cmd10.Parameters.AddWithValue("@UnitID", If(UnitID, ""))
            cmd10.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            cmd10.Parameters.AddWithValue("@ToNo", TxtToNo.Text)

            cmd10.ExecuteNonQuery()
            cmd10.Dispose()
            conn.Close()

        Catch ex As Exception

        End Try
    End Function

    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus
        Try
            ' Item numbers are always typed with an English keyboard, while the name box follows
            ' the UI language below.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")

        End If

    End Sub
End Class
