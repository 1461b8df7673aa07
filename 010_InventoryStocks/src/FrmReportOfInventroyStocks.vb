' Lists the FrmValue 7 documents from ViewAllInvoice for the current branch and financial year,
' with filters for number range, date range, price entry and sign of the net value. FillGridSearch
' builds the query, refills the shared DataSet Tb and binds it to the grid. ADDTotal then appends
' a separator row and a total row, and MoveRow selects the last row. RowsAdded numbers the data
' rows until it meets the separator's "========" marker. Printing passes the same Tb to the report
' layer, so the report shows whatever the last search loaded.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmReportOfInventroyStocks
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by the grid, the total rows and the print path; each search clears it and fills it
    ''' again.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfInventroyStocks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DTFrom starts from the stored setting "D", but the date filter applies only after DTTo
        ' is also filled in.
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 0 in both combos means that FillGridSearch adds no filter for them.
        CmbPrice.SelectedIndex = 0
        CmbType.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Runs from Shown after PermissionString is loaded, and the Enabled state it sets also gates
    ''' the F7 and F4 keys in ProcessCmdKey.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' Create a PermissionHelper instance
        Dim permissionHelper As New ClsPermissions()

        ' Check and set button permissions using 'Enabled' property
        BtnShow.Enabled = permissionHelper.HasPermission(PermissionString, 224)
        BtnPrint.Enabled = permissionHelper.HasPermission(PermissionString, 225)

    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function

    Private Sub FillGridSearch()
        Dim FrmPleaseWait As New FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()

        Try

            ' Each clause starts with "And" because MyFilter is appended straight after the
            ' FinancialID condition in the WHERE text.
            Dim MyFilter As String = ""
            Dim MyParams As New List(Of SqlParameter)
            ' Both numbers give an inclusive range, for example 5 and 9 give BETWEEN 5 AND 9; From
            ' alone gives an exact match; To alone is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                MyFilter = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                MyParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                MyParams.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                MyFilter = "And InvoiceID  =@FromNo"
                MyParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))

            End If
            ' "/  /" is the empty masked date box, so the date range applies only when both boxes
            ' hold more than the mask.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                MyFilter = MyFilter & " And DateGr  BETWEEN @FromDate AND @ToDate"
                MyParams.Add(New SqlParameter("@FromDate", DTFrom.Text))
                MyParams.Add(New SqlParameter("@ToDate", DTTo.Text))
            End If
            If CmbPrice.SelectedIndex <> 0 Then
                ' The combo index is one above PriceID because entry 0 means all prices, so index
                ' 3 filters PriceID=2.
                MyFilter = MyFilter & "  And PriceID=" & CmbPrice.SelectedIndex - 1 & ""
            End If
            ' Index 1 keeps positive net values, index 2 keeps negative ones, and any other index
            ' leaves the sign unfiltered.
            If CmbType.SelectedIndex = 1 Then
                MyFilter = MyFilter & "  And NetInv>0"
            ElseIf CmbType.SelectedIndex = 2 Then
                MyFilter = MyFilter & "  And NetInv<0"
            End If
            ' Always limits rows to FrmValue 7, the same value that ZeroQuantity uses in its
            ' subquery.
            MyFilter = MyFilter & "  And FrmValue=" & 7

            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr,Note,NetInv,UserName from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & MyFilter & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(MyParams.ToArray())

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops the earlier rows, including the earlier total rows, from
            ' stacking under the new result.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Totals are added after binding, so they become the last two grid rows and fire
            ' RowsAdded.
            ADDTotal()

            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs whether or not the query failed, and before the wait form closes.
        Clsmain.DBOperation()

        FrmPleaseWait.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal, the last row is the total row, so the cursor lands on it.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Function SumTotal(ByVal T As String)
        Try
            ' Compute sums the whole table; when every value is null the result text is empty and
            ' Val gives 0. For example, 12.5 and -3.25 give 9.25.
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim nRow, nRow1 As DataRow
            nRow = Tb.Tables("ViewAllInvoice").NewRow()
            ' Separator row; RowsAdded stops numbering at its DateGr marker, and its NetInv of 0
            ' adds nothing to the sum.
            nRow("Note") = "========"
            nRow("DateGr") = "========"
            nRow("NetInv") = 0

            Tb.Tables("ViewAllInvoice").Rows.Add(nRow)
            nRow1 = Tb.Tables("ViewAllInvoice").NewRow()
            nRow1("Note") = Clsmain.GetMsg("TotalN")
            ' SumTotal runs before nRow1 is added, so the total does not count itself.
            nRow1("NetInv") = SumTotal("NetInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(nRow1)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F7 and F4 act only when the matching button is enabled, so the keyboard follows the same
    ''' permissions as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = (Keys.F7) Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else

            End If
        End If
        If keyData = (Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

        Return ProcessCmdKey
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and total rows hold DBNull in InvoiceID, which gives "" here, so
            ' double-clicking them opens nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then

                Dim FList As New FrmInventoryStocks

                ' A stored width other than "0" replaces the default width of the detail form.
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    FList.Width = Clsmain.GetSizeWForm("Dif")
                End If
                ' Opens the document that GetInvoiceRef finds for this InvoiceID, under the same
                ' MDI parent as this form.
                FList.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))

                FList.MdiParent = Me.MdiParent
                FList.Show()

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Handling this event stops the grid's default data-error dialog.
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

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim MySirvice As String = ""
            Dim MsgTopReport As String = ""
            Dim RepTital As String = ""


            ' Only "ar-Sa" and "en-Us" choose a layout file and a title; any other language leaves
            ' both empty.
            If currentLanguage = "ar-Sa" Then
                MsgTopReport = Application.StartupPath & "\ReportInventory.rpt"
                RepTital = " تقرير الجرد المخزني من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                MsgTopReport = Application.StartupPath & "\ReportInventoryEng.rpt"
                RepTital = " Report Of Stock Inventory From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim RSetting As New Reports.ClsReport
            ' The report receives the same Tb that the grid shows, including the separator and
            ' total rows.
            RSetting.SetvaluesForReport(MySirvice, Tb, MsgTopReport, "ViewAllInvoice")

            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.GetValue(2, RepTital, "", "", "")
            FrmRpt.Show()
        Catch ex As Exception
        End Try

    End Function
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Shared by both number boxes; it lets Enter (13), NUL (0), Backspace (8) and digits
        ' through and drops every other key.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            Dim column As DataGridViewColumn

            column = DGVINVOICE.Columns("NetInv")
            ' Colours the NetInv cell of each formatted row lavender; a header row index of -1
            ' throws, and the Catch skips it.
            Me.DGVINVOICE(column.Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender


        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers the Sr column from 1 on every add and stops at the separator, so 3 results
            ' get 1, 2, 3 and the two extra rows stay blank.
            Dim n As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("DateGr").Value = "========" Then
                        Exit For
                    Else
                        row.Cells("Sr").Value = n
                        n = n + 1
                    End If
                End If
            Next row

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmReportOfInventroyStocks_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillGridSearch()
        ' Permissions are read after the first fill, so the initial load does not depend on
        ' BtnShow being enabled.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

    Sub ZeroQuantity()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()

            Dim Sqlx As String
            ' Sets QuantityAv to 0 for each item in this branch that no detail line of a FrmValue
            ' 7 document from this branch and financial year lists for the same warehouse; the
            ' WareHouseID match ties each item to its warehouse.
            Sqlx = "Update  Quantity set  QuantityAv=0  where BranchID=" & BranchID & "  and " & "ItemID not in (Select ItemID from AllInvoicesDetails where AllInvoicesDetails.WareHouseID=Quantity.WareHouseID and " & " InvoiceCode in (Select InvoiceCode from AllInvoices where  BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue=7))"
            cmd.CommandText = Sqlx
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try

    End Sub

End Class
