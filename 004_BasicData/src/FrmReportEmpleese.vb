Imports System.Data.SqlClient

''' <summary>
''' The employees list that the employee screen's Find button opens: the employees of
''' ViewEmployees, narrowed by code or name as they are typed; a double-click opens the employee
''' screen on that employee.
''' </summary>
Public Class FrmReportEmpleese
    Inherits Form

    Friend WithEvents TxtSearch As New TextBox With {.Width = 250}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    Private ReadOnly Tb As New DataTable

    Public Sub New()
        Dim english = currentLanguage = "en-Us"
        Text = If(english, "Employees", "الموظفين")
        RightToLeft = If(english, RightToLeft.No, RightToLeft.Yes)
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        bar.Controls.Add(New Label With {.Text = If(english, "Search", "بحث"), .AutoSize = True})
        bar.Controls.Add(TxtSearch)
        Controls.Add(DataGridView1)
        Controls.Add(bar)
        ClientSize = New Size(800, 450)
    End Sub

    Private Sub FrmReportEmpleese_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Using Ad As New SqlDataAdapter("Select EmployeeCode,EmployeeNameA,EmployeeNameE from ViewEmployees where BranchID<>0 Order By Convert(int,EmployeeCode)", SqlConstring)
                Ad.Fill(Tb)
            End Using
            DataGridView1.DataSource = Tb
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text)
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        Dim word = TxtSearch.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]")
        Tb.DefaultView.RowFilter = If(word = "", "", "Convert(EmployeeCode, 'System.String') Like '%" & word & "%' Or EmployeeNameA Like '%" & word & "%' Or EmployeeNameE Like '%" & word & "%'")
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim Form As New FrmEmployee
        Form.MdiParent = Me.MdiParent
        Form.EmpID = DataGridView1.Rows(e.RowIndex).Cells("EmployeeCode").Value.ToString
        Form.Show()
    End Sub
End Class
