Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms

' The accounting screens on a database made by the setup script (through the SQL Server stand-in),
' with the session that the login screen hands to Classes and to the accounting part
' (ClsAccounting.Setvalues). The forms need a display (xvfb-run).
<TestFixture>
Public Class AccountingTests
    Private Shared Server, ConString As String

    <OneTimeSetUp>
    Public Sub MakeDatabase()
        ConString = TestDatabase.Make("dbaccountingtest")
        Server = TestDatabase.Server
        Call New Classes.ClsClasses().Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Call New Accounting.ClsAccounting().Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "admin", "0", "0", "0", "0", "dbaccountingtest", "", "1", TestDatabase.Settings("Login"), TestDatabase.Settings("Password"), "0", "1")
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("DROP DATABASE [dbaccountingtest]", c).ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Field(frm As Form, name As String) As Object
        Return frm.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function

    ' The chart-of-accounts picker shows each account as "AccID || name": a main account at the top
    ' level and a sub-account under its main account, read with the connection that the login
    ' handed to the part.
    <Test>
    Public Sub TreePickerShowsAccountsUnderTheirMainAccount()
        Using c As New SqlConnection(ConString)
            c.Open()
            For Each a In {({"9", "0", "1", "أصول تجربة"}), ({"91", "9", "2", "صندوق تجربة"})}
                Dim cmd As New SqlCommand("INSERT INTO TreeAccount (AccID, MainAccountNo, LevelAccount, AccName, AccNameEng, MainFinalAccount) VALUES (@AccID, @Main, @Level, @Name, @Name, 1)", c)
                cmd.Parameters.AddWithValue("@AccID", a(0))
                cmd.Parameters.AddWithValue("@Main", a(1))
                cmd.Parameters.AddWithValue("@Level", CInt(a(2)))
                cmd.Parameters.AddWithValue("@Name", a(3))
                cmd.ExecuteNonQuery()
            Next
        End Using
        Dim Frm As New Accounting.FrmTreeAccount
        Try
            Frm.Show()
            Application.DoEvents()
            Dim Tree As TreeView = Field(Frm, "TreeViewAccount")
            Dim Main = Tree.Nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Text = " 9 || أصول تجربة")
            Assert.IsNotNull(Main, "the main account is at the top level")
            Assert.AreEqual(" 91 || صندوق تجربة", Main.Nodes(0).Text)
            Assert.AreEqual("91", Main.Nodes(0).Tag.ToString())
        Finally
            Frm.Close()
        End Try
    End Sub
    ' A customer discount voucher that is not cleared stores the simplified e-invoice QR code:
    ' seller, VAT number, time stamp, total and VAT as tag/length/value in Base64. The image is read
    ' back with ZXing (beside the program, brought by the barcode stand-in).
    <Test>
    Public Sub DiscountVoucherQrCodeHoldsTheInvoiceFields()
        Dim Png As Byte() = New Accounting.ClsTLV().toQrCode("شركة تجربة", "300000000000003", "2022-04-25T15:30:00Z", 1150.5, 150)
        Dim Zxing = Reflection.Assembly.LoadFrom(Path.Combine(TestContext.CurrentContext.TestDirectory, "zxing.dll"))
        Dim Reader As Object = Activator.CreateInstance(Zxing.GetType("ZXing.BarcodeReader"))
        Dim Tlv As Byte() = Convert.FromBase64String(Reader.Decode(New Drawing.Bitmap(New MemoryStream(Png))).Text)
        Dim Values As New List(Of String)
        Dim i As Integer = 0
        While i < Tlv.Length
            Assert.AreEqual(Values.Count + 1, Tlv(i), "tags 1 to 5 in order")
            Values.Add(Text.Encoding.UTF8.GetString(Tlv, i + 2, Tlv(i + 1)))
            i += 2 + Tlv(i + 1)
        End While
        CollectionAssert.AreEqual({"شركة تجربة", "300000000000003", "2022-04-25T15:30:00Z", "1150.50", "150.00"}, Values)
    End Sub
End Class
