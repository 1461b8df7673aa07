' A search form that lists journal entries from ViewGaidEntry, filtered by date range, move code,
' entry type, document type, the current branch and the financial year, and shows them in
' DGVINVOICE. Loading sets the start date and fills both combo boxes, and once the form is shown
' the search runs straight away. F7 or BtnShow runs the search again. Picking a row by
' double-click, F9 or BtnTransfer closes the form when that row has a MoveID.
Imports System.Data.SqlClient
Public Class FrmReportOfSearchGaid
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Form-level dataset that every search refills, so the grid stays bound to the same table.
    ''' </summary>
    Private Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmReportOfSearchGaidLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the start date is preset here; DTTo keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        Dim Sql As String
        Dim tb As New DataSet
        Sql = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=5 Order By MDDValueNo"
        Call Clsmain.filldataset(CmbGaidType, tb, Sql, "1")
        ' A SelectedValue of 0 is what FillGridSearch treats as no filter.
        CmbGaidType.SelectedValue = 0
        Sql = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue in(4,7) and MDDValueNo NOT IN (8,11,20,25,26,27,29,35,36,38,104,105,107,103)"
        Call Clsmain.filldataset(CmbDoc, tb, Sql, "1")
        CmbDoc.SelectedValue = 0
    End Sub
    Private Sub FillGridSearch()
        ' Any exception ends the search without a message.
        Try
            Dim SelectCmd As New SqlCommand()
            Dim CodeStr As String
            CodeStr = ""
            ' The date filter is always applied, using the pickers' text as parameter values.
            CodeStr &= " And DateGr  BETWEEN @DateFrom AND @DateTo"
            SelectCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SelectCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' With both numbers filled in, the search is a range; with only From it is an exact
            ' match (From 10 gives MoveCode = 10). A To value on its own is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                CodeStr &= " And MoveCode  BETWEEN @FromNo AND @ToNo"
                SelectCmd.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
                SelectCmd.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            ElseIf TxtFromNo.Text <> "" Then
                CodeStr &= " And MoveCode  =@FromNo"
                SelectCmd.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            End If
            If CmbGaidType.SelectedValue = "0" Then
            Else
                CodeStr &= " And MoveGaidType  =@GaidType"
                SelectCmd.Parameters.AddWithValue("@GaidType", CmbGaidType.SelectedValue)
            End If
            ' BranchID and FinancialID are put into the SQL text directly, unlike the other
            ' filters, which are parameters.
            CodeStr &= " And BranchID  =" & BranchID & " "
            If CmbDoc.SelectedValue <> 0 Then
                ' Keeps only entries that have at least one detail line of the chosen document
                ' type.
                CodeStr &= "  And MoveID in (select MovementID from MoveGaidDetails where GaneralType= @DocType)"
                SelectCmd.Parameters.AddWithValue("@DocType", CmbDoc.SelectedValue)
            End If
            ' CodeStr begins with " And", so it follows the FinancialID condition; Sr numbers the
            ' rows from 1 in MoveCode order.
            SelectCmd.CommandText = "Select  ROW_NUMBER() OVER(ORDER BY MoveCode) as Sr,MoveID,MoveCode,DateGr,DebitGaid from dbo.ViewGaidEntry where FinancialID= " & FinancialID & " " & CodeStr & " Order By  MoveCode"
            SelectCmd.Connection = New SqlConnection(SqlConstring)
            Ad = New SqlClient.SqlDataAdapter(SelectCmd)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops a new search from adding its rows to the previous results.
            Tb.Clear()
            Ad.Fill(Tb, "ViewGaidEntry")
            DGVINVOICE.DataSource = (Tb.Tables("ViewGaidEntry"))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab to move between fields. F7 and F9 act only while their buttons are
    ''' enabled. No value is returned, so the result is False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F9 Then
            If BtnTransfer.Enabled = True Then
                MoveDoc()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
            Exit Function
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        MoveDoc()
    End Sub
    Sub MoveDoc()
        Try
            ' With no current row, the exception is caught and the form stays open.
            If DGVINVOICE.CurrentRow.Cells("MoveID").Value.ToString <> "" Then
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from showing its own error dialog.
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
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        ' Lets through Enter (13), 0, Backspace (8) and digits, and blocks every other key.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub FrmReportOfSearchGaid_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub
    Private Sub BtnTransfer_Click(sender As Object, e As EventArgs) Handles BtnTransfer.Click
        MoveDoc()
    End Sub

End Class
