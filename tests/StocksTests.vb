Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms

' The stock documents as the item movement reports open them, on a database made by the setup
' script (through the SQL Server stand-in) that holds one transfer between branches. The forms
' need a display.
<TestFixture>
Public Class StocksTests
    Private Shared Server, ConString As String

    <OneTimeSetUp>
    Public Sub MakeDatabase()
        ConString = TestDatabase.Make("dbstockstest")
        Server = TestDatabase.Server
        Using c As New SqlConnection(ConString)
            c.Open()
            ' Transfer no. 8 (InvoiceCode 801) from branch 1 to branch 2, with two lines.
            Call New SqlCommand("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,BranchID,FinancialID,FrmValue,PrCuID,DateGr,PayType,QutationID,PriceID,TypeReturn,CostCenterID,NetInv,UserID,CopyNo) VALUES (801,8,1,1,5,0,'" & Format(Today, "yyyy/MM/dd") & "',1,2,0,0,0,100,1,0)", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails,BatchNo) VALUES (801,'1001',1,2,30,60,0,60,'')", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails,BatchNo) VALUES (801,'1002',1,1,40,40,0,40,'')", c).ExecuteNonQuery()
        End Using
        ' The login screen hands the session to Classes and to the stock part.
        Dim Clsmain As New Classes.ClsClasses
        Clsmain.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Dim Stocks As New Inventory_Stocks.ClsInventory
        Stocks.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "0", "0", "0", "0", "0", "")
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("DROP DATABASE [dbstockstest]", c).ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Grid(frm As Form) As DataGridView
        Return CType(frm.Controls.Find("DGVINVOICE", True)(0), DataGridView)
    End Function

    ' An item movement row of a transfer: GetTypeAddj(0, number), then Show.
    <Test>
    Public Sub TransferOpensWithItsLines()
        Dim Frm As New Inventory_Stocks.FrmTransferBranches
        Frm.GetTypeAddj(0, "8")
        Frm.Show()
        Application.DoEvents()
        Try
            Assert.AreEqual("8", Frm.Controls.Find("LisNo", True)(0).Text)
            Assert.AreEqual(2, Grid(Frm).Rows.Count)
            Assert.AreEqual("1001", Grid(Frm).Rows(0).Cells("ItemID").Value.ToString())
        Finally
            Frm.Close()
        End Try
    End Sub
End Class
