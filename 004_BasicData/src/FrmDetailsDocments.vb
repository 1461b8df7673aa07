' A pick-list dialog: it looks up stored text values for the current branch and hands the chosen
' one back to its caller. The caller sets Frm before showing the form. Then each change to TxtName
' re-runs the matching query into the grid. Double-click or Enter copies the selected row's "Na"
' value into Des and closes the form. Option Compare Text makes every string "=" test below,
' including the Frm codes and the language names, ignore case.
Option Compare Text
Imports System.Drawing.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button
Imports Classes.ClsClasses
Imports Accounting
Imports PointOfSales
Imports Classes
Imports System.Data.SqlClient
Public Class FrmDetailsDocments
#Region "Varibles"
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Reused on every search and cleared before each fill, so rows from earlier searches never
    ''' pile up.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' A code that selects which table and column are searched. If it matches no branch below, Ad
    ''' stays Nothing on first load, the fill throws inside the Try, and the grid stays empty.
    ''' </summary>
    Public Frm As String = ""
    ''' <summary>
    ''' Result read by the caller after closing; it stays "" when no row was taken.
    ''' </summary>
    Public Des As String = ""
#End Region
    Private Sub FrmDetailsDocments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            GetDataSelected()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearch()
        Try
            ' Extra filter used only when the search box is empty. Then @Name makes the pattern
            ' '%%', and this clause drops blank entries from the full list.
            Dim WR As String = ""
            If Frm = "VouR" Then
                If TxtName.Text = "" Then WR = " and VoucherDetails<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDetails as Na FROM AllVouchers Where BranchID=@BranchID and VoucherDetails like N'%' + @Name + N'%' and FrmValueVoucher=1" & WR & "", SqlConstring)
            ElseIf Frm = "VouRD" Then
                If TxtName.Text = "" Then WR = " and VoucherDescriptions<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDescriptions as Na FROM ViewAllVouchers_VouchersDetails Where BranchID=@BranchID and VoucherDescriptions like N'%' + @Name + N'%' and FrmValueVoucher=1" & WR & "", SqlConstring)
            ElseIf Frm = "VouP" Then
                If TxtName.Text = "" Then WR = " and VoucherDetails<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDetails as Na FROM AllVouchers Where BranchID=@BranchID and VoucherDetails like N'%' + @Name + N'%' and FrmValueVoucher=0" & WR & "", SqlConstring)
            ElseIf Frm = "VouPD" Then
                If TxtName.Text = "" Then WR = " and VoucherDescriptions<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDescriptions as Na FROM ViewAllVouchers_VouchersDetails Where BranchID=@BranchID and VoucherDescriptions like N'%' + @Name + N'%' and FrmValueVoucher=0" & WR & "", SqlConstring)
            ElseIf Frm = "VouD" Then
                If TxtName.Text = "" Then WR = " and VoucherDetails<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDetails as Na FROM AllVouchers Where BranchID=@BranchID and VoucherDetails like N'%' + @Name + N'%' and FrmValueVoucher=2" & WR & "", SqlConstring)
            ElseIf Frm = "VouPS" Then
                If TxtName.Text = "" Then WR = " and VoucherDetails<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDetails as Na FROM AllVouchers Where BranchID=@BranchID and VoucherDetails like N'%' + @Name + N'%' and FrmValueVoucher=3" & WR & "", SqlConstring)
            ElseIf Frm = "VouB" Then
                If TxtName.Text = "" Then WR = " and VoucherDetails<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDetails as Na FROM AllVouchers Where BranchID=@BranchID and VoucherDetails like N'%' + @Name + N'%' and FrmValueVoucher=4" & WR & "", SqlConstring)
            ElseIf Frm = "VouBD" Then
                If TxtName.Text = "" Then WR = " and VoucherDescriptions<>''"
                Ad = New SqlDataAdapter("SELECT VoucherDescriptions as Na FROM ViewAllVouchers_VouchersDetails Where BranchID=@BranchID and VoucherDescriptions like N'%' + @Name + N'%' and FrmValueVoucher=4" & WR & "", SqlConstring)
            ElseIf Frm = "Fx" Then
                If TxtName.Text = "" Then WR = " and Notes<>''"
                Ad = New SqlDataAdapter("SELECT Notes as Na FROM FxiedAssets Where BranchID=@BranchID and Notes like N'%' + @Name + N'%'" & WR & "", SqlConstring)
            ElseIf Frm = "GD" Then
                If TxtName.Text = "" Then WR = " and Details<>''"
                Ad = New SqlDataAdapter("SELECT Details as Na FROM ViewMovementsEntry Where BranchID=@BranchID and Details like N'%' + @Name + N'%'" & WR & "", SqlConstring)
            End If
            If Ad IsNot Nothing Then
                ' Both values go in as parameters, so the typed text is matched as data inside the
                ' LIKE pattern.
                Ad.SelectCommand.Parameters.Clear()
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                Ad.SelectCommand.Parameters.AddWithValue("@Name", TxtName.Text)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' The rows are cleared, not the table, so table "T" and the grid binding persist
            ' between searches.
            Tb.Clear()
            Ad.Fill(Tb, "T")
            DGVINVOICE.DataSource = Tb.Tables("T")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the dialog with Des unchanged. No value is returned, so the function yields
    ''' False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub FrmDetailsDocments_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtName.Focus()
    End Sub
    Private Sub DGVINVOICE_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyDown
        ' Suppressing Enter on key-down stops the grid moving to the next row. KeyUp then reads
        ' the row the user was on.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub DGVINVOICE_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyUp
        If e.KeyData = Keys.Enter Then
            GetDataSelected()
            Me.Close()
        End If
    End Sub
    Private Sub GetDataSelected()
        ' A selected row is needed, so Des is left as is when the grid is empty or nothing is
        ' selected.
        If DGVINVOICE.Rows.Count > 0 And DGVINVOICE.SelectedRows.Count > 0 Then
            Des = DGVINVOICE.SelectedRows(0).Cells("Na").Value.ToString
        End If
    End Sub

    Private Sub TxtName_GotFocus(sender As Object, e As EventArgs) Handles TxtName.GotFocus
        Try
            ' Sets the keyboard layout to match the interface language; any other language leaves
            ' the layout alone.
            If currentLanguage = "ar-Sa" Then
                Clsmain.SetKeyboardLanguage("AR")
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SetKeyboardLanguage("EN")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtName_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            ' Enter moves focus to the grid, so a second Enter there picks the highlighted row.
            Case Keys.Enter
                DGVINVOICE.Focus()
        End Select
    End Sub

    Private Sub TxtNo_TextChanged(sender As Object, e As EventArgs) Handles TxtName.TextChanged
        ' Every keystroke runs a fresh database query, so the list follows the typed text live.
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

End Class
