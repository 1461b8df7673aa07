' Builds a fixed-asset depreciation report for the current branch and financial period. The filter
' controls are turned into a WHERE fragment, and one SQL query returns each asset's cost, opening
' depreciation, depreciation for the period and net book value. The rows go into the shared
' DataSet Tb, then a separator row and a totals row are added to the same table before the grid is
' bound to it. Printing hands that same Tb to the report, so the printout shows the footer rows
' and stays empty until a search has run. Load fills the combos, and Shown then runs the first
' search.
Imports System.Data
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Public Class FrmReportOfDeprationFexidAssets
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb is reused by every search and is the only source for the totals and for printing.
    ''' </summary>
    Dim Tb As New DataSet()
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Holds whatever GetTypeAddjR was last given.
    ''' </summary>
    Dim adjuR As String = ""
    Private Sub FrmReportOfDeprationFexidAssets_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the start date is restored from the stored setting; DTTo keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 0 of CmbStats means no status filter in FillGridSearch.
        CmbStats.SelectedIndex = 0
    End Sub
    Public Sub FillComboBoxes()
        Dim StrSql As String
        Dim Dts As New DataSet
        ' Lists only sub accounts (MainOrSub=1) that own at least one fixed asset in this branch.
        StrSql = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1 and AccID in (select AccID from FxiedAssets  where BranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbAccountName, Dts, StrSql, "1")
        ' A value of 0 matches the "0" check in FillGridSearch, which then skips this filter.
        CmbAccountName.SelectedValue = 0
        StrSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=11"
        Clsmain.filldataset(CmbGroupAsset, Dts, StrSql, "1")
        CmbGroupAsset.SelectedValue = 0
        StrSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Dts, StrSql, "1")
        CmbCostCenter.SelectedValue = 0
        ' When a cost center is tied to the session, the combo is locked to it, so every search
        ' stays inside that center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        ' The wait form is shown and DoEvents lets it paint before the query blocks the UI thread.
        Dim C As New FrmPleaseWait
        C.Show()
        Application.DoEvents()
        Try
            Dim whrCmd As String = ""
            Dim fldd As String = ""
            ' Chooses the Arabic or English account name column for the AccName output.
            If currentLanguage = "ar-Sa" Then
                fldd = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                fldd = " AccNameEng"
            End If
            ' Both boxes filled gives a range. Only From gives an exact match cast to bigint. If
            ' only To is filled, the code filter is dropped.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                whrCmd = whrCmd & " And AssetCode  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                whrCmd += " And AssetCode  =CAST(@FromNo AS bigint)"
            End If
            If CmbAccountName.SelectedValue = "0" Then
            Else
                whrCmd = whrCmd & "  And AccID=@AccID"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The selected center and the IDs returned by LoadTreeCostCenter are inserted as
                ' text into an IN list.
                Dim accCostCenterTree = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim flsrr = " And CostCenterID  in (" & accCostCenterTree & ") "
                whrCmd &= flsrr
            End If
            If CmbGroupAsset.SelectedValue = "0" Then
            Else
                whrCmd = whrCmd & "  And GroupNo=@GroupNo"
            End If
            ' Index 1 keeps AssetStats=0, index 2 keeps AssetStats=1, and index 0 adds no
            ' condition.
            If CmbStats.SelectedIndex = 1 Then
                whrCmd = whrCmd & "  And AssetStats=0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                whrCmd = whrCmd & "  And AssetStats=1"
            End If
            ' Opening balance of the asset's AccDeID account (credit minus debit) for this branch
            ' and FinancialID, or 0 when no balance row exists.
            Dim DepOpen = "isnull((Select (StartCredit-StartDebit) as D from AccountBalance where AccountBalance.AccID=View_FexidAsstes.AccDeID  and AccountBalance.BranchID =" & BranchID & " and FinancialID=" & FinancialID & "),0)"
            ' Sums AccAmount*SubAmountValue over depreciation entries whose ToDate falls between
            ' DTFrom and DTTo.
            Dim DepPeriod = "isnull((Select Sum(AccAmount*SubAmountValue) as D from View_FexidAssetsDepration where View_FexidAssetsDepration.AssetID=View_FexidAsstes.AssetID and View_FexidAssetsDepration.ToDate BETWEEN @DateFrom AND @DateTo and  View_FexidAssetsDepration.BranchID  =" & BranchID & "),0)"
            ' Adds every recorded addition for the asset, whatever its date.
            Dim PriceAdded = "isnull((Select Sum(PriceAdded) as D from FxiedAssetsAdded where FxiedAssetsAdded.AssetID=View_FexidAsstes.AssetID and FxiedAssetsAdded.BranchID  =" & BranchID & "),0)"
            ' DepCurrent = DepOpen + DepPeriod, and BookingNet = price + additions - DepOpen -
            ' DepPeriod, rounded to 2. Example: price 1000, added 200, open 300, period 150 gives
            ' DepCurrent 450 and BookingNet 750.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY AssetCode) as Sr,FxiNo as AssetCode," & fldd & " as AccName,(PurchasePrice+" & PriceAdded & ") as PurchasePrice,PerDep,DatestrartDep," & DepOpen & " as DepOpen," & DepPeriod & " as DepPeriod,(" & DepOpen & "+" & DepPeriod & ") as DepCurrent,Round(PurchasePrice+" & PriceAdded & "-" & DepOpen & "-" & DepPeriod & ",2) as BookingNet,DateRemove ,AssetID from dbo.View_FexidAsstes where  BranchID  =" & BranchID & " " & whrCmd & " Order By Cast(AssetCode as int)", SqlConstring)
            ' Every parameter is added whether or not whrCmd uses it. Dates are passed as the
            ' pickers' text.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@AccID", Convert.ToString(CmbAccountName.SelectedValue))
            ' With no group selected, DBNull is sent instead of Nothing.
            Ad.SelectCommand.Parameters.AddWithValue("@GroupNo", If(CmbGroupAsset.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)

            ' Clearing also removes the previous footer rows, so the totals do not pile up across
            ' searches.
            Tb.Clear()
            Ad.Fill(Tb, "View_FexidAsstesDep")

            DGVINVOICE.DataSource = Tb.Tables("View_FexidAsstesDep")
            ' Footer rows are added after binding, and the grid shows them because it is bound to
            ' the same table.
            ADDTotal()
            ' Moves the current cell to the last row, which is the totals row when ADDTotal
            ' succeeded.
            MoveRow()
        Catch ex As Exception

        End Try

        ' Runs whether or not the query threw, and only then is the wait form closed.
        Clsmain.DBOperation()
        C.Close()

    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AssetCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Compute sums the column over every row in the table. An empty table yields DBNull, whose
    ''' text Val turns into 0. Any error also returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("View_FexidAsstesDep").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim newrow As DataRow

            ' The separator row carries zeros, so the sums computed just after it are unchanged.
            newrow = Tb.Tables("View_FexidAsstesDep").NewRow()
            newrow("AccName") = "--------------------"
            newrow("PurchasePrice") = 0
            newrow("DepOpen") = 0
            newrow("DepPeriod") = 0
            newrow("DepCurrent") = 0
            newrow("BookingNet") = 0
            Tb.Tables("View_FexidAsstesDep").Rows.Add(newrow)
            ' The totals row is built before it is added, so its own values are not counted in the
            ' sums.
            newrow = Tb.Tables("View_FexidAsstesDep").NewRow()
            newrow("AccName") = Clsmain.GetMsg("TotalN")
            newrow("PurchasePrice") = SumTotal("PurchasePrice")
            newrow("DepOpen") = SumTotal("DepOpen")
            newrow("DepPeriod") = SumTotal("DepPeriod")
            newrow("DepCurrent") = SumTotal("DepCurrent")
            newrow("BookingNet") = SumTotal("BookingNet")
            Tb.Tables("View_FexidAsstesDep").Rows.Add(newrow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' The base method is never called and the result stays False, so keys still reach their
        ' normal handling after these shortcuts. F7 and F4 act only while their buttons are
        ' enabled.
        If keyData = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If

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

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Footer rows have no AssetID, so their empty text skips opening the asset form.
            If DGVINVOICE.CurrentRow.Cells("AssetID").Value.ToString <> "" Then
                Dim Frm As New FrmFxiedAsset
                ' A stored width of "0" leaves the form at its designer width.
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    Frm.Width = Clsmain.GetSizeWForm("Ass")
                End If
                ' The asset form receives the reference that GetInvoiceRef returns for this
                ' AssetID.
                Frm.GetTypeAddjR(Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("AssetID").Value.ToString))
                Frm.MdiParent = Me.MdiParent()
                Frm.Show()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim ErrorString As String = ex.ToString()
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
    Function BTNPRINTED()
        Try
            ' The report gets the whole Tb, footer rows included. The title repeats the selected
            ' date range in the current language.
            If DGVINVOICE.Rows.Count > 0 Then

                Dim H As String = ""
                Dim rptFileName As String = ""
                Dim ss As String = ""
                If currentLanguage = "ar-Sa" Then
                    rptFileName = Application.StartupPath & "\RptFxiedAssetDepration.rpt"
                    ss = "كشف إهلاكات الاصول الثابتة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    rptFileName = Application.StartupPath & "\RptFxiedAssetDeprationEng.rpt"
                    ss = "Report Of Depreciation Fixed Assets From Date : " & DTFrom.Text & " To Date: " & DTTo.Text & ""

                End If
                Dim rptH As New Reports.ClsReport
                rptH.SetvaluesForReport(H, Tb, rptFileName, "View_FexidAsstesDep")
                Dim frmrptC As New Reports.FrmMainReport
                frmrptC.GetValue(2, ss, "", "", "")
                frmrptC.Show()
            End If
        Catch ex As Exception

        End Try

    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        ' Shared by both code boxes. It lets through Enter (13), NUL (0), Backspace (8) and
        ' digits, and drops every other key.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub
    ''' <summary>
    ''' Accepts digits, the period (46) and Backspace (8), and drops every other key.
    ''' </summary>
    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Runs the first search with the default filters once the form is visible.
    ''' </summary>
    Private Sub FrmReportOfDeprationFexidAssets_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog. A returned NOR of "0" leaves the current
            ' selection unchanged.
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = (FrmSearch.NOR)
                End If
                CmbCostCenter.Focus()
        End Select

    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                ' Same lookup as the cost center combo, but with dialog type "28" for accounts.
                FrmSearch.Frm = "28"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbAccountName.SelectedValue = (FrmSearch.NOR)
                End If
                CmbAccountName.Focus()
        End Select

    End Sub
End Class
