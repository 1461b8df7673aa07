Imports System.Data.SqlClient
Imports Classes

''' <summary>
''' Payroll statements: every saved payroll (ViewPayroll) whose month lies from DTPFromPay to
''' DTPToPay. The monthly payroll screen opens it on the month it shows. The months are written in
''' the HR calendar's format, as the payroll screens store PayRollDate ("yyyy/MM/dd" or "MM/yyyy/dd").
''' </summary>
Public Class FrmPayrollStatments
    Inherits Form

    Private ReadOnly Clsmain As New ClsClasses
    Friend WithEvents DTPFromPay As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .Width = 100}
    Friend WithEvents DTPToPay As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .Width = 100}
    Friend WithEvents BtnShow As New Button With {.AutoSize = True}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Dim english = currentLanguage = "en-Us"
        Text = If(english, "Payroll statements", "كشوف الرواتب")
        RightToLeft = If(english, RightToLeft.No, RightToLeft.Yes)
        BtnShow.Text = If(english, "Show", "عرض")
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        bar.Controls.Add(New Label With {.Text = If(english, "From", "من"), .AutoSize = True})
        bar.Controls.Add(DTPFromPay)
        bar.Controls.Add(New Label With {.Text = If(english, "To", "إلى"), .AutoSize = True})
        bar.Controls.Add(DTPToPay)
        bar.Controls.Add(BtnShow)
        Controls.Add(DataGridView1)
        Controls.Add(bar)
        ClientSize = New Size(900, 500)
    End Sub

    Private Sub FrmPayrollStatments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CalnderID = Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")
        Dim monthFormat = If(CalnderID = "0", "yyyy/MM", "MM/yyyy")
        DTPFromPay.CustomFormat = monthFormat
        DTPToPay.CustomFormat = monthFormat
        ShowData()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ShowData()
    End Sub

    ''' <summary>PayRollDate is the month's text and "/" and its last day, so the months' texts bound it.</summary>
    Public Sub ShowData()
        Try
            Using Ad As New SqlDataAdapter("Select EmployeeCode,EmployeeNameA,EmployeeNameE,PayRollDate,BasicSalary,HousingAllow,TransAllow,OtherAllow,TotalOverTime,BonusAmount,TotalDeduction,Loan,TotalPay from ViewPayroll where PayRollDate >= @FromPay and PayRollDate <= @ToPay Order By PayRollDate,EmployeeCode", SqlConstring)
                Ad.SelectCommand.Parameters.AddWithValue("@FromPay", DTPFromPay.Text)
                Ad.SelectCommand.Parameters.AddWithValue("@ToPay", DTPToPay.Text & "/99")
                Dim Tb As New DataTable
                Ad.Fill(Tb)
                DataGridView1.DataSource = Tb
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text)
        End Try
    End Sub
End Class
