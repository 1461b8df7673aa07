Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms

' The sales screens as the reports and journals open them, on a database made by the setup script
' (through the SQL Server stand-in) that holds two credit sales invoices. The forms
' need a display (xvfb-run).
<TestFixture>
Public Class PointOfSalesTests
    Private Shared Server, ConString As String

    <OneTimeSetUp>
    Public Sub MakeDatabase()
        ConString = TestDatabase.Make("dbpostest")
        Server = TestDatabase.Server
        Using c As New SqlConnection(ConString)
            c.Open()
            ' Sales invoice no. 5 (InvoiceCode 501), on credit, due on the day, nothing received.
            Call New SqlCommand("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,BranchID,FinancialID,FrmValue,PrCuID,CustomerName,DateGr,DueDate,PayType,TotalInv,DiscountInv,TaxAmount,NetInv,UserID) VALUES (501,5,1,1,9,0,N'Walk-in','" & Format(Today, "yyyy/MM/dd") & "','" & Format(Today, "yyyy/MM/dd") & "',1,100,0,15,115,1)", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails) VALUES (501,'1001',1,2,30,60,9,69)", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails) VALUES (501,'1002',1,1,40,40,6,46)", c).ExecuteNonQuery()
            ' The last invoice, no. 6: one line, due in two years.
            Call New SqlCommand("INSERT INTO AllInvoices (InvoiceCode,InvoiceID,BranchID,FinancialID,FrmValue,PrCuID,CustomerName,DateGr,DueDate,PayType,TotalInv,DiscountInv,TaxAmount,NetInv,UserID) VALUES (502,6,1,1,9,0,N'Walk-in','" & Format(Today, "yyyy/MM/dd") & "','" & Format(Today.AddYears(2), "yyyy/MM/dd") & "',1,10,0,0,10,1)", c).ExecuteNonQuery()
            Call New SqlCommand("INSERT INTO AllInvoicesDetails (InvoiceCode,ItemID,UnitID,Quantity,Price,TotalDetails,TaxDetails,NetDetails) VALUES (502,'1003',1,1,10,10,0,10)", c).ExecuteNonQuery()
        End Using
        ' The login screen hands the session to Classes and to the sales part.
        Dim Clsmain As New Classes.ClsClasses
        Clsmain.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "")
        Dim Sales As New PointOfSales.ClsPointOfSales
        Sales.Setvalues(ConString, "1", "1", "1", "False", "ar-Sa", "", "0", "0", "0", "0", "0", "")
    End Sub

    <OneTimeTearDown>
    Public Sub DropDatabase()
        Using c As New SqlConnection(Server & "Initial Catalog=master;")
            c.Open()
            Call New SqlCommand("DROP DATABASE [dbpostest]", c).ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Grid(frm As Form) As DataGridView
        Return CType(frm.Controls.Find("DGVINVOICE", True)(0), DataGridView)
    End Function

    ' A journal or statement row of a sales invoice: GetTypeAddj(0, number), then Show.
    <Test>
    Public Sub SalesInvoiceOpensWithItsLines()
        Dim Frm As New PointOfSales.FrmSalesInvoices
        Frm.GetTypeAddj(0, "5")
        Frm.Show()
        Application.DoEvents()
        Try
            Assert.AreEqual("5", Frm.Controls.Find("LisNo", True)(0).Text)
            Assert.AreEqual(2, Grid(Frm).Rows.Count)
            Assert.AreEqual("1001", Grid(Frm).Rows(0).Cells("ItemID").Value.ToString())
        Finally
            Frm.Close()
        End Try
    End Sub

    ' The alerts screen's due sales invoices: the unpaid credit invoice, and it opens from its row.
    <Test>
    Public Sub DueInvoiceIsListedAndOpens()
        Dim Frm As New PointOfSales.FrmReportOfDueDateCustomer
        Frm.Show()
        Application.DoEvents()
        Try
            Assert.AreEqual(1, Grid(Frm).Rows.Count)
            Assert.AreEqual(115D, CDec(Grid(Frm).Rows(0).Cells("NetTotal").Value))
            Dim before = Application.OpenForms.Count
            Grid(Frm).CurrentCell = Grid(Frm).Rows(0).Cells("InvoiceID")
            Dim OnDoubleClick = GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            OnDoubleClick.Invoke(Grid(Frm), {New DataGridViewCellEventArgs(0, 0)})
            Application.DoEvents()
            Dim Opened = Application.OpenForms.OfType(Of PointOfSales.FrmSalesInvoices).Single()
            Assert.AreEqual(2, Grid(Opened).Rows.Count)
            Opened.Close()
        Finally
            Frm.Close()
        End Try
    End Sub
End Class
