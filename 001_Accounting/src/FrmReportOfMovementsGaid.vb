' Lists journal entries for the current FinancialID and BranchID in a grid, filtered by the form's
' controls, and prints them through a report viewer. FillGridSearch is the only query path,
' reached from the show button, F7 and the Shown event. It refills the shared dataset Tb, which
' ADDTotal, SumTotal, MoveRow and BTNPRINTED then read, so printing always reflects the most
' recent search. On first show the permission string is fetched before the buttons are enabled
' from it. Double-clicking a row opens the entry form, and multi-print sends each row's MoveID to
' a per-entry report.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmReportOfMovementsGaid
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds one table, "ViewGaidEntry", which is cleared and reloaded on every search and also
    ''' carries the appended separator and total rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfMovementsGaid_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only the start date is loaded from the "D" setting; DTTo keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        DUOrder.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        Dim STR1 As String
        Dim tb1 As New DataSet
        STR1 = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=5 Order By MDDValueNo"
        Call Clsmain.filldataset(CmbGaidType, tb1, STR1, 1)
        ' A selected value of 0 is treated as "no filter" for both combos in FillGridSearch.
        CmbGaidType.SelectedValue = 0
        STR1 = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue in(4,7) and MDDValueNo NOT IN (8,11,20,25,26,27,29,35,36,38,104,105,107,103)"
        Call Clsmain.filldataset(CmbDoc, tb1, STR1, 1)
        CmbDoc.SelectedValue = 0
    End Sub

    Private Sub SetThisFormPermissions()
        Dim Clspermission As New ClsPermissions
        ' F7 and F4 in ProcessCmdKey check these Enabled flags, so the keyboard shortcuts follow
        ' the same permissions as the buttons.
        BtnShow.Enabled = Clspermission.HasPermission(PermissionString, 268)
        BtnPrint.Enabled = Clspermission.HasPermission(PermissionString, 269)
    End Sub
    Private Sub FillGridSearch()
        Dim frm As FrmPleaseWait = New FrmPleaseWait
        frm.Show()
        ' Lets the wait form paint before the query blocks the UI thread.
        Application.DoEvents()
        Try
            Dim where As String = ""
            Dim WhereOrder As String = ""
            Dim STRMDDNAME As String = ""
            If currentLanguage = "ar-Sa" Then
                STRMDDNAME = " MDDName"
            ElseIf currentLanguage = "en-Us" Then
                STRMDDNAME = " MDDNameEng"
            End If
            ' Every fragment starts with "And" because it is appended after the fixed "FinancialID
            ' =" condition of the base query.
            where = where + "And DateGr " + " BETWEEN @DateFrom AND @DateTo"
            'MoveCode
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                where = where + "And MoveCode" + "  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                where = where + " And MoveCode " + " =" & Val(TxtFromNo.Text) & ""
            End If
            If CmbGaidType.SelectedValue = "0" Then
            Else
                where = where & " And MoveGaidType " & " =" & CmbGaidType.SelectedValue & ""
            End If
            where = where + " And BranchID " + " =" & BranchID & ""
            If TxtBalance.Text.Trim = "" Then
            Else
                where = where & " And DebitGaid " & " =" & Val(TxtBalance.Text) & ""
            End If

            ' Keeps entries that have at least one detail line of the chosen document type.
            If CmbDoc.SelectedValue = 0 Then
            Else
                where = where _
                    & "  And MoveID in (Select MovementID from MoveGaidDetails where GaneralType= " & CmbDoc.SelectedValue & ")"
            End If
            ' Status index 0 adds nothing. Index 1 keeps balanced entries, 2 unbalanced ones, 3
            ' entries with a line posted to an account whose MainOrSub is 0, 4 done entries and 5
            ' undone ones.
            If CmbStats.SelectedIndex = 1 Then
                where = where & " And DebitGaid " & " = CreditGaid "
            ElseIf CmbStats.SelectedIndex = 2 Then
                where = where & " And DebitGaid <> CreditGaid "
            ElseIf CmbStats.SelectedIndex = 3 Then
                where = where _
               & "  And MoveID in (Select MovementID from MoveGaidDetails where AccID in (select AccID from TreeAccount where MainOrSub=0))"
            ElseIf CmbStats.SelectedIndex = 4 Then
                ' The Boolean is concatenated as the text 'True' or 'False', which SQL Server
                ' converts to a bit when comparing.
                where = where & " And Done " & " ='" & True & "'"
            ElseIf CmbStats.SelectedIndex = 5 Then
                where = where & " And Done " & " ='" & False & "'"
            End If
            Dim OrderByNameLang = ""
            If currentLanguage = "ar-Sa" Then
                OrderByNameLang = 0
            ElseIf currentLanguage = "en-Us" Then
                OrderByNameLang = 1
            End If
            ' ORDER BY is appended to the WHERE text, so it must stay the last fragment.
            ' WhereOrder feeds ROW_NUMBER separately, so the Sr column is numbered in a matching
            ' order.
            If DUOrder.SelectedIndex = 0 Then
                where = where & " Order By BranchCode,Cast(MoveCode as int)"
                WhereOrder = " Order By MoveCode"
            ElseIf DUOrder.SelectedIndex = 1 Then
                where = where & " Order By DateGr"
                WhereOrder = " Order By DateGr"
            Else
                where = where & " Order By DebitGaid DESC"
                WhereOrder = " Order By DebitGaid DESC"
            End If


            'this line filter invoices From To Date
            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(" & WhereOrder & ") as Sr,MoveID,EntNo as MoveCode,DateGr,DateHi," & STRMDDNAME & " as MDDName,UserName,DebitGaid,CreditGaid from dbo.ViewGaidEntry where FinancialID= " & FinancialID & "  " + where & " ", SqlConstring)
            ' All four parameters are added on every run, including ones the SQL text does not
            ' reference. The values are sent as the controls' text.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)

            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops the fill from appending to the previous results and their total
            ' rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewGaidEntry")
            DGVINVOICE.DataSource = Tb.Tables("ViewGaidEntry")
            ' Totals are added before MoveRow, so the cursor ends on the appended total row.
            Call ADDTotal()
            Call MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        frm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Selecting a cell in the last row scrolls the grid to the bottom.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("MoveCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers column GG across all non-new rows each time rows are added, so the numbering
    ''' always runs 1..n in grid order.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim X As Integer = 1
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    Row.Cells("GG").Value = X
                    X += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums the named column over every row in the table, then rounds to 2 places. Debits of 10.5
    ''' and 20.25 give 30.75. An empty table yields DBNull, whose text Val reads as 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Dim V As Object
        Try
            V = Math.Round(Val(Tb.Tables("ViewGaidEntry").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
            Return V
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row is added first with a debit of 0, so the total computed afterwards is
    ''' unchanged by it. Only the debit column gets a total.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim dr As DataRow = Tb.Tables("ViewGaidEntry").NewRow()
            dr("UserName") = "----------"
            dr("DebitGaid") = 0
            Tb.Tables("ViewGaidEntry").Rows.Add(dr)

            Dim dr1 As DataRow = Tb.Tables("ViewGaidEntry").NewRow()
            dr1("UserName") = Clsmain.GetMsg("TotalN")
            dr1("DebitGaid") = SumTotal("DebitGaid")
            Tb.Tables("ViewGaidEntry").Rows.Add(dr1)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False in every case, so each key still reaches the focused control after the extra
    ''' action. Enter is turned into Tab to move between fields.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
            Exit Function
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and total rows have a null MoveCode, whose text is empty, so
            ' double-clicking them opens nothing.
            If DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString <> "" Then
                Dim FrmInvoices As FrmMovementsEntry = New FrmMovementsEntry
                FrmInvoices.DocNoR = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString)
                FrmInvoices.MdiParent = Me.MdiParent
                FrmInvoices.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Having a handler suppresses the grid's default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch Ex As Exception
            Ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints Tb exactly as last filled, including the separator and total rows. The header shows
    ''' the chosen date range.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim STR1 As String = ""
            Dim MainReport As String = ""
            If currentLanguage = "ar-Sa" Then
                MainReport = Application.StartupPath & "\ReportOfDetialsMovementEntry.rpt"
            ElseIf currentLanguage = "en-Us" Then
                MainReport = Application.StartupPath & "\ReportOfDetialsMovementEntryEng.rpt"
            End If

            Dim rptDoc As New Reports.ClsReport
            rptDoc.SetvaluesForReport(STR1, Tb, MainReport, "ViewGaidEntry")

            Dim FrmRptViewer As New Reports.FrmMainReport
            Dim Header As String = ""
            If currentLanguage = "ar-Sa" Then
                Header = " كشف القيود اليوميه من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            Else
                Header = "Report Of Journal Entry From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            FrmRptViewer.GetValue(2, Header, "", "", "")
            FrmRptViewer.Show()
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Builds a report for a single entry by its MoveID. Multi-print calls this once per row, each
    ''' time opening its own viewer.
    ''' </summary>
    Public Function BTNPRINTEDGIDDOC(ByVal DocNo As String)
        Try
            Dim STR1 As String = ""
            Dim tb1 As New Reports.DSReport

            STR1 = "Select EntNo as MoveCode,Case When GaneralType=16 then DocNo  else  EntDocNo End as DocNo,* from ViewMovementsEntry where MoveID=" & DocNo & " Order By ID"

            Dim MainReport As String = ""
            If currentLanguage = "ar-Sa" Then
                MainReport = Application.StartupPath & "\MovementGaid.rpt"
            ElseIf currentLanguage = "en-Us" Then
                MainReport = Application.StartupPath & "\MovementGaidEng.rpt"
            End If

            Dim rptDoc As New Reports.ClsReport
            rptDoc.SetvaluesForReport(STR1, tb1, MainReport, "ViewMovementsEntry")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.Perview = 1
            FrmRpt.Show()
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Shared by both number boxes. Enter (13), null (0) and Backspace (8) pass through, and any
    ''' other character that is not a digit is blocked.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 0 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        If Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmReportOfMovementsGaid_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The permission string for this user and branch must be loaded before
        ' SetThisFormPermissions reads it. After that, the grid is filled once.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrintMult_Click(sender As Object, e As EventArgs) Handles BtnPrintMult.Click
        ' Rows whose MoveID is DBNull, such as the separator and total rows, are skipped.
        If DGVINVOICE.Rows.Count > 0 Then
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                If Not ROW.IsNewRow Then
                    If (IsDBNull(ROW.Cells("MoveID").Value)) Then
                    Else
                        BTNPRINTEDGIDDOC(ROW.Cells("MoveID").Value)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub TxtBalance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalance.KeyPress
        ' Digits, '.' and Backspace are accepted, and every other key is blocked.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtBalance_TextChanged(sender As Object, e As EventArgs) Handles TxtBalance.TextChanged

    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged

    End Sub
End Class
