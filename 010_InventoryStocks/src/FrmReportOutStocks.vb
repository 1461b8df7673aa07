' Lists stock orders from ViewAllInvoice for the current branch and financial period, filtered by
' invoice numbers, dates, order type and salesman, then shows them in a grid, prints them or opens
' one for editing. Load fills the date and salesman inputs, and Shown runs the first search before
' it loads permissions. FillGridSearch refills the shared dataset Tb, binds it to the grid and
' appends a separator row and a total row. RowsAdded numbers the grid rows. Printing hands that
' same Tb to the report, so the printout matches the last search, total rows included.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Public Class FrmReportOutStocks
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by every step: FillGridSearch fills table "ViewAllInvoice", ADDTotal appends to it,
    ''' and SumTotal and BTNPRINTED read it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
#Region "   Form Events"
    Private Sub FrmReportEditAdjustment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' When the combo is empty it defaults to the second entry, so the first search filters on
        ' FrmValue=4.
        If CmbTypeEdit.Text = "" Then CmbTypeEdit.SelectedIndex = 1
    End Sub
    Public Sub FillComboBoxes()
        Dim StrSql As String
        Dim ds As New DataSet
        StrSql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, StrSql, "1")
        ' A value of 0 matches the check in FillGridSearch that drops the salesman filter.
        CmbNameSalesman.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Runs from Shown only after PermissionString has been loaded, so the buttons reflect the
    ''' current user and branch.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim perms As New ClsPermissions
        BtnShow.Enabled = perms.HasPermission(PermissionString, 228)
        BtnPrint.Enabled = perms.HasPermission(PermissionString, 229)
    End Sub
#End Region
#Region "Changed The Back Color"
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If Not (Me.DGVINVOICE Is Nothing) Then
                If Not (DGVINVOICE.CurrentRow Is Nothing) Then
                    ' Colours the NetInv cell of each formatted row, but only once the grid has a
                    ' current row; any exception is ignored.
                    DGVINVOICE(DGVINVOICE.Columns("NetInv").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    'Sum Total
    Function SumTotal(ByVal T As String)
        Try
            ' Sums column T over every row now in the table, separator included. Val turns an
            ' empty result into 0, so an empty table gives 0. Example: 12.333 + 7.5 = 19.833,
            ' which rounds to 19.83.
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
#End Region


    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' The whole grid is renumbered on each add. Numbering stops at the first row whose
            ' DateGr is the separator, so the separator and total rows get no SR. With three
            ' invoices, SR becomes 1, 2, 3.
            Dim line As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    If row.Cells("DateGr").Value = "========" Then
                        Exit For
                    Else
                        row.Cells("SR").Value = line
                        line = line + 1
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ADDTotal()
        Try
            ' The separator is added with NetInv 0 before SumTotal runs, so it adds nothing to the
            ' total in the second row.
            Dim DRw As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            DRw("SalName") = "========"
            DRw("DateGr") = "========"
            DRw("NetInv") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(DRw)
            DRw = Tb.Tables("ViewAllInvoice").NewRow
            DRw("SalName") = Clsmain.GetMsg("TotalN")
            DRw("NetInv") = SumTotal("NetInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(DRw)
        Catch ex As Exception

        End Try
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim frmind As New FrmPleaseWait()
        ' DoEvents lets the wait form paint before the blocking query starts.
        frmind.Show()
        Application.DoEvents()
        Try
            Dim Dataname As String = ""
            If currentLanguage = "ar-Sa" Then
                Dataname = "SalName"
            ElseIf currentLanguage = "en-Us" Then
                Dataname = "SalNameEng"
            End If
            Dim StrValue As String = ""
            ' Both numbers give a range, and only From gives an exact match. Only To gives no
            ' number filter at all.
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                StrValue = "And InvoiceID  BETWEEN @FromNo AND @ToNo "
            ElseIf TxtFromNo.Text <> "" Then
                StrValue = "And InvoiceID  =@FromNo "
            End If
            ' Dates are filtered only when neither masked field holds just its bare separators.
            If (DTFrom.Text.Trim() <> "/  /" And DTTo.Text.Trim() <> "/  /") Then
                StrValue += "And DateGr  BETWEEN @FromDate AND @ToDate"
            End If
            ' Index 0 filters FrmValue=3 and index 1 filters FrmValue=4. Any other index leaves
            ' the type unfiltered.
            If CmbTypeEdit.SelectedIndex = 0 Then
                StrValue = StrValue & "  And FrmValue=3"
            ElseIf CmbTypeEdit.SelectedIndex = 1 Then
                StrValue = StrValue & "  And FrmValue=4"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                StrValue = StrValue & "  And SalesManCode=@SalesManCode"
            End If
            ' Rows are ordered by InvoiceID cast to int, so they sort numerically rather than as
            ' text. CustomerName shows one of two messages, chosen by whether PayType is 0.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," & Dataname & " as SalName,Case when PayType=0  then N'" & Clsmain.GetMsg("OrderSaleman") & "' else N'" & Clsmain.GetMsg("OrderOperation") & "' end as CustomerName, NetInv,FrmValue,Note from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & StrValue & " Order By Cast(InvoiceID as int) ", SqlConstring)
            ' All five parameters are always added, even when the built filter does not use them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            ' When no salesman is selected, this substitutes DBNull for the missing value.
            Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", If(CmbNameSalesman.SelectedValue, DBNull.Value))
            cmd = New SqlCommandBuilder(Ad)
            ' Removes the previous results, including the old separator and total rows, before the
            ' refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Total rows go in after binding, so they appear last in the grid and in any printout.
            ' MoveRow then selects the final row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs whether or not the query succeeded, and the wait form is always closed.
        Clsmain.DBOperation()
        frmind.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 act only when their buttons are enabled. The function returns its default False,
    ''' so the key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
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


    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Separator and total rows have no InvoiceID, so double-clicking them does nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                Exit Sub
            End If
            ' Index 0 opens FrmSalemanOutStocks and any other index opens
            ' FrmSalemanIncomingStocks. Each gets the stored "TrRe" width unless that is "0", plus
            ' the reference looked up from the invoice number. Each opens under this form's MDI
            ' parent.
            If CmbTypeEdit.SelectedIndex = 0 Then
                Dim frm As New FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                frm.GetTypeAddj(CmbTypeEdit.SelectedIndex, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString()))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            Else
                Dim frm As New FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                frm.GetTypeAddj(CmbTypeEdit.SelectedIndex, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString()))
                frm.MdiParent = Me.MdiParent
                frm.Show()

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the report file and title by language. Index 1 gets the outgoing title and any other
    ''' index gets the incoming one. The data is whatever Tb holds from the last search, total rows
    ''' included.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Frmulas As String = ""
            Dim FileRpt As String = ""
            Dim Title As String = ""
            If currentLanguage = "ar-Sa" Then
                FileRpt = Application.StartupPath & "\ReportOutItemsSalesman.rpt"
                If CmbTypeEdit.SelectedIndex = 1 Then
                    Title = " تقرير أمر صرف مخزني من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                Else
                    Title = " تقرير أمر توريد مخزني من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                End If
            ElseIf currentLanguage = "en-Us" Then
                FileRpt = Application.StartupPath & "\ReportOutItemsSalesmanEng.rpt"
                If CmbTypeEdit.SelectedIndex = 1 Then
                    Title = " Report Of Outcoming Stock From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                Else
                    Title = " Report Of Incoming Stock From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
            End If
            Dim clsR As New Reports.ClsReport
            clsR.SetvaluesForReport(Frmulas, Tb, FileRpt, "ViewAllInvoice")
            Dim frm As New Reports.FrmMainReport
            frm.GetValue(2, Title, "", "", "")
            frm.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        ' Allows only Enter (13), character 0, Backspace (8) and numeric characters; every other
        ' key is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged
    End Sub
    ''' <summary>
    ''' The first search runs before permissions are loaded and applied, so it is not gated by
    ''' BtnShow.
    ''' </summary>
    Private Sub FrmReportEditAdjustment_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub
    Private Sub CmbTypeEdit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeEdit.KeyUp
    End Sub
    Private Sub CmbTypeEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeEdit.SelectedIndexChanged
    End Sub
#Region "Vehicle"
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        ' Pressing Ctrl opens a search dialog with Frm "26". If that dialog returns a NOR other
        ' than "0", that salesman is selected. On Error Resume Next skips any failure.
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim nfrm As New FrmSearchData
                nfrm.Frm = "26"
                nfrm.ShowDialog()
                If nfrm.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = nfrm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
    End Sub
#End Region
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
