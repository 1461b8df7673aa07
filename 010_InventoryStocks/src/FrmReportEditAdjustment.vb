' Lists inventory adjustment invoices from ViewAllInvoice for the current branch and financial
' period, filtered by the on-screen criteria, and shows them in a grid followed by a separator row
' and a net total row. GetTypeAddjR must run before the form is shown, because the Shown handler
' reads adjuR to preselect the adjustment direction, runs the first search, and only then loads
' and applies the user's permissions. FillGridSearch fills the shared dataset Tb, and ADDTotal
' appends the extra rows to that same table. The row numbering, the double-click editor and the
' printed report all read that one table.
Imports System.Data.SqlClient
Imports System

Public Class FrmReportEditAdjustment
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds one table, "ViewAllInvoice", which FillGridSearch refills, ADDTotal and SumTotal
    ''' extend, and BTNPRINTED sends to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Set by GetTypeAddjR and read once in the Shown handler; "0" and "1" select a direction, and
    ''' any other value keeps the Load default.
    ''' </summary>
    Dim adjuR As String = ""
    Private Sub FrmReportEditAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Index 0 is set only when nothing is selected yet, so a caller's earlier choice is kept.
        If CmbTypeEdit.Text = "" Then CmbTypeEdit.SelectedIndex = 0
        CmbTypeAdjst.SelectedIndex = 0
        Call FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        Dim str As String
        Dim dt As New DataSet
        ' Cost centers are the MainData rows with MFrmValue 5 that belong to the current branch.
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dt, str, "1")
        ' Value 0 means no cost center filter; when CostCenterPosID is not "0", the combo is
        ' locked to that cost center.
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Renumbers Sr from 1 and stops at the separator row, whose DateGr is "========". With three
    ''' invoices, they get 1, 2 and 3, and neither the separator nor the total row is numbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim b As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    If r.Cells("DateGr").Value = "========" Then Exit For
                    r.Cells("Sr").Value = b
                    b += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetThisFormPermissions()
        Dim Permissions As New Classes.ClsPermissions
        BtnShow.Enabled = Permissions.HasPermission(PermissionString, 226) 'Show Invoices
        BtnPrint.Enabled = Permissions.HasPermission(PermissionString, 227)
    End Sub
    ''' <summary>
    ''' Only records the direction for the Shown handler and always returns Nothing.
    ''' </summary>
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
        Return Nothing
    End Function
    Private Sub FillGridSearch()
        Dim frmWait As New Classes.FrmPleaseWait
        frmWait.Show()
        Application.DoEvents()
        Try
            Dim dr As String = ""

            ' With both numbers, a range is used; with only From, an exact match; a To number on
            ' its own adds no filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                dr = "And InvoiceID  BETWEEN @FromNo AND @ToNo "
            ElseIf TxtFromNo.Text <> "" Then
                dr = "And InvoiceID  =@FromNo "
            End If
            ' "/  /" is what an empty masked date box holds, so the date range is applied only
            ' when both dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                dr = dr & "And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If
            ' Index 0 filters FrmValue 1 and index 1 filters FrmValue 2; any other index adds no
            ' direction filter.
            If CmbTypeEdit.SelectedIndex = 0 Then
                dr = dr & "  And FrmValue=1"
            ElseIf CmbTypeEdit.SelectedIndex = 1 Then
                dr = dr & "  And FrmValue=2"
            End If

            ' Index 0 means every pay type; other indexes are shifted down by one, so index 2
            ' filters PayType 1.
            If CmbTypeAdjst.SelectedIndex <> 0 Then
                dr = dr & "  And PayType=" & CmbTypeAdjst.SelectedIndex - 1 & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim ccName As String
                Dim ccID As String
                ' LoadTreeCostCenter supplies the id list placed inside IN (...), so the filter
                ' covers every id it returns.
                ccID = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                ccName = " And CostCenterID  in (" & ccID & ") "
                dr = dr & ccName
            End If
            Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID,DateGr,Note,NetInv,UserName,FrmValue from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & dr & " ", SqlConstring)
            ' All four parameters are always added, including the ones the built filter does not
            ' reference.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)


            cmd = New SqlCommandBuilder(Ad)

            ' Clear empties the rows but keeps the table, so Fill does not append to the previous
            ' results or to the old total rows.
            Tb.Clear()

            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDTotal runs before MoveRow so that the current cell lands on the last row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' DBOperation runs after the Try block whether the fill succeeded or not, and the wait
        ' form is then closed.
        Clsmain.DBOperation()
        frmWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Public Function SumTotal(ByVal T As String)
        Try
            ' Compute returns DBNull when there are no rows; its ToString is empty and Val turns
            ' it into 0. Sums are rounded to 2 places, so 10.126 + 5 gives 15.13.
            Return Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            ' The separator gets NetInv 0, so the following SumTotal call, which also sums this
            ' row, still equals the invoice total.
            Dim DR As DataRow = Tb.Tables("ViewAllInvoice").NewRow
            DR.Item("Note") = "========"
            DR.Item("DateGr") = "========"
            DR.Item("NetInv") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(DR)
            DR = Tb.Tables("ViewAllInvoice").NewRow
            DR.Item("Note") = Clsmain.GetMsg("TotalN")
            DR.Item("NetInv") = SumTotal("NetInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(DR)
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' The shortcuts check the buttons' Enabled state, so F7 and F4 obey the same permissions
        ' as the buttons. With no Return, the function yields False and keys continue to normal
        ' handling.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Call Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and total rows have no InvoiceID, so their ToString is empty and
            ' double-clicking them opens nothing.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim frm As New FrmEditAdjustment

                ' A stored width under "SoEd" overrides the editor's width unless it is "0".
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                frm.GetTypeAddj(CmbTypeEdit.SelectedIndex, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Every formatted cell event recolors the NetInv cell of that row, including on the
            ' total row.
            DGVINVOICE(DGVINVOICE.Columns("NetInv").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its own error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The report file and title depend on the language and the direction index. Any language other
    ''' than the two listed leaves ReportName and the title empty. The report receives Tb as it is,
    ''' with the separator and total rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try


            Dim search As String = ""
            Dim ReportName As String = ""
            Dim stitle As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\ReportEditAdjustment.rpt"
                If CmbTypeEdit.SelectedIndex = 1 Then
                    stitle = " تقرير تعديل المخزون بالنقصان" & " " & "من تاريخ : " & DTFrom.Text & " " & "إلى تاريخ : " & DTTo.Text & ""
                Else
                    stitle = " تقرير تعديل المخزون بالزيادة" & " " & "من تاريخ : " & DTFrom.Text & " " & "إلى تاريخ : " & DTTo.Text & ""
                End If
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ReportEditAdjustmentEng.rpt"
                If CmbTypeEdit.SelectedIndex = 1 Then
                    stitle = " Report Of Modify Inventory Decreases" & " " & ": " & DTFrom.Text & " " & "To Date : " & DTTo.Text & ""
                Else
                    stitle = " Report Of Modify Inventory Increases" & " " & ": " & DTFrom.Text & " " & "To Date : " & DTTo.Text & ""
                End If
            End If
            Dim rptDoc As New Reports.ClsReport
            rptDoc.SetvaluesForReport(search, Tb, ReportName, "ViewAllInvoice")

            Dim frm As New Reports.FrmMainReport
            frm.GetValue(2, stitle, "", "", "")
            frm.Show()

        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Only digits, Enter (13), backspace (8) and character 0 are accepted; every other key is
        ' swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub FrmReportEditAdjustment_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If adjuR = "0" Then
            CmbTypeEdit.SelectedIndex = 0
        ElseIf adjuR = "1" Then
            CmbTypeEdit.SelectedIndex = 1
        End If
        FillGridSearch()
        ' Permissions are looked up per logged-in user and branch, after the first search has
        ' already run.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Pressing Control opens the search dialog in mode "1"; a returned NOR of "0" leaves the
        ' current selection as it is.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frmsearch As New BasicData.FrmSearchData
                frmsearch.Frm = "1"
                frmsearch.ShowDialog()
                If frmsearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frmsearch.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
