Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms

' The purchase screens as the stock reports open them, on a database made by the setup script
' (through the SQL Server stand-in) that holds one purchase invoice. The forms need a display.
<TestFixture>
Public Class PurchasesTests
    Private Shared Server, ConString As String

    <OneTimeSetUp>
    Public Sub MakeDatabase()
        ConString = TestDatabase.Make("dbpurchtest")
        Server = TestDatabase.Server
        Using c As New SqlConnection(ConString)
            c.Open()
            ' Purchase invoice no. 7 (InvoiceCode 701) with two lines.
            Call New SqlCommand("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,BranchID,FinancialID,FrmValue,PrCuID,CustomerName,DateGr,DueDate,PayType,TotalInv,DiscountInv,TaxAmount,NetInv,UserID,UpdatePrice,QutationID,CurrencyID,Transfer,TaxBounsQty,PaidTaxProvider,CostCenterID,CashierID,OrderPurchase,CopyNo) VALUES (701,7,1,1,12,0,N'Supplier','" & Format(Today, "yyyy/MM/dd") & "','" & Format(Today, "yyyy/MM/dd") & "',1,100,0,15,115,1,0,0,1,1,0,0,0,0,0,0)", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails) VALUES (701,'1001',1,2,30,60,9,69)", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails) VALUES (701,'1002',1,1,40,40,6,46)", c).ExecuteNonQuery()
        End Using
        ' The login screen hands the session to Classes and to the purchases part.
        Dim Clsmain As New Classes.ClsClasses
        Clsmain.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Dim Purchases As New Purchases.ClsPurchases
        Purchases.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "0", "0", "0", "0", "0", "")
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("DROP DATABASE [dbpurchtest]", c).ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Grid(frm As Form) As DataGridView
        Return CType(frm.Controls.Find("DGVINVOICE", True)(0), DataGridView)
    End Function

    ' An item movement row of a purchase invoice: GetTypeAddj(0, number), then Show.
    <Test>
    Public Sub PurchaseInvoiceOpensWithItsLines()
        Dim Frm As New Purchases.FrmPurchaseInvoices
        Frm.GetTypeAddj(0, "7")
        Frm.Show()
        Application.DoEvents()
        Try
            Assert.AreEqual("7", Frm.Controls.Find("LisNo", True)(0).Text)
            Assert.AreEqual(2, Grid(Frm).Rows.Count)
            Assert.AreEqual("1001", Grid(Frm).Rows(0).Cells("ItemID").Value.ToString())
        Finally
            Frm.Close()
        End Try
    End Sub
End Class
