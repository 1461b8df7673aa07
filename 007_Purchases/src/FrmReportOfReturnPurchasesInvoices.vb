' Lists return-purchase invoices for the current branch and financial period in a grid, filtered
' by invoice number range, dates, supplier name, fund, cost center subtree, original invoice
' number, return type, user and payment type. Load reads the user's permission string, sets
' default filters and fills the lookup combos; Shown then runs one search before enabling Show and
' Print by permission. FillGridSearch builds the WHERE and ORDER BY text, refills the shared
' DataSet Tb, appends a separator row and a totals row, and selects the last row. BTNPRINTED hands
' that same Tb to a language-specific report, so the printout matches the last search, including
' the two added rows.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Public Class FrmReportOfReturnPurchasesInvoices
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED; it holds the last search result
    ''' plus the two appended rows.
    ''' </summary>
    Private Tb As DataSet = New DataSet()
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    ''' <summary>
    ''' Set only through GetTypeAddjR.
    ''' </summary>
    Dim adjuR As String = ""
    Private Sub FrmReportOfReturnPurchasesInvoices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PermissionString must be loaded before FillComboBoxes, which checks permission 134
        ' against it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        ' Index 5 is the date-then-time ordering branch in FillGridSearch.
        DUOrder.SelectedIndex = 5
        CmbTypeReturn.SelectedIndex = 0
        FillComboBoxes()

    End Sub
    Public Sub FillComboBoxes()
        Dim DT As New Data.DataSet
        Dim SQL As String
        ' A SelectedValue of 0 stands for "all"; FillGridSearch adds no CashierID filter when the
        ' fund value is "0".
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, DT, SQL, "1")
        CmbFund.SelectedValue = 0
        SQL = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, DT, SQL, "1")
        CmbUserName.SelectedValue = 0
        ' Without permission 134 the user combo is locked to the logged-in user, so every search
        ' is limited to that user's invoices.
        If Not ClsPer.HasPermission(PermissionString, 134) Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = UserLoginID
        End If
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, DT, SQL, "1")
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" module cost center locks the combo to that center, and FillGridSearch then
        ' limits results to its subtree.
        If Not ModPurchasesvb.CostCenterPosID = "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Called from Shown only after the first FillGridSearch, so the initial search runs even
        ' without permission 254.
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 254)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 255)
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Any error from the search dialog or from assigning a value not in the list is ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim X As New FrmSearchData
                X.Frm = "1"
                X.ShowDialog()
                ' NOR of "0" means nothing was picked, so the current selection stays.
                If X.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = X.NOR
                End If
                CmbCostCenter.Focus()
        End Select

    End Sub
    Private Sub CmbUserName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim X As New FrmSearchData
                ' Same Ctrl lookup as the cost center combo, but the dialog is opened in mode
                ' "24".
                X.Frm = "24"
                X.ShowDialog()
                If X.NOR <> "0" Then
                    CmbUserName.SelectedValue = X.NOR
                End If
        End Select
    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim frm As FrmPleaseWait = New FrmPleaseWait()
        frm.Show()
        ' Lets the wait form paint before the blocking query runs.
        Application.DoEvents()
        Dim SQL As String
        Dim SS As String
        Try

            Dim S As String = ""
            Dim SS1 As String = ""
            Dim Params As New List(Of SqlParameter)
            ' Both numbers give a BETWEEN range; only From gives an exact match; only To adds no
            ' number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                SS1 = "And InvoiceID  BETWEEN @FromNo AND @ToNo "
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                Params.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                SS1 = "And InvoiceID  = @FromNo "
                Params.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
            End If

            ' "/  /" is the text of an unfilled date box; both dates must be filled or no date
            ' filter is added.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                SS1 = SS1 & "And DateGr  BETWEEN @DateFrom AND @DateTo "
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            ' Every search is restricted to FrmValue=13 rows of the view.
            SS1 = SS1 & "  And FrmValue=13"
            If TxtProviderName.Text.Trim = "" Then
            Else
                ' The supplier text is passed as-is, so LIKE finds partial names only if the user
                ' types wildcards.
                SS1 = SS1 & "  And (PCName like @ProviderName OR PCNameEng like @ProviderName)"
                Params.Add(New SqlParameter("@ProviderName", TxtProviderName.Text))
            End If
            If (CmbFund.SelectedValue) = "0" Then
            Else
                SS1 = SS1 & "  And CashierID =" & CmbFund.SelectedValue & ""
            End If
            If (CmbCostCenter.SelectedValue) = "0" Then
            Else
                Dim t1, t2 As String
                ' The returned text is placed inside IN(...), so the filter covers the chosen
                ' center and whatever centers that list includes.
                t1 = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                t2 = " And CostCenterID  in (" & t1 & ") "
                SS1 = SS1 + t2
            End If
            If TxtPurchInNo.Text <> "" Then
                SS1 = SS1 & "  And ReturnInvoiceID = @PurchInNo"
                Params.Add(New SqlParameter("@PurchInNo", TxtPurchInNo.Text))
            End If
            ' Index 0 adds no filter; 1 keeps UpdatePrice=0 rows, 2 keeps UpdatePrice=1 rows.
            If CmbTypeReturn.SelectedIndex = 1 Then
                SS1 = SS1 & "  And UpdatePrice = 0"
            ElseIf CmbTypeReturn.SelectedIndex = 2 Then
                SS1 = SS1 & "  And UpdatePrice = 1"
            End If
            If (CmbUserName.SelectedValue) = 0 Then
            Else
                SS1 = SS1 & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            If CmbTypeInvoice.SelectedIndex = 1 Then

                SS1 = SS1 & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then

                SS1 = SS1 & "  And PayType=1"
            End If

            ' SS1 carries the ORDER BY for the whole query, while SS repeats it inside ROW_NUMBER
            ' so the Sr column numbers rows in the displayed order.
            If DUOrder.SelectedIndex = 0 Then
                SS1 = SS1 & " Order By ProvInvNo"
                SS = " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    SS1 = SS1 & " Order By PCName"
                    SS = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    SS1 = SS1 & " Order By PCNameEng"
                    SS = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                SS1 = SS1 & " ORDER BY NetInv  DESC "
                SS = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                SS1 = SS1 & " Order By NetInv ASC"
                SS = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                SS1 = SS1 & " Order By Cast(InvoiceID as int)  "
                SS = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 5 Then
                SS1 = SS1 & " Order By DateGr,TimeIN"
                SS = " Order By DateGr,TimeIN"

            End If

            ' Chooses which supplier name column is shown; the query aliases it to PCName either
            ' way.
            If currentLanguage = "ar-Sa" Then
                S = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                S = "PCNameEng"
            End If

            ' WHERE filters use the view's InvoiceID column, while the grid's InvoiceID column
            ' shows InvNo and ReturnInvoiceID shows RInvNo.
            SQL = "Select  ROW_NUMBER() OVER(" & SS & ") as Sr, InvoiceCode,InvNo as InvoiceID,DateGr,Note,PayType," & S & " as PCName,RInvNo as ReturnInvoiceID,TotalInv,DiscountInv,TaxAmount,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & SS1 & ""
            Ad = New SqlDataAdapter(SQL, SqlConstring)
            ' Parameters are attached after the adapter is built, but before Fill executes the
            ' command.
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Removes the previous result, including its separator and totals rows, so they are
            ' not summed or shown twice.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")

            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDTotal runs before MoveRow so the selection lands on the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs whether or not the query failed, because any exception above is caught silently.
        Clsmain.DBOperation()
        frm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the totals row.
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sums column T with DataTable.Compute; on an empty table the result is DBNull, whose text Val
    ''' reads as 0. Math.Round rounds halves to even, e.g. 12.5 + 7.125 = 19.625 becomes 19.62.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a separator row with zero amounts, then a totals row. The separator's zeros leave the
    ''' sums unchanged, and the totals row leaves InvoiceID empty, so a double-click on it opens
    ''' nothing.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim drTotal As DataRow
            drTotal = Tb.Tables("ViewAllInvoice").NewRow

            drTotal("PCName") = "===================="
            drTotal("DateGr") = "========"
            drTotal("ReturnInvoiceID") = 0
            drTotal("DiscountInv") = 0
            drTotal("TotalInv") = 0

            drTotal("NetInv") = 0

            drTotal("InvoiceID") = 0
            drTotal("TaxAmount") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(drTotal)
            drTotal = Tb.Tables("ViewAllInvoice").NewRow

            drTotal("PCName") = Clsmain.GetMsg("TotalN")
            drTotal("TotalInv") = SumTotal("TotalInv")
            drTotal("DiscountInv") = SumTotal("DiscountInv")

            drTotal("NetInv") = SumTotal("NetInv")
            drTotal("TaxAmount") = SumTotal("TaxAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(drTotal)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
    ''' <summary>
    ''' F7 searches and F4 prints only while the matching button is enabled; Escape closes. The
    ''' function returns the default False, so keys are not marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
#Disable Warning BC42016 ' Conversion from 'Object' to 'String'
        Try
            ' The totals row's InvoiceID is DBNull, whose ToString is "", so it is skipped; other
            ' rows open the return invoice editor.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim F As FrmReturnPurchasesInvoices = New FrmReturnPurchasesInvoices
                ' A saved width for "RPurch" is applied unless it is "0".
                If (Clsmain.GetSizeWForm("RPurch")) <> "0" Then
                    F.Width = (Clsmain.GetSizeWForm("RPurch"))
                End If
                ' The grid's InvoiceID here holds InvNo; the editor receives the value
                ' Clsmain.GetInvoiceRef returns for it.
                F.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                F.MdiParent = Me.MdiParent
                F.Show()
            End If
        Catch ex As Exception
        End Try
#Enable Warning BC42016 ' Conversion from 'Object' to 'String'
    End Sub

    ''' <summary>
    ''' Having a handler stops the grid from showing its default error dialog when a cell value
    ''' cannot be displayed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim ES As String = ex.ToString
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
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
    ''' <summary>
    ''' Prints Tb as last filled, including the separator and totals rows. The report file and title
    ''' follow the current language, and the title shows the date boxes even when no date filter was
    ''' applied.
    ''' </summary>
    Public Function BTNPRINTED()

        Try
            Dim S As String = ""
            Dim T As String = ""
            Dim TITLE As String = ""
            If currentLanguage = "ar-Sa" Then
                T = Application.StartupPath & "\ReportOfReturnPurchases.rpt"
                TITLE = "كشف فواتير مرتجعات المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ :" & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                T = Application.StartupPath & "\ReportOfReturnPurchasesEng.rpt"
                TITLE = "Report Of Return Purchases Invoices From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim X As New Reports.ClsReport
            X.SetvaluesForReport(S, Tb, T, "ViewAllInvoice")
            Dim prnfrm As New Reports.FrmMainReport
            prnfrm.GetValue(2, TITLE, "", "", "")
            prnfrm.Show()

        Catch ex As Exception
        End Try

    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?

    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtPurchInNo.KeyPress
        ' Allows only Enter (13), NUL (0), Backspace (8) and digits in the three number boxes; all
        ' other typed characters are discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
            Return
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' The first search runs before SetThisFormPermissions, so the grid is filled even if the user
    ''' may not press Show.
    ''' </summary>
    Private Sub FrmReportOfReturnPurchasesInvoices_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()
        SetThisFormPermissions()
    End Sub

    Private Sub TxtPurchInNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPurchInNo.TextChanged

    End Sub
End Class
