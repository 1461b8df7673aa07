Imports System.Data.SqlClient
Imports Classes
''' <summary>
''' What the sales report screens share: a date range, a grid filled by the screen's own query and
''' the totals of its money columns. A row that names a sales document (InvoiceID and FrmValue
''' columns) opens that document on double-click, as the purchase reports do.
''' </summary>
Public Class FrmSalesReport
    Protected Clsmain As New ClsClasses
    ''' <summary>The grid columns whose totals LblTotal shows.</summary>
    Protected SumColumns As String() = {}

    ''' <summary>
    ''' The screen's query. @BranchID, @FinancialID, @FromDate and @ToDate are added to it.
    ''' </summary>
    Protected Overridable Function GetAdapter() As SqlDataAdapter
        Return Nothing
    End Function

    Private Sub FrmSalesReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The range starts with the financial year, as in the purchase reports.
        Dim BeginYear As Date
        If Date.TryParse(Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID).ToString, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, BeginYear) Then
            DTFrom.Value = BeginYear
        Else
            DTFrom.Value = New Date(Today.Year, 1, 1)
        End If
    End Sub

    Private Sub FrmSalesReport_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub

    Sub FillGridSearch()
        Try
            Dim Ad As SqlDataAdapter = GetAdapter()
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Value.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Value.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
            Dim Tb As New DataTable
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
            Dim Totals As String = Clsmain.GetMsg("TotalN")
            For Each Col As String In SumColumns
                Totals &= "   " & Col & ": " & Math.Round(Val(Tb.Compute("Sum(" & Col & ")", String.Empty).ToString), 2)
            Next
            LblTotal.Text = Totals
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim Frm As FrmSalesDocument = FrmSalesDocument.ForType(Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString))
                If Frm Is Nothing Then Exit Sub
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then FillGridSearch()
        If keyData = Keys.Escape Then Close()
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
