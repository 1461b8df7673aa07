' Searches journal movement rows from the ViewMovementsEntry view for the current financial year
' and branch, shows them in a grid with a separator row and a totals row, and prints that same
' loaded data as a report. On Shown, the user's permission string is loaded, the Show and Print
' buttons are enabled from it, and a first search runs. FillGridSearch builds a filter fragment
' from the controls, fills the shared dataset Tb, then ADDTotal appends rows and MoveRow selects
' the last one. BTNPRINTED reuses Tb as it stands, and double-clicking a row opens the entry form
' for that row's move code.
Imports System.Data
Imports System.Data.SqlClient
Imports Classes
Imports Reports

Public Class FrmReportOfBookDayMovementsGaid
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED. All of them reach the data
    ''' through the table name "ViewMovementsEntry", so that name must stay the same in each.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""


    Private Sub FrmReportOfBookDayMovementsGaid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The start date comes from the stored setting read with key "D"; the end date keeps the
        ' control's own value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 1 orders by branch code and then by document number as an integer.
        DUOrder.SelectedIndex = 1
        ' Index 0 adds no status filter in FillGridSearch.
        CmbStats.SelectedIndex = 0
    End Sub
    Public Sub FillComboBoxes()
        Dim Str As String = ""
        Dim Tb As New DataSet
        ' Lists only accounts with MainOrSub=1 that have a balance row in the current branch.
        Str = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1 and AccID in (select AccID from AccountBalance  where BranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbAccountName, Tb, Str, "1")
        ' Each list starts at value 0, which FillGridSearch reads as "no filter" for that field.
        CmbAccountName.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, Str, "1")
        CmbCostCenter.SelectedValue = 0

        ' When a cost center is set globally, the combo is locked to it, so every search is
        ' limited to that center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False

            CmbCostCenter.SelectedValue = CostCenterPosID
        End If


        ' Document types come from groups 4 and 7, minus a fixed list of codes.
        Str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue in(4,7) and MDDValueNo NOT IN (8,11,20,25,26,27,29,35,36,38,104,105,107,103)"
        Clsmain.filldataset(CmbDoc, Tb, Str, "1")
        CmbDoc.SelectedValue = 0

        Str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=5 Order By MDDValueNo"
        Clsmain.filldataset(CmbGaidType, Tb, Str, "1")
        CmbGaidType.SelectedValue = 0

    End Sub
    Private Sub SetThisFormPermissions()
        Dim ClsPermissions As New ClsPermissions

        BtnShow.Enabled = ClsPermissions.HasPermission(PermissionString, 268)
        BtnPrint.Enabled = ClsPermissions.HasPermission(PermissionString, 269)

    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        Dim ShowPleaseWait As New FrmPleaseWait
        ShowPleaseWait.Show()
        Application.DoEvents()
        Try

            Dim SqlSearch As String = ""
            Dim Sqlorder As String = ""

            Dim fildname As String = ""
            If currentLanguage = "ar-Sa" Then
                fildname = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                fildname = " AccNameEng"
            End If
            If TxtAmountFrom.Text <> "" Then
                ' Only an exact amount match is applied. Val reads leading numeric text, so "12.5"
                ' gives 12.5.
                SqlSearch = " And Amount  = " & Val(TxtAmountFrom.Text) & ""
            End If

            ' The date range is applied only when both dates have text.
            If DTFrom.Text <> "" And DTTo.Text <> "" Then
                SqlSearch = SqlSearch & " And DateGrD  BETWEEN @DateFrom AND @DateTo"
            End If


            ' Both numbers give a BETWEEN range. From alone gives an exact match. To alone adds no
            ' filter, e.g. From empty and To=50 returns every document number.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                SqlSearch = SqlSearch & " And DocNo  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                SqlSearch = SqlSearch & " And DocNo  =" & Val(TxtFromNo.Text) & ""
            End If

            If CmbAccountName.SelectedValue = "0" Then
            Else
                SqlSearch = SqlSearch & "  And AccID='" & CmbAccountName.SelectedValue & "'"
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim LoadTreeCostCenter As String
                Dim CostCenterID As String
                CostCenterID = CmbCostCenter.SelectedValue
                ' The returned string goes inside IN (...), so it must be a comma-separated list
                ' of cost center IDs.
                LoadTreeCostCenter = Clsmain.LoadTreeCostCenter(CostCenterID, "")
                Dim sqlSearchCostCenterID As String = " And CostCenterID  in (" & LoadTreeCostCenter & ") "
                SqlSearch = SqlSearch & sqlSearchCostCenterID
            End If

            If TxtNotes.Text.Trim = "" Then
            Else
                ' The notes text is passed as a parameter and matched anywhere inside Details.
                SqlSearch = SqlSearch & "  And Details like N'%' + @Notes + N'%'"
            End If

            If CmbDoc.SelectedValue = 0 Then
            Else
                SqlSearch = SqlSearch & "  And  GaneralType= " & CmbDoc.SelectedValue & ""
            End If

            If CmbGaidType.SelectedValue = "0" Then
            Else
                SqlSearch = SqlSearch & " And MoveGaidType  =" & CmbGaidType.SelectedValue & ""
            End If

            If CmbStats.SelectedIndex = 1 Then
                ' Status 1 keeps documents whose debit and credit sums are equal. The subquery is
                ' tied to the outer row's GaneralType, groups within the branch, and leaves out
                ' type 16.
                SqlSearch = SqlSearch & " And DocNo in (Select DocNo from ViewMovementsEntry as t  Where BranchID=" & BranchID & " and t.GaneralType=ViewMovementsEntry.GaneralType and t.GaneralType<>16  Group by docno,GaneralType HAVING  SUM(DebitLocal)=SUM(CreditLocal)) "
            ElseIf CmbStats.SelectedIndex = 2 Then
                ' Status 2 is the reverse: documents whose debit and credit sums differ.
                SqlSearch = SqlSearch & " And DocNo in (Select DocNo from ViewMovementsEntry as t  Where BranchID=" & BranchID & " and t.GaneralType=ViewMovementsEntry.GaneralType and t.GaneralType<>16  Group by docno,GaneralType HAVING  SUM(DebitLocal)<>SUM(CreditLocal)) "
            ElseIf CmbStats.SelectedIndex = 3 Then
                ' Status 3 keeps rows posted to accounts with MainOrSub=0.
                SqlSearch = SqlSearch & " And AccID in (select AccID from TreeAccount where MainOrSub=0)"
            ElseIf CmbStats.SelectedIndex = 4 Then
                SqlSearch = SqlSearch & " And Done ='True'"
            ElseIf CmbStats.SelectedIndex = 5 Then
                SqlSearch = SqlSearch & " And Done ='False'"
            End If

            ' The same sort is written twice: into the query's ORDER BY and into Sqlorder for
            ' ROW_NUMBER, so the Sr numbers follow the chosen order.
            If DUOrder.SelectedIndex = 0 Then
                SqlSearch = SqlSearch & " Order By " & fildname
                Sqlorder = " Order By " & fildname & ""
            ElseIf DUOrder.SelectedIndex = 1 Then
                ' Converting DocNo to int sorts numerically, so "10" comes after "9" and not after
                ' "1".
                SqlSearch = SqlSearch & " Order By BranchCode,convert(int,DocNo)"
                Sqlorder = " Order By convert(int,DocNo)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                SqlSearch = SqlSearch & " ORDER BY DateGr "
                Sqlorder = " Order By DateGr"
            End If

            ' For type 16 the DocNo column shows DocNo, otherwise EntDocNo. EntNo is returned as
            ' MoveCode, which the double-click handler reads.
            Ad = New SqlDataAdapter("Select  ROW_NUMBER() OVER(" & Sqlorder & ") as Sr,AccID,Case When GaneralType=16 then DocNo " &
                                 " else  EntDocNo End as DocNo,DateGrD," & fildname & " as AccName,Details,DebitLocal,CreditLocal ,GaneralType,EntNo as MoveCode,DateGr,CostCenter,MoveID from dbo.ViewMovementsEntry where  FinancialID= " & FinancialID & " And BranchID  =" & BranchID & " " & SqlSearch & " ", SqlConstring)
            ' All five parameters are added every time; any not named in the command text go
            ' unused.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@Notes", TxtNotes.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous results, including their separator and totals rows,
            ' before the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewMovementsEntry")
            DGVINVOICE.DataSource = Tb.Tables("ViewMovementsEntry")
            ' Must run after Fill: the totals are computed from the rows just loaded, and the new
            ' rows appear in the bound grid.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        ShowPleaseWait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the totals row, so that row becomes current.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("DocNo", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over every row in the table and rounds to two places, e.g. 10.126 + 2 gives
    ''' 12.13. If Compute fails, it returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementsEntry").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a separator row with zero amounts, then the totals row. The totals are computed after
    ''' the separator is added, and its zeros leave the sums unchanged.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Dr As DataRow
            Dr = Tb.Tables("ViewMovementsEntry").NewRow
            Dr.Item("AccName") = "----------"
            Dr.Item("DebitLocal") = 0
            Dr.Item("CreditLocal") = 0

            Tb.Tables("ViewMovementsEntry").Rows.Add(Dr)

            Dr = Tb.Tables("ViewMovementsEntry").NewRow
            Dr.Item("AccName") = Clsmain.GetMsg("TotalN")
            Dr.Item("DebitLocal") = SumTotal("DebitLocal")
            Dr.Item("CreditLocal") = SumTotal("CreditLocal")

            Tb.Tables("ViewMovementsEntry").Rows.Add(Dr)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move focus. F7 searches and F4 prints, each only when its button
    ''' is enabled. Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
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
            ' Separator and totals rows have no MoveCode, so their value gives an empty string and
            ' no form opens.
            If DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString <> "" Then
                Dim frm As New FrmMovementsEntry
                ' The move code is turned into a document reference by GetInvoiceRef before the
                ' entry form is shown.
                frm.DocNoR = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString)
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Picks the Arabic or English report file from the startup folder. It passes an empty filter
    ''' and the loaded Tb, so the report holds the same rows as the grid, including the separator
    ''' and totals.
    ''' </summary>
    Public Function BTNPRINTED()

        Try
            Dim Titel As String = ""
            Dim ReportName As String = ""
            Dim SqlSearch As String = ""
            If currentLanguage = "ar-Sa" Then

                ReportName = Application.StartupPath & "\ReportOfMovementEntry.rpt"
                ' The title includes the from and to dates as shown in the date controls.
                Titel = " تقرير تفاصيل حركة القيود اليوميه من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then


                ReportName = Application.StartupPath & "\ReportOfMovementEntryEng.rpt"
                Titel = " Report Of Daily Movement Details From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Rptdt As New ClsReport()
            Rptdt.SetvaluesForReport(SqlSearch, Tb, ReportName, "ViewMovementsEntry")
            Dim ObjFrmRpt As New FrmMainReport()
            ObjFrmRpt.GetValue(2, Titel, "", "", "")
            ObjFrmRpt.Show()

        Catch ex As Exception

        End Try
    End Function
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Accepts Enter (13), NUL (0), Backspace (8) and digits; all other typed keys are dropped.
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True

        Else

        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmountFrom.KeyPress
        ' Accepts digits (48–57), '.' (46) and Backspace (8). More than one dot can be typed; Val
        ' then stops at the second, so "1.2.3" gives 1.2.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmountFrom.TextChanged
    End Sub

    Private Sub FrmReportOfBookDayMovementsGaid_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The permission string is read per user and branch before the buttons are enabled from
        ' it. The first search then runs once the form is visible.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()

        FillGridSearch()
    End Sub

    Private Sub TxtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNotes.TextChanged

    End Sub


    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp

        ' Errors in this handler are skipped, so a failed search dialog or value assignment leaves
        ' the combo unchanged.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                ' NOR "0" means nothing was picked, so the current selection stays.
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Same Ctrl-key search as the cost center, but with Frm "3" for accounts, and focus is not
        ' returned to the combo afterward.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "3"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbAccountName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountName.SelectedIndexChanged

    End Sub
End Class
