' Builds a report of branch-to-branch transfer records (FrmValue=5) for the current branch and
' financial year, shows it in a grid and can print it. FillGridSearch turns the filter controls
' (number range, date range, destination branch, warehouse, cost center, order type and number)
' into a WHERE fragment and fills the shared DataSet Tb. It then appends a separator row and a
' totals row, and selects the last grid row. BTNPRINTED hands that same Tb to the report viewer,
' so a printout always reflects the last search, totals included. On first display the search runs
' before the user's permissions are applied to the buttons.
Imports System.Data.SqlClient


Public Class FrmReportOfTransferBranches
    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewAllInvoice". FillGridSearch fills it, SumTotal and ADDTotal read
    ''' and extend it, and BTNPRINTED prints it.
    ''' </summary>
    Private Tb As New DataSet

    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportEditAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DTFrom.Text = Clsmain.GetSetting("D")

        ' Index 0 means no order-type filter; FillGridSearch adds a TypeReturn condition only for
        ' a nonzero index.
        CmbTypeOrder.SelectedIndex = 0

        FillComboBoxes()
    End Sub

    Public Sub FillComboBoxes()
        Dim sSQL As String
        Dim ds As New DataSet
        ' Branches have BWType=0 and warehouses BWType=1. A selected value of 0 on either combo
        ' means "all" to FillGridSearch.
        sSQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchTo, ds, sSQL, "1")
        CmbBranchTo.SelectedValue = 0

        Dim ds2 As New DataSet
        sSQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouseTo, ds2, sSQL, "1")
        CmbWarehouseTo.SelectedValue = 0


        Dim ds5 As New DataSet
        sSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, ds5, sSQL, "1")
        CmbCostCenter.SelectedValue = 0
        ' When the user has a fixed cost center, the combo is locked to it, so every search
        ' filters by that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    Private Sub SetThisFormPermissions()

        Dim Perm As New Classes.ClsPermissions

        BtnShow.Enabled = Perm.HasPermission(PermissionString, 230)
        BtnPrint.Enabled = Perm.HasPermission(PermissionString, 231)

    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)

        adjuR = Addj

    End Function
    ''' <summary>
    ''' Sums a column over every row currently in the table. An empty sum becomes text "" and Val
    ''' turns it into 0, and any exception also yields 0. Example: 10.123 and 5.2 give 15.32.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The separator row has null NetInv and Quantity, so Compute skips it and the totals cover
    ''' only fetched rows. Errors are swallowed, leaving the table without totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim NewRw2 As DataRow = Tb.Tables("ViewAllInvoice").NewRow()

            NewRw2("BranchTo") = "========"
            NewRw2("DateGr") = "========"
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRw2)
            Dim NewRw As DataRow = Tb.Tables("ViewAllInvoice").NewRow()
            NewRw("BranchTo") = Clsmain.GetMsg("TotalN")
            NewRw("NetInv") = SumTotal("NetInv")
            NewRw("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRw)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearch()

        Dim frm As New Classes.FrmPleaseWait
        frm.Show()
        Application.DoEvents()
        Try
            Dim sss As String = ""
            Dim sg As String = ""
            If currentLanguage = "ar-Sa" Then
                sg = "BranchTo"
            ElseIf currentLanguage = "en-Us" Then
                sg = "BranchToEng"
            End If
            ' Both numbers give a range, From alone gives an exact match, and To alone adds no
            ' number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                sss = "And InvoiceID  BETWEEN @FromNo AND @ToNo "

            ElseIf TxtFromNo.Text <> "" Then
                sss = "And InvoiceID  =@FromNoValue "
            End If

            ' "/  /" is the text of an empty date mask. The date filter applies only when both
            ' boxes are filled.
            If DTFrom.Text.Trim() <> "/  /" And DTTo.Text.Trim() <> "/  /" Then
                sss = sss & "And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If
            sss = sss & "  And FrmValue=5"
            ' The chosen destination branch is matched against QutationID, and the warehouse below
            ' against PayType.
            If CmbBranchTo.SelectedValue = "0" Then

            Else
                sss = sss & "  And QutationID=" & CmbBranchTo.SelectedValue & ""
            End If
            If CmbWarehouseTo.SelectedValue = "0" Then

            Else
                sss = sss & "  And PayType=" & CmbWarehouseTo.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then

            Else
                ' The result of LoadTreeCostCenter is inserted as the IN list for CostCenterID.
                Dim uu As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")

                Dim Sid As String = " And CostCenterID  in (" & uu & ") "
                sss = sss & Sid
            End If
            If CmbTypeOrder.SelectedIndex <> 0 Then
                sss = sss & "  And TypeReturn=" & CmbTypeOrder.SelectedIndex & ""
            End If
            ' The column that receives the order number depends on the type index 1 to 4. Example:
            ' index 2 and text "15" add "And BookingID=15".
            If TxtOrderNo.Text <> "" Then
                If CmbTypeOrder.SelectedIndex = 1 Then
                    sss = sss & "  And ReturnInvoiceID=" & Val(TxtOrderNo.Text) & ""
                ElseIf CmbTypeOrder.SelectedIndex = 2 Then
                    sss = sss & "  And BookingID=" & Val(TxtOrderNo.Text) & ""
                ElseIf CmbTypeOrder.SelectedIndex = 3 Then
                    sss = sss & "  And OrderPurchase=" & Val(TxtOrderNo.Text) & ""
                ElseIf CmbTypeOrder.SelectedIndex = 4 Then
                    sss = sss & "  And DeliveryID=" & Val(TxtOrderNo.Text) & ""
                End If
            End If
            ' The subquery sums Quantity from the detail view rows that share branch, financial
            ' year, invoice code and form value. Sorting by Cast(InvoiceID as int) puts 10 after 9
            ' rather than after 1.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," & sg & " as BranchTo,Note,(Select Sum(Quantity) from dbo.ViewAllInvoice_InvoiceDetails where dbo.ViewAllInvoice_InvoiceDetails.BranchID=dbo.ViewAllInvoice.BranchID and dbo.ViewAllInvoice_InvoiceDetails.FinancialID=dbo.ViewAllInvoice.FinancialID and dbo.ViewAllInvoice_InvoiceDetails.InvoiceCode=dbo.ViewAllInvoice.InvoiceCode and dbo.ViewAllInvoice_InvoiceDetails.FrmValue=dbo.ViewAllInvoice.FrmValue) As Quantity,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & sss & " order by Cast(InvoiceID as int) ", SqlConstring)
            ' All five parameters are added every time, whether or not the fragment references
            ' them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNoValue", Val(TxtFromNo.Text))
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first drops the previous results, including their separator and totals
            ' rows, before the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")

            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' The totals are appended after binding so the grid shows them, then MoveRow moves to
            ' the last row, which is the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' These run after the Try, so the wait form closes even when the search fails.
        Clsmain.DBOperation()
        frm.Close()
    End Sub
    Private Sub MoveRow()
        Try

            If (DGVINVOICE.Rows.Count > 0) Then
                ' Selecting a cell in the last row scrolls the grid to the bottom.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F4 act only when the matching button is enabled. The function returns the default
    ''' False, so the keys still reach normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean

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

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and totals rows have no InvoiceID, so double-clicking them opens
            ' nothing.
            If Not DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                Dim FRM As New FrmTransferBranches

                ' A stored width for "TrRe" is applied unless it is "0".
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then
                    FRM.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                ' The displayed number is turned into a reference by GetInvoiceRef and passed with
                ' 0 to the transfer form before it is shown.
                FRM.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                FRM.MdiParent = Me.MdiParent
                FRM.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event suppresses the grid's default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    Function BTNPRINTED()
        Try


            Dim mlang As String = ""

            Dim pathreport As String = ""
            Dim Repdesc As String = ""

            If currentLanguage = "ar-Sa" Then
                pathreport = Application.StartupPath & "\ReportTransferBranches.rpt"

                ' The header repeats the date box texts as typed, even when no date filter was
                ' applied.
                Repdesc = " تقرير تحويلات الكميات بين الفروع من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then

                pathreport = Application.StartupPath & "\ReportTransferBranchesEng.rpt"
                Repdesc = " Report Of Transfers Branches From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim frm As New Reports.ClsReport
            ' The report receives the whole DataSet, separator and totals rows included, with an
            ' empty language value.
            frm.SetvaluesForReport(mlang, Tb, pathreport, "ViewAllInvoice")
            Dim rpt As New Reports.FrmMainReport
            rpt.GetValue(2, Repdesc, "", "", "")

            rpt.Show()
        Catch ex As Exception

        End Try
    End Function


    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtOrderNo.KeyPress
        ' Only Enter (13), 0, Backspace (8) and digits are accepted in the number boxes.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Pressing Ctrl opens search dialog kind 1. An NOR of "0" means nothing was chosen, so the
        ' selection stays.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey


                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = 1
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub


    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try

            ' Tints the NetInv cell of each row as it is formatted.
            DGVINVOICE(DGVINVOICE.Columns.Item("NetInv").Index, DGVINVOICE.Rows.Item(e.RowIndex).Index).Style.BackColor = Color.Lavender

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try


            ' Numbers rows in column S from 1, stopping at the separator so the totals row is left
            ' unnumbered. The whole grid is renumbered on every add.
            Dim xnum As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If Not row.IsNewRow Then
                    If row.Cells("BranchTo").Value = "========" Then
                        Exit For
                    Else
                        row.Cells("S").Value = xnum
                        xnum += 1
                    End If


                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmReportOfTransferBranches_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillGridSearch()
        ' Permissions are loaded after the first search, so that search runs whatever the Show
        ' permission is.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

  
    Private Sub CmbBranchTo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey


                Dim Frm As New BasicData.FrmSearchData
                ' Search dialog kind 16 picks a branch for CmbBranchTo.
                Frm.Frm = 16
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbBranchTo.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouseTo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouseTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey


                Dim Frm As New BasicData.FrmSearchData
                ' Search dialog kind 14 picks a warehouse for CmbWarehouseTo.
                Frm.Frm = 14
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbWarehouseTo.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouseTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehouseTo.SelectedIndexChanged
       
    End Sub

    Private Sub CmbTypeOrder_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeOrder.SelectedIndexChanged
        ' The order number can be typed only after an order type is chosen, matching the index
        ' check in FillGridSearch.
        If CmbTypeOrder.SelectedIndex = 0 Then
            TxtOrderNo.ReadOnly = True
        Else
            TxtOrderNo.ReadOnly = False

        End If
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
