' Lists supplier purchase invoices that fall due within a chosen date range, with each invoice's
' remaining balance (net total less the voucher amounts linked to it), and lets the user print the
' list or open an invoice. On load the date range and the filter combos are filled. When the form
' is shown the grid is loaded once, and then the show and print buttons are enabled from the
' user's permission string. FillGridSearch builds the query from the controls, fills the shared
' DataSet Tb and appends a separator row and a total row. Printing hands that same Tb to the
' report, so it prints whatever the last search loaded, including those two rows.
Imports System.Data.SqlClient
Imports Reports
Imports Classes
Public Class FrmReportOfDueDateProvider
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single "ViewDueDate" table that the grid, SumTotal, ADDTotal and printing all
    ''' share; each search clears it and refills it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    ''' <summary>
    ''' If the financial-year lookup fails, DTFrom keeps its designer value and loading continues.
    ''' </summary>
    Private Sub FrmReportOfDueDateProvider_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            DTFrom.Text = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
        Catch ex As Exception

        End Try

        FillComboBoxes()
        ' Index 2 makes the default order the invoice number, as FillGridSearch maps it.
        DUOrder.SelectedIndex = 2
        ' DTTo becomes today plus WarningDays; for example "10" gives the date ten days from
        ' today, and an empty or non-numeric setting gives today, since Val returns 0.
        Dim WarningDays As String = Clsmain.GetEnter2("SettingSystem", "WarningDays")
        DTTo.Text = Format(DateAdd("d", Val(WarningDays), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Both lists are filled through the same DataSet Da; a SelectedValue of 0 leaves the filter
    ''' off in FillGridSearch.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Da As New DataSet
        Dim Xsql As String
        Xsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Da, Xsql, "1")
        CmbCostCenter.SelectedValue = 0
        ' A user bound to a cost center gets the combo locked to that center, so the search is
        ' always limited to it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        Xsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        Clsmain.filldataset(CmbProviderGroup, Da, Xsql, "1")
        CmbProviderGroup.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Runs after the Shown handler loads PermissionString, so the first automatic search happens
    ''' before the buttons are restricted.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Perm As New ClsPermissions
        BtnShow.Enabled = Perm.HasPermission(PermissionString, 244)
        BtnPrint.Enabled = Perm.HasPermission(PermissionString, 245)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog; an NOR of "0" leaves the selection unchanged, and any
    ''' error is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "1"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then CmbCostCenter.SelectedValue = frmSearch.NOR
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub FillGridSearch()
        Dim LShow As New FrmPleaseWait
        LShow.Show()
        Application.DoEvents()
        Try
            ' Correlated subquery that sums voucher amounts matching the invoice number, branch
            ' and financial year; isnull turns "no vouchers" into 0, so an unpaid invoice's
            ' balance equals its NetTotal.
            Dim DebitCredit As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID and ViewAllVouchers_VouchersDetails.TypeDoc=2),0)"
            Dim XsqlX As String = ""
            Dim ORDERBy As String = ""
            ' Both numbers give a range, only From gives an exact match, and only To adds no
            ' number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                XsqlX = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf Not TxtFromNo.Text = "" Then
                XsqlX = "And InvoiceID  =@FromNo"
            End If
            ' "/  /" is the masked box's empty text, so the due-date filter applies only when both
            ' dates are filled in.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                XsqlX = XsqlX & "And DueDate  BETWEEN @FromDate AND @ToDate"
            End If
            XsqlX = XsqlX & "  And FrmValue=12"
            If TxtProviderName.Text.Trim = "" Then
            Else
                ' The name is passed as a LIKE pattern without added wildcards, so the typed text
                ' is matched as the user wrote it.
                XsqlX = XsqlX & "  And (PCName like @ProviderName OR PCNameEng like @ProviderName)"
            End If
            If CmbProviderGroup.SelectedValue = "0" Then
            Else
                XsqlX = XsqlX & "  And GroupNo=" & CmbProviderGroup.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Gr, STRX As String
                ' LoadTreeCostCenter returns the ID list Gr that is placed inside the IN clause.
                Gr = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                STRX = " And CostCenterID  in (" & Gr & ") "
                XsqlX = XsqlX & STRX
            End If
            ' A nonzero balance keeps only invoices whose rounded remaining balance equals it, so
            ' "150.5" matches a balance of 150.50. Zero or empty keeps every invoice that still
            ' has a balance, which leaves out fully settled ones.
            If Not Val(TxtBalance.Text) = 0 Then
                XsqlX = XsqlX & "  And Round((NetTotal-" & DebitCredit & "),2) =" & Val(TxtBalance.Text) & ""
            Else
                XsqlX = XsqlX & "  And Round((NetTotal-" & DebitCredit & "),2) <>" & Val(TxtBalance.Text) & ""
            End If
            ' The chosen ORDER BY sorts the rows and also feeds ROW_NUMBER, so the Sr column
            ' numbers rows in the chosen order.
            If DUOrder.SelectedIndex = 0 Then
                XsqlX = XsqlX & " ORDER BY NetTotal  DESC "
                ORDERBy = " ORDER BY NetTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                XsqlX = XsqlX & " Order By NetTotal ASC"
                ORDERBy = " Order By NetTotal ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                XsqlX = XsqlX & " Order By Cast(InvoiceID as int)"
                ORDERBy = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 3 Then
                XsqlX = XsqlX & " Order By DateGr"
                ORDERBy = " Order By DateGr"
            End If
            Dim State As String = ""
            ' The name column is chosen by language but always aliased PCName, so the grid, totals
            ' and report read a single column name.
            If currentLanguage = "ar-Sa" Then
                State = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                State = "PCNameEng"
            End If
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & ORDERBy & ") as Sr,InvNo as InvoiceID,DateGr," & State & " as PCName, DueDate,Round((NetTotal-" & DebitCredit & "),2) as NetTotal from dbo.ViewDueDate where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & XsqlX & "  ", SqlConstring)
            ' All five parameters are added on every search, whether or not the built filter
            ' refers to them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ProviderName", TxtProviderName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear drops only the rows, so the "ViewDueDate" table that later code looks up by
            ' name is refilled in place.
            Tb.Clear()
            Ad.Fill(Tb, "ViewDueDate")
            DGVINVOICE.DataSource = Tb.Tables("ViewDueDate")
            ' Totals are appended after binding, and MoveRow then lands on the last row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs whether the query succeeded or not, and the wait form is always closed.
        Clsmain.DBOperation()
        LShow.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over every row in the table and rounds it to 2 places. An empty table gives
    ''' DBNull, whose empty text Val turns into 0, and any failure returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewDueDate").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row carries NetTotal 0, so the sum taken next is unchanged by it; both added
    ''' rows stay in Tb and so also appear in the printed report.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim R As DataRow
            R = Tb.Tables("ViewDueDate").NewRow
            R("InvoiceID") = DBNull.Value
            R("DateGr") = "========"
            R("DueDate") = "========"
            R("PCName") = "================" : R("NetTotal") = 0
            Tb.Tables("ViewDueDate").Rows.Add(R)
            R = Tb.Tables("ViewDueDate").NewRow
            R("PCName") = Clsmain.GetMsg("TotalN") : R("NetTotal") = SumTotal("NetTotal")
            Tb.Tables("ViewDueDate").Rows.Add(R)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints only while their buttons are enabled, and Escape closes the form;
    ''' every path returns False, so keys still go on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Compares form names case-insensitively; a matching child is shown and brought to front, and
    ''' True is returned.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each c As Form In Me.MdiChildren
            If UCase(c.Name) = UCase(frm) Then
                NOtOpen = True
                c.Show()
                c.BringToFront()
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' The separator and total rows have a DBNull or empty InvoiceID, whose text is empty, so
    ''' double-clicking them opens nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim f As New FrmPurchaseInvoices
                ' A stored width of "0" keeps the invoice form's own width.
                If Clsmain.GetSizeWForm("Purch") <> "0" Then f.Width = Clsmain.GetSizeWForm("Purch")
                f.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                f.MdiParent = Me.MdiParent
                f.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Having this handler stops the grid from showing its default data-error dialog.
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
    ''' <summary>
    ''' Chooses the Arabic or English report file under the startup folder and a title that carries
    ''' the date range; an empty Xsql with Tb passes the rows already loaded to ClsReport.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Xsql As String = ""
            Dim RptPath As String = ""
            Dim RptTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                RptPath = Application.StartupPath & "\PurchaseDueDateProvider.rpt"
                RptTitle = "كشف فواتير المشتريات المستحقة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                RptPath = Application.StartupPath & "\PurchaseDueDateProviderEng.rpt"
                RptTitle = " Report Of Purchase Invoice Due From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Rpt As New ClsReport
            Rpt.SetvaluesForReport(Xsql, Tb, RptPath, "ViewDueDate")
            Dim FrmRpt As New FrmMainReport
            FrmRpt.GetValue(2, RptTitle, "", "", "")
            FrmRpt.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Shared by both number boxes; it lets through Enter (13), character 0, Backspace and digits,
    ''' and blocks every other key.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back AndAlso Not _
       IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged
    End Sub
    ''' <summary>
    ''' The grid is filled before PermissionString is loaded, so this first search does not depend
    ''' on the show permission.
    ''' </summary>
    Private Sub FrmReportOfDueDateProvider_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Same Ctrl search as the cost-center combo, opened with Frm "27" to pick a provider group.
    ''' </summary>
    Private Sub CmbProviderGroup_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProviderGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmSearch As New BasicData.FrmSearchData
                frmSearch.Frm = "27"
                frmSearch.ShowDialog()
                If frmSearch.NOR <> "0" Then CmbProviderGroup.SelectedValue = frmSearch.NOR
                CmbProviderGroup.Focus()
        End Select
    End Sub
    Private Sub CmbProviderGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProviderGroup.SelectedIndexChanged

    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
