Imports System.Data.SqlClient
''' <summary>
''' Due sales invoices (FrmValue 9) of the customers, as the alerts screen counts them: the part of
''' each invoice that receipt vouchers (FrmValueVoucher 2, TypeDoc 1) have not paid, by due date up
''' to the warning days ahead. Built like FrmReportOfDueDateProvider.
''' </summary>
Public Class FrmReportOfDueDateCustomer
    Inherits FrmSalesReport

    Public Sub New()
        Name = "FrmReportOfDueDateCustomer"
        Text = "Due sales invoices"
        SumColumns = {"NetTotal"}
    End Sub

    Private Sub FrmReportOfDueDateCustomer_Load(sender As Object, e As EventArgs) Handles Me.Load
        DTTo.Value = Today.AddDays(Val(Clsmain.GetEnter2("SettingSystem", "WarningDays").ToString))
    End Sub

    Protected Overrides Function GetAdapter() As SqlDataAdapter
        Dim Paid As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID and ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
        Dim PCName As String = If(currentLanguage = "en-Us", "PCNameEng", "PCName")
        Return New SqlDataAdapter("Select InvNo as InvoiceID,FrmValue,DateGr," & PCName & " as PCName,DueDate,Round((NetTotal-" & Paid & "),2) as NetTotal from ViewDueDate where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9 and DueDate BETWEEN @FromDate AND @ToDate and Round((NetTotal-" & Paid & "),2)<>0 Order By DueDate", SqlConstring)
    End Function
End Class
