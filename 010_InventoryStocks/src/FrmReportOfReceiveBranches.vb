' Builds and prints a report of received transfer documents for the current branch and financial
' period, filtered by the criteria on the form. On Shown, FillGridSearch builds a WHERE clause
' from the filter controls and fills the shared DataSet Tb. It then appends a separator row and a
' totals row, and selects the last grid row. BTNPRINTED hands the same Tb, including those extra
' rows, to the report viewer. Double-clicking a data row opens that document in
' FrmReceivesBranches.
Imports BasicData.PublicClass
Imports BasicData.ClsBasicData
Imports BasicData.ClsMainData
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Classes
Imports Classes.ClsClasses
Imports BasicData
Imports Reports.ClsReport
Public Class FrmReportOfReceiveBranches
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the "ViewAllInvoice" table shared by FillGridSearch, SumTotal, ADDTotal and
    ''' BTNPRINTED, so printing shows whatever the last search loaded.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""
    ''' <summary>
    ''' CmbPrice index 0 means no price filter in FillGridSearch.
    ''' </summary>
    Private Sub FrmReportOfReceiveBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbPrice.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each combo is left on value 0, which FillGridSearch treats as "no filter" for that control.
    ''' Branches come from BWType 0 and warehouses from BWType 1, and cost centers are limited to
    ''' the current BranchID.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Ts As New DataSet
        Dim SQL As String
        SQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchTo, Ts, SQL, "1")
        CmbBranchTo.SelectedValue = 0

        Dim Ts1 As New DataSet
        SQL = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouseTo, Ts1, SQL, "1")
        CmbWarehouseTo.SelectedValue = 0
        Dim Tt As New DataSet
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tt, SQL, "1")
        CmbCostCenter.SelectedValue = 0

        ' When a fixed cost center is configured, the combo is locked to it, so every search is
        ' limited to that cost center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens a search dialog. A returned NOR of "0" means nothing was picked, and the
    ''' selection stays unchanged.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "1"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FSearch.NOR
                End If
        End Select
    End Sub
    Private Sub CmbBranchTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchTo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "16"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then
                    CmbBranchTo.SelectedValue = FSearch.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouseTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouseTo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "14"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then
                    CmbWarehouseTo.SelectedValue = FSearch.NOR
                End If
        End Select
    End Sub
    Private Sub SetThisFormPermissions()
        Dim ClsPermission As New Classes.ClsPermissions()
        BtnShow.Enabled = ClsPermission.HasPermission(PermissionString, 232)
        BtnPrint.Enabled = ClsPermission.HasPermission(PermissionString, 233)
    End Sub
    ''' <summary>
    ''' Sums a column of the loaded table, rounds it to 2 places, and returns 0 if the compute
    ''' fails. Example: NetInv values 12.5 and 7.25 give 19.75.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a "========" separator row and then a totals row. The separator's NetInv of 0 adds
    ''' nothing to the sum, and Sum skips its empty Quantity. Failures are swallowed, so the grid
    ''' may show no totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            NewRow("BranchTo") = "========"
            NewRow("DateGr") = "========"
            NewRow("NetInv") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRow)
            NewRow = Tb.Tables("ViewAllInvoice").NewRow
            NewRow("BranchTo") = Clsmain.GetMsg("TotalN")
            NewRow("NetInv") = SumTotal("NetInv")
            NewRow("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    ''' <summary>
    ''' Filters are appended to the WHERE text as "And ..." fragments after the fixed BranchID and
    ''' FinancialID conditions.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Fwait As New FrmPleaseWait
        Fwait.Show()
        Application.DoEvents()
        Try
            Dim Where, FName As String
            Where = "" : FName = ""
            If currentLanguage = "ar-Sa" Then
                FName = "BranchTo"
            ElseIf currentLanguage = "en-Us" Then
                FName = "BranchToEng"
            End If
            ' Both numbers give a BETWEEN range, and only a From number gives an exact match. A To
            ' number alone is ignored.
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                Where = "And InvoiceID " & " BETWEEN @FromNo AND @ToNo"
            ElseIf (TxtFromNo.Text <> "") Then
                Where = "And InvoiceID " & " =@FromNo"
            End If
            ' "/  /" is the text of an empty date mask, so the date range applies only when both
            ' dates are filled.
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Where = Where & "And DateGr " & " BETWEEN @DateFrom AND @DateTo"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Tree, AllCostCenter As String
                ' The selected cost center is expanded by LoadTreeCostCenter into the list used by
                ' IN.
                Tree = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                AllCostCenter = " And CostCenterID  in (" & Tree & ") "
                Where = Where & AllCostCenter
            End If
            If CmbPrice.SelectedIndex <> 0 Then
                ' The price filter is shifted by one because index 0 is "all". Example: index 2
                ' filters PriceID=1.
                Where = Where & " And PriceID=" & CmbPrice.SelectedIndex - 1 & ""
            End If
            Where = Where & "  And FrmValue=6"
            If CmbBranchTo.SelectedValue = "0" Then
            Else
                Where = Where & "  And QutationID=" & CmbBranchTo.SelectedValue & ""
            End If
            If TxtTransferNo.Text <> "" Then
                Where = Where & "  And ReturnInvoiceID=@TransferNo"
            End If
            If CmbWarehouseTo.SelectedValue = "0" Then
            Else
                Where = Where & "  And PayType=" & CmbWarehouseTo.SelectedValue & ""
            End If
            ' Quantity is a correlated subquery summing detail lines that match on BranchID,
            ' FinancialID, InvoiceCode and FrmValue.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr," & FName & " as BranchTo,(Select Sum(Quantity) from dbo.ViewAllInvoice_InvoiceDetails where dbo.ViewAllInvoice_InvoiceDetails.BranchID=dbo.ViewAllInvoice.BranchID and dbo.ViewAllInvoice_InvoiceDetails.FinancialID=dbo.ViewAllInvoice.FinancialID and dbo.ViewAllInvoice_InvoiceDetails.InvoiceCode=dbo.ViewAllInvoice.InvoiceCode and dbo.ViewAllInvoice_InvoiceDetails.FrmValue=dbo.ViewAllInvoice.FrmValue) As Quantity,NetInv,Note from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Where & " Order By Cast(InvoiceID as int) ", SqlConstring)
            ' All five parameters are bound on every run, whether or not the WHERE text uses them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@TransferNo", TxtTransferNo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing before Fill keeps rows from piling up across repeated searches.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ADDTotal()
            ' ADDTotal must run after Fill and before MoveRow, so the totals row is the last row
            ' selected.
            MoveRow()
        Catch ex As Exception
        End Try
        ' These run even after a swallowed error, so the wait form always closes.
        Clsmain.DBOperation()
        Fwait.Close()
    End Sub
    ''' <summary>
    ''' Selecting the last row's InvoiceID cell scrolls the grid to the totals row.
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
    ''' F7 and F4 act only when the matching button is enabled. No Return is reached, so the
    ''' function yields False and the key keeps its normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                Call FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and totals rows have an empty InvoiceID, so double-clicking them opens
            ' nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                Exit Sub
            End If
            Dim FAdj As New FrmReceivesBranches
            ' A saved width of "0" keeps the detail form's default width.
            If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                FAdj.Width = Clsmain.GetSizeWForm("TrRe")
            End If
            FAdj.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
            FAdj.MdiParent = Me.MdiParent
            FAdj.Show()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The report path and subtitle are chosen by currentLanguage. For any other language they stay
    ''' empty.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Where_few_, Path_few_, SubTitle_few_ As String
            Where_few_ = "" : Path_few_ = "" : SubTitle_few_ = ""
            If currentLanguage = "ar-Sa" Then
                Path_few_ = Application.StartupPath & "\ReportRececiveBranches.rpt"
                SubTitle_few_ = " تقرير إستلامات الكميات بين الفروع من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Path_few_ = Application.StartupPath & "\ReportRececiveBranchesEng.rpt"
                SubTitle_few_ = " Report of Receive Branches From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Rpt As New Reports.ClsReport
            ' The report receives Tb as loaded, separator and totals rows included, with an empty
            ' filter string.
            Rpt.SetvaluesForReport(Where_few_, Tb, Path_few_, "ViewAllInvoice")
            Dim Rptfrm As New Reports.FrmMainReport
            Rptfrm.GetValue(2, SubTitle_few_, "", "", "")
            Rptfrm.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtTransferNo.KeyPress
        ' Only digits, Enter (13), character 0 and Backspace get through. Every other key is
        ' marked handled and dropped.
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> Keys.Back) AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Colors the NetInv cell of the row being formatted, whichever column raised the
            ' event.
            DGVINVOICE.Item(DGVINVOICE.Columns("NetInv").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 on each add and stops at the separator. Example: three data rows
    ''' get 1, 2, 3, while the separator and totals rows stay blank.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer
            i = 1
            For Each RO As DataGridViewRow In DGVINVOICE.Rows
                If RO.IsNewRow = False Then
                    If RO.Cells("BranchTo").Value = "========" Then
                        Exit For
                    End If
                    RO.Cells("S").Value = i
                    i = i + 1
                End If
            Next RO
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmReportOfReceiveBranches_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The first search runs before the permissions are loaded, so the report fills regardless
        ' of BtnShow's later state.
        Call FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtToNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtToNo.TextChanged

    End Sub
End Class
