Imports System.Data
Imports NUnit.Framework

<TestFixture>
Public Class ReportsTests
    ' Every printing screen hands FrmMainReport a new DSReport, which fills the report's view into
    ' the typed table of the same name (as SqlDataAdapter.Fill does) and binds it to the report.
    <Test>
    Public Sub ReportDataSetTakesTheRowsOfItsView()
        Dim ds As New Reports.DSReport()
        Assert.IsNotNull(ds.Tables("ViewAllInvoice_InvoiceDetails"))
        Assert.AreEqual(5, ds.Relations.Count)

        Dim view As New DataTable()
        view.Columns.Add("InvoiceCode", GetType(Integer))
        view.Columns.Add("MobileCustomer", GetType(String))
        view.Columns.Add("NetInv", GetType(Double))
        view.Rows.Add(7, "0501234567", 115.5)
        view.Rows.Add(7, "0501234567", 20.0)
        ds.Load(view.CreateDataReader(), LoadOption.OverwriteChanges, "ViewAllInvoice_InvoiceDetails")

        Dim invoice = ds.Tables("ViewAllInvoice_InvoiceDetails")
        Assert.AreEqual(2, invoice.Rows.Count)
        Assert.AreEqual("0501234567", invoice.Rows(0)("MobileCustomer"))
        Assert.AreEqual(135.5, CDbl(invoice.Compute("Sum(NetInv)", "")), 0.001)
    End Sub
End Class
