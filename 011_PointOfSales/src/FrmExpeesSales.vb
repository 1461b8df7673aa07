Imports System.Data.SqlClient
''' <summary>
''' The expenses of one sales invoice (ExpensesPurchase_Sales, TypeFrm 9), as the journals open
''' them: the caller sets InExp to the invoice number before showing the form. Read-only; built
''' like FrmExpPurchases_Sales.
''' </summary>
Public Class FrmExpeesSales
    Inherits FrmSalesReport
    Public InExp As String = ""

    Public Sub New()
        Name = "FrmExpeesSales"
        Text = "Sales invoice expenses"
        SumColumns = {"Amount", "TaxAmountExp"}
        ' The expenses belong to the invoice, whatever their dates.
        LblFrom.Visible = False
        DTFrom.Visible = False
        LblTo.Visible = False
        DTTo.Visible = False
    End Sub

    Protected Overrides Function GetAdapter() As SqlDataAdapter
        Text = "Sales invoice expenses : " & InExp
        Dim AccName As String = If(currentLanguage = "en-Us", "AccNameEng", "AccName")
        ' The expense rows hold the invoice's InvoiceCode; InExp is its number (InvoiceID).
        Dim Ad As New SqlDataAdapter("Select (Select " & AccName & " from TreeAccount where TreeAccount.AccID=ExpensesPurchase_Sales.AccIDExp) as AccName,(Select " & AccName & " from TreeAccount where TreeAccount.AccID=ExpensesPurchase_Sales.AccID) as AccTo,DateGr,Amount,PerTaxExp,TaxAmountExp,TaxNo,Notes from ExpensesPurchase_Sales where BranchID=@BranchID and TypeFrm=9 and InvoiceID in (Select InvoiceCode from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9 and InvoiceID=@InvoiceID)", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceID", InExp)
        Return Ad
    End Function
End Class
