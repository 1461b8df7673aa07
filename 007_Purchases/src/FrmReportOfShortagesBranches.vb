' Lists records of form type 36 from the ViewAllInvoice view for the current financial year, shows
' them in a grid with a separator row and a quantity total, and can print them as a report. When
' the form is shown, FillGridSearch builds a WHERE clause from the filter controls, fills the
' shared DataSet Tb, binds it to the grid, appends the total rows and selects the last row.
' RowsAdded numbers the grid rows, and BTNPRINTED sends the same Tb to the report. Permissions are
' loaded after the first search, so they only gate later searches and prints.
Imports System.Data.SqlClient

Public Class FrmReportOfShortagesBranches

    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED. Its "ViewAllInvoice" table is
    ''' cleared and refilled on each search.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Status index 2 starts the form excluding rows that have a matching return, and order index 0
    ''' sorts by invoice number.
    ''' </summary>
    Private Sub FrmReportEditAdjustment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbStats.SelectedIndex = 2
        CmbOrder.SelectedIndex = 0
        FillComboBoxes()


    End Sub

    ''' <summary>
    ''' Both combos run the same query for BWType=0 rows. Selecting value 0 gives the "all branches"
    ''' state that FillGridSearch tests as "0".
    ''' </summary>
    Sub FillComboBoxes()
        Dim dsBWCode As New DataSet()
        Dim sql As String
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchFrom, dsBWCode, sql, "1")
        Clsmain.filldataset(CmbBranchTo, dsBWCode, sql, "1")
        CmbBranchFrom.SelectedValue = 0
        CmbBranchTo.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Codes 677 and 678 enable Show and Print. ProcessCmdKey also checks these buttons, so F7 and
    ''' F4 obey the same rights. PermissionString must already be loaded, which Shown does before
    ''' calling this.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Per As New Classes.ClsPermissions

        BtnShow.Enabled = Per.HasPermission(PermissionString, 677)
        BtnPrint.Enabled = Per.HasPermission(PermissionString, 678)
    End Sub

    Dim adjuR As String = ""
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function

    ''' <summary>
    ''' Sums column T over every row in the table, converts the result with Val and rounds it to 2
    ''' places, so 3.456 + 2 gives 5.46. Any failure, such as a missing table or column, returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" + T + ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Adds two rows after the data: a separator marked "========" and a total row. Any exception
    ''' is swallowed, so the grid may show no totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim DR As DataRow
            DR = Tb.Tables("ViewAllInvoice").NewRow
            '-------------------------
            DR("BranchTo") = ("========")
            DR("DateGr") = ("========")
            Tb.Tables("ViewAllInvoice").Rows.Add(DR)
            '-------------------------
            DR = Tb.Tables("ViewAllInvoice").NewRow
            DR("BranchTo") = Clsmain.GetMsg("TotalN")
            ' The sums run before this row is added, so the total does not count itself. The
            ' separator's empty quantity cells are ignored by Sum.
            DR("Quantity") = (SumTotal("Quantity"))
            DR("QuantityR") = (SumTotal("QuantityR"))
            Tb.Tables("ViewAllInvoice").Rows.Add(DR)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows a wait form and calls DoEvents so it paints before the query blocks the UI thread.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        System.Windows.Forms.Application.DoEvents()

        Try
            Dim STR As String = ""
            Dim Prms As New List(Of SqlParameter)

            ' With both numbers the filter is a range. With only the From number it is an exact
            ' match. A To number on its own is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then '1
                STR = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                Prms.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                Prms.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            Else
                If TxtFromNo.Text <> "" Then
                    STR = "And InvoiceID  =@FromNo"
                    Prms.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                End If
            End If

            ' "/  /" is the text of an empty masked date. The date range applies only when both
            ' dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then '1
                STR = STR + "And DateGr  BETWEEN @DateFrom AND @DateTo"
                Prms.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Prms.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If

            STR = STR + " and FrmValue =36"

            ' "0" is the all-branches value set in FillComboBoxes. Any other value filters on
            ' QutationID.
            If CmbBranchTo.SelectedValue = "0" Then
            Else
                STR = STR + "  And QutationID=@BranchTo"
                Prms.Add(New SqlParameter("@BranchTo", CmbBranchTo.SelectedValue))
            End If

            If CmbBranchFrom.SelectedValue = "0" Then
            Else
                STR = STR + "  And BranchID=@BranchFrom"
                Prms.Add(New SqlParameter("@BranchFrom", CmbBranchFrom.SelectedValue))
            End If

            ' Index 1 keeps only rows that have a return in AllInvoices (FrmValue 5, TypeReturn 1)
            ' whose QutationID is this row's BranchID. Index 2 keeps only rows without one. Any
            ' other index adds no return filter.
            If CmbStats.SelectedIndex = 1 Then
                STR = STR + "  And InvoiceID in (Select ReturnInvoiceID from AllInvoices where QutationID =ViewAllInvoice.BranchID And FinancialID= " + FinancialID + " and FrmValue=5 and TypeReturn=1) "
            ElseIf CmbStats.SelectedIndex = 2 Then
                STR = STR + "  And InvoiceID not in (Select ReturnInvoiceID from AllInvoices where QutationID =ViewAllInvoice.BranchID And FinancialID= " + FinancialID + " and FrmValue=5 and TypeReturn=1) "
            End If

            Dim BranchToName As String = ""
            Dim CostCenter As String = ""
            ' Chooses the Arabic or English name columns. A language other than these two leaves
            ' BranchToName empty.
            If currentLanguage = "ar-Sa" Then
                BranchToName = "BranchTo+' - '+BwbrWaName"
                CostCenter = "CostCenterArb"
            ElseIf currentLanguage = "en-Us" Then
                BranchToName = "BranchToEng+' - '+BwbrWaNameEng"
                CostCenter = "CostCenterEng"
            End If

            ' Index 0 casts InvoiceID to int, so 10 sorts after 9 rather than after 1.
            If CmbOrder.SelectedIndex = 0 Then
                STR = STR + " Order By Cast(InvoiceID as int)"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                STR = STR + " Order By DateGr  "
            End If

            ' For each row, ReturnInvoiceID is "branch code-invoice id" of its matching return.
            ' Quantity sums the detail lines with the same branch, year, code and form. QuantityR
            ' sums the returned detail quantities, or 0 when there are none. BraID keeps BranchID
            ' for the double-click check.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," + BranchToName + " as BranchTo,(Select Cast(Max(BranchCode) as Nvarchar)+ N'-' + Cast(Max(InvoiceID) as Nvarchar) from ViewAllInvoice as ViewAllInvoice1 where ViewAllInvoice1.QutationID =ViewAllInvoice.BranchID And ViewAllInvoice1.FinancialID=ViewAllInvoice.FinancialID and ViewAllInvoice1.FrmValue=5 and ViewAllInvoice1.TypeReturn=1 and ViewAllInvoice1.ReturnInvoiceID=ViewAllInvoice.InvoiceID) as ReturnInvoiceID,(Select Sum(Quantity) from dbo.ViewAllInvoice_InvoiceDetails where dbo.ViewAllInvoice_InvoiceDetails.BranchID=dbo.ViewAllInvoice.BranchID and dbo.ViewAllInvoice_InvoiceDetails.FinancialID=dbo.ViewAllInvoice.FinancialID and dbo.ViewAllInvoice_InvoiceDetails.InvoiceCode=dbo.ViewAllInvoice.InvoiceCode and dbo.ViewAllInvoice_InvoiceDetails.FrmValue=dbo.ViewAllInvoice.FrmValue) As Quantity,isnull((Select Sum(Quantity) from dbo.ViewAllInvoice_InvoiceDetails where dbo.ViewAllInvoice_InvoiceDetails.FinancialID=dbo.ViewAllInvoice.FinancialID and dbo.ViewAllInvoice_InvoiceDetails.FrmValue=5 and dbo.ViewAllInvoice_InvoiceDetails.ReturnInvoiceID=dbo.ViewAllInvoice.InvoiceID and dbo.ViewAllInvoice_InvoiceDetails.QutationID=dbo.ViewAllInvoice.BranchID  and dbo.ViewAllInvoice_InvoiceDetails.TypeReturn=1),0) As QuantityR,Note,BranchID as BraID from dbo.ViewAllInvoice where  FinancialID= " + FinancialID + " " + STR + "", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Prms.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Without this clear, repeated searches would append rows to the previous results.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            '------------

            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' The totals are added after binding, so they appear as ordinary grid rows. MoveRow
            ' then selects the last row, which is the total row.
            ADDTotal()
            MoveRow()
            '----------
        Catch ex As Exception

        End Try
        ' Runs whether or not the search threw, before the wait form closes. Errors inside the try
        ' are swallowed silently.
        Clsmain.DBOperation()
        Frm.Close()
    End Sub

    ''' <summary>
    ''' Puts the current cell on the InvoiceID column of the last row. Errors, such as a missing
    ''' column, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 searches and F4 prints only when the matching button is enabled, and Escape closes the
    ''' form. No value is returned, so the result is False and keys still go through normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.F7) Then
            If BtnShow.Enabled Then
                FillGridSearch()
            Else

            End If
        End If

        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else

            End If
        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If


    End Function

    ''' <summary>
    ''' Separator and total rows have an empty InvoiceID, so nothing opens for them. Invoices from a
    ''' branch other than the logged-in BranchID are also skipped.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then


                If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
                Else
                    Exit Sub
                End If

                Dim FRM As New FrmOrderShortagesBranches
                ' Passes 0 and the reference that GetInvoiceRef looks up from the displayed
                ' invoice number. The new form shares this form's MDI parent.
                FRM.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FRM.MdiParent = Me.MdiParent
                FRM.Show()
                Exit Sub
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Having a handler, even an empty one, stops the grid from showing its default data-error
    ''' dialog.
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

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()


    End Sub


    ''' <summary>
    ''' Chooses the .rpt file next to the executable and a header built from the date texts, in
    ''' Arabic or English. The report receives Tb as it is, including the separator and total rows.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim id As String = ""
            Dim ReportName As String = ""
            Dim ReportHaderName As String = ""

            If currentLanguage = "ar-Sa" Then

                ReportName = Application.StartupPath + "\ReportRequstedBranches.rpt"
                ReportHaderName = " كشف أوامر نواقص الفروع من تاريخ : " + DTFrom.Text + " إلى تاريخ : " + DTTo.Text + ""
            ElseIf currentLanguage = "en-Us" Then

                ReportName = Application.StartupPath + "\ReportRequstedBranchesEng.rpt"
                ReportHaderName = " Report Of Requst Quantities Branches From Date : " + DTFrom.Text + " To Date : " + DTTo.Text + ""
            End If
            Dim Rpr As New Reports.ClsReport
            Rpr.SetvaluesForReport(id, Tb, ReportName, "ViewAllInvoice")

            Dim frm As New Reports.FrmMainReport

            frm.GetValue(2, ReportHaderName, "", "", "")
            frm.Show()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Shared by both number boxes. It accepts digits, Enter (13), backspace (8) and character 0,
    ''' and rejects everything else.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged
    End Sub

    ''' <summary>
    ''' Rescans every row on each add and numbers the S column 1, 2, 3 up to the separator. Rows
    ''' after the separator get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If row.Cells("BranchTo").Value = "========" Then
                        Exit For
                    End If
                    row.Cells("S").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbBranchTo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchTo.KeyUp

        ' Errors, including one from an invalid selected value, are skipped so the key event never
        ' throws.
        On Error Resume Next

        Select Case e.KeyCode
            ' Key code 17 is the Ctrl key. It opens search dialog type "16", and an NOR of "0"
            ' means nothing was picked.
            Case 17

                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()

                If Not Frm.NOR = "0" Then

                    CmbBranchTo.SelectedValue = Frm.NOR
                Else
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The search runs before PermissionString is loaded, so this first search does not depend on
    ''' the user's rights.
    ''' </summary>
    Private Sub FrmReportOfTransferBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()

    End Sub

    Private Sub CmbBranchFrom_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchFrom.KeyUp

        On Error Resume Next

        Select Case e.KeyCode
            ' Same Ctrl search as the target-branch combo, applied to the source-branch combo.
            Case 17

                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()

                If Not Frm.NOR = "0" Then
                    CmbBranchFrom.SelectedValue = Frm.NOR

                Else
                End If
        End Select
    End Sub

    Private Sub CmbWarehouseTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchFrom.SelectedIndexChanged

    End Sub

    Private Sub CmbBranchTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbBranchTo.SelectedIndexChanged

    End Sub
End Class
