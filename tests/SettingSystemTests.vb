Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms

' The system options screen as the main window opens it, on a database made by the setup script
' (through the SQL Server stand-in), with the session that the login screen hands to Classes and to
' the settings part. The form needs a display (xvfb-run).
<TestFixture>
Public Class SettingSystemTests
    Private Shared Server, ConString As String

    <OneTimeSetUp>
    Public Sub MakeDatabase()
        ConString = TestDatabase.Make("dbsettingtest")
        Server = TestDatabase.Server
        Call New Classes.ClsClasses().Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Call New SettingSystem.ClsSetting().Setvalues(ConString, "1", "1", False, "ar-Sa", "1", "dbsettingtest", "", "1", TestDatabase.Settings("Login"), TestDatabase.Settings("Password"))
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("DROP DATABASE [dbsettingtest]", c).ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Field(frm As Form, name As String) As Object
        Return frm.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function

    ' Save writes the options into the SettingSystem row that the other parts read, and the
    ' report period into the setting that Classes' GetSetting reads; its message box is closed.
    <Test>
    Public Sub OptionsAreSavedWhereThePartsReadThem()
        Dim Frm As New SettingSystem.FrmOptionsSystem
        Frm.Show()
        Application.DoEvents()
        Dim Dismiss As New Timer With {.Interval = 200}
        AddHandler Dismiss.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
        Try
            Field(Frm, "TxtSalesTax").Text = "15"
            Field(Frm, "CmbPriceDei").SelectedIndex = 2
            Field(Frm, "CmbPrice").SelectedIndex = 4
            Field(Frm, "CmbTypeReport").SelectedIndex = 1
            Dismiss.Start()
            Field(Frm, "BtnSave").PerformClick()
            Using c As New SqlConnection(ConString)
                c.Open()
                Using r = New SqlCommand("SELECT PerSalesTax, PriceDeci, SalesmanPrice FROM SettingSystem", c).ExecuteReader()
                    Assert.IsTrue(r.Read())
                    Assert.AreEqual(15.0, CDbl(r("PerSalesTax")))
                    ' The other parts take the number of decimals from the text's length less 2.
                    Assert.AreEqual(3, Len(r("PriceDeci").ToString()) - 2)
                    Assert.AreEqual(4, CInt(r("SalesmanPrice")))
                End Using
            End Using
            Assert.AreEqual("1", New Classes.ClsClasses().GetSetting("SD"))
        Finally
            Dismiss.Stop()
            Frm.Close()
        End Try
    End Sub
End Class
