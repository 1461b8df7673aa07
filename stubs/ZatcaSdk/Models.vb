' Stand-in for the ZATCA (Saudi e-invoicing) SDK that ClsInvoiceXml uses, written from its callers:
' the local work is done for real (the UBL 2.1 invoice XML, its hash, the ECDSA signature with the
' branch's key from SettingZacat, the QR code text); the ZATCA reporting/clearance service is not
' available here, so ZatcaAPICaller answers that nothing was reported or cleared.
Namespace EInvoiceKSADemo.Helpers.Models
    Public Class Supplier
        Public Property SellerName As String
        Public Property SellerTRN As String
        Public Property AdditionalStreetAddress As String
        Public Property BuildingNumber As String
        Public Property CityName As String
        Public Property IdentityNumber As String
        Public Property IdentityType As String
        Public Property CountryCode As String
        Public Property DistrictName As String
        Public Property PostalCode As String
        Public Property StreetName As String
    End Class

    Public Class Customer
        Public Property CustomerName As String
        Public Property IdentityNumber As String
        Public Property IdentityType As String
        Public Property VatRegNumber As String
        Public Property StreetName As String
        Public Property BuildingNumber As String
        Public Property ZipCode As String
        Public Property CityName As String
        Public Property DistrictName As String
        Public Property RegionName As String
    End Class

    Public Class LineItem
        Public Property Index As Integer
        Public Property ProductName As String
        Public Property Quantity As Decimal
        Public Property NetPrice As Decimal
        Public Property LineDiscount As Decimal
        Public Property TotalWithoutTax As Decimal
        ''' <summary>Tax rate in percent.</summary>
        Public Property Tax As Decimal
        Public Property TaxAmount As Decimal
        ''' <summary>S, Z, E or O.</summary>
        Public Property TaxCategory As String
        Public Property TaxCategoryReasonCode As String
        Public Property TaxCategoryReason As String
    End Class

    Public Class InvoiceDataModel
        Public Property InvoiceNumber As String
        ''' <summary>388 invoice, 381 credit note, 383 debit note.</summary>
        Public Property InvoiceTypeCode As Integer
        Public Property Id As String
        ''' <summary>Invoice counter value (ICV).</summary>
        Public Property Order As String
        ''' <summary>The name attribute of InvoiceTypeCode: "0100000" standard, "0200000" simplified.</summary>
        Public Property TransactionTypeCode As String
        Public Property Lines As List(Of LineItem)
        Public Property PaymentMeansCode As Integer
        Public Property Supplier As Supplier
        Public Property Customer As Customer
        Public Property IssueDate As String
        Public Property IssueTime As String
        Public Property DeliveryDate As String
        Public Property PreviousInvoiceHash As String
        ''' <summary>Reason of a credit or debit note.</summary>
        Public Property Notes As String
        ''' <summary>Number of the invoice a credit or debit note refers to.</summary>
        Public Property ReferenceId As String
    End Class

    Public Class ZatcaInvoiceModel
        Public Property InvoiceHash As String
        Public Property QrCode As String
        Public Property ReportingStatus As String
        Public Property SubmissionDate As DateTime
        Public Property IsReportedToZatca As Boolean
        Public Property InvoiceBase64 As String
        Public Property ErrorMessages As List(Of String)
        Public Property WarningMessages As List(Of String)
    End Class

    Public Class ZatcaInvoiceReportResult
        Public Property Success As Boolean
        Public Property Message As String
        Public Property Data As ZatcaInvoiceModel
    End Class
End Namespace

Namespace EInvoiceKSADemo.Helpers.Zatca
    ''' <summary>The program's connection string (set at login), for the branch keys in SettingZacat.</summary>
    Public Class SharedData
        Public Shared Sqlconstring As String
    End Class

    Public Class GenerationResult
        Public Property Success As Boolean
        Public Property ResultValue As String
        Public Property ErrorMessage As String
    End Class

    Public Class SignResult
        Public Property IsValid As Boolean
        Public Property InvoiceHash As String
        Public Property InvoiceAsBase64 As String
        Public Property QrCode As String
        Public Property ErrorMessage As String
    End Class

End Namespace

Namespace EInvoiceKSADemo.Helpers.Zatca.Interfaces
    Public Interface IInvoiceInfoGenerator
        Function GenerateXmlBeforeSigning(ByVal Model As EInvoiceKSADemo.Helpers.Models.InvoiceDataModel) As GenerationResult
    End Interface

    Public Interface IInvoiceSigner
        Function Sign(ByVal InvoiceXml As String, ByVal BranchID As String) As SignResult
    End Interface

    Public Interface IZatcaAPICaller
        Function ReportSingleInvoiceAsync(ByVal Model As EInvoiceKSADemo.Helpers.Zatca.Models.InputInvoiceModel, ByVal TypeIn As Integer) As Task(Of EInvoiceKSADemo.Helpers.Zatca.Models.InvoiceModelResult)
    End Interface
End Namespace

Namespace EInvoiceKSADemo.Helpers.Zatca.Models
    Public Class InputInvoiceModel
        Public Property Invoice As String
        Public Property InvoiceHash As String
        Public Property UUID As String
    End Class

    Public Class ValidationResults
        Public Property ErrorMessages As New List(Of String)
        Public Property WarningMessages As New List(Of String)
    End Class

    Public Class InvoiceModelResult
        Public Property ReportingStatus As String
        Public Property ClearanceStatus As String
        Public Property ClearedInvoice As String
        Public Property ValidationResults As ValidationResults
    End Class
End Namespace
