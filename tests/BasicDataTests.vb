Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms

' The employee screens of the basic data part as the main window opens them, on a database made by
' the setup script (through the SQL Server stand-in), with the session that the login screen hands
' to Classes and to BasicData. The forms need a display (xvfb-run).
<TestFixture>
Public Class BasicDataTests
    Private Shared Server, ConString As String

    <OneTimeSetUp>
    Public Sub MakeDatabase()
        ConString = TestDatabase.Make("dbbasicdatatest")
        Server = TestDatabase.Server
        Using c As New SqlConnection(ConString)
            c.Open()
            ' An employment status, as the status screen (FrmEmpStatus) adds it, and the first user's
            ' HR rights, as the user permissions screen grants them.
            Call New SqlCommand("INSERT INTO EmpStatus (StTypeID, StTypeNameA, StTypeNameE) VALUES (1, N'على رأس العمل', N'Working')", c).ExecuteNonQuery()
            Call New SqlCommand("DELETE FROM UserDataPermissionHR WHERE UserID = 1; INSERT INTO UserDataPermissionHR (UserID, BranchID, PermssisonString) VALUES (1, 1, '" & New String("1"c, 400) & "')", c).ExecuteNonQuery()
        End Using
        Call New Classes.ClsClasses().Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Call New BasicData.ClsBasicData().Setvalues(ConString, "1", "1", "False", "ar-Sa", "1", "0", "0")
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("DROP DATABASE [dbbasicdatatest]", c).ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Field(frm As Form, name As String) As Object
        Return frm.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function

    Private Shared Function Scalar(sql As String) As Object
        Using c As New SqlConnection(ConString)
            c.Open()
            Return New SqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ' New, the names, the employee's account and status, the contract's salary, then Save: the
    ' employee and the contract land where the payroll screens read them.
    <Test>
    Public Sub ANewEmployeeIsSavedWithItsContract()
        Dim Frm As New BasicData.FrmEmployee
        Frm.Show()
        Application.DoEvents()
        Dim Dismiss As New Timer With {.Interval = 200}
        AddHandler Dismiss.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
        Dismiss.Start()
        Try
            Field(Frm, "BtnNew").PerformClick()
            Dim Code As String = Field(Frm, "TxtEmployeeCode").Text
            Assert.AreNotEqual("", Code)
            Field(Frm, "TxtEmployeeNameA").Text = "موظف التجربة"
            Field(Frm, "TxtAccountNo").Text = "990001"
            Field(Frm, "CmbStatus").SelectedValue = "1"
            Field(Frm, "TxtBasicSalary").Text = "5000"
            Field(Frm, "TxtHousAllow").Text = "1250"
            Field(Frm, "BtnSave").PerformClick()
            Application.DoEvents()

            Assert.AreEqual("موظف التجربة", Scalar("SELECT EmployeeNameA FROM EmployeesDetails WHERE EmployeeCode = '" & Code & "'"))
            Assert.AreEqual("990001", Scalar("SELECT AccIDDe FROM EmployeesDetails WHERE EmployeeCode = '" & Code & "'").ToString())
            Assert.AreEqual(5000.0, CDbl(Scalar("SELECT BasicSalary FROM Contracts WHERE EmployeeCode = '" & Code & "'")))
        Finally
            Dismiss.Stop()
            Frm.Close()
        End Try
    End Sub

    ' The employees list that the employee screen's Find opens shows the saved employees, and a
    ' double-click opens the employee screen on the one chosen.
    <Test>
    Public Sub TheEmployeesListOpensTheChosenEmployee()
        Using c As New SqlConnection(ConString)
            c.Open()
            Call New SqlCommand("INSERT INTO EmployeesDetails (EmployeeCode, EmployeeNameA, EmployeeNameE, BranchID, Status) VALUES ('7001', N'موظف القائمة', N'Listed employee', 1, 1)", c).ExecuteNonQuery()
        End Using
        Dim List As New BasicData.FrmReportEmpleese
        List.Show()
        Application.DoEvents()
        Try
            Dim Grid As DataGridView = Field(List, "DataGridView1")
            Dim Row = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("EmployeeCode").Value.ToString() = "7001")
            Field(List, "TxtSearch").Text = "القائمة"
            Assert.AreEqual(1, Grid.Rows.Count)
            Dim Before = Application.OpenForms.OfType(Of BasicData.FrmEmployee).Count()
            Dim Click = GetType(BasicData.FrmReportEmpleese).GetMethod("DataGridView1_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Click.Invoke(List, {Grid, New DataGridViewCellEventArgs(0, 0)})
            Application.DoEvents()
            Dim Opened = Application.OpenForms.OfType(Of BasicData.FrmEmployee).Last()
            Assert.AreEqual(Before + 1, Application.OpenForms.OfType(Of BasicData.FrmEmployee).Count())
            Assert.AreEqual("7001", Field(Opened, "TxtEmployeeCode").Text)
            Opened.Close()
        Finally
            List.Close()
        End Try
    End Sub
End Class
