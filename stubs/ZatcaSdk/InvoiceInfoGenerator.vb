' Stand-in for the ZATCA SDK (see Models.vb): builds the UBL 2.1 invoice XML of an invoice, before
' its signature, in the form ZATCA's e-invoicing rules give it.
Imports System.Globalization
Imports System.Xml.Linq
Imports EInvoiceKSADemo.Helpers.Models
Imports EInvoiceKSADemo.Helpers.Zatca.Interfaces

Namespace EInvoiceKSADemo.Helpers.Zatca.Helpers
    Public Class InvoiceInfoGenerator
        Implements IInvoiceInfoGenerator

        Friend Shared ReadOnly Inv As XNamespace = "urn:oasis:names:specification:ubl:schema:xsd:Invoice-2"
        Friend Shared ReadOnly Cac As XNamespace = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
        Friend Shared ReadOnly Cbc As XNamespace = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
        Friend Shared ReadOnly Ext As XNamespace = "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2"

        Friend Shared Function Amount(ByVal v As Decimal) As String
            Return Math.Round(v, 2, MidpointRounding.AwayFromZero).ToString("0.00", CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Money(ByVal name As String, ByVal v As Decimal) As XElement
            Return New XElement(Cbc + name, New XAttribute("currencyID", "SAR"), Amount(v))
        End Function

        Private Shared Function TaxScheme() As XElement
            Return New XElement(Cac + "TaxScheme", New XElement(Cbc + "ID", "VAT"))
        End Function

        Private Shared Function Category(ByVal name As String, ByVal id As String, ByVal rate As Decimal, ByVal reasonCode As String, ByVal reason As String) As XElement
            Dim e As New XElement(Cac + name, New XElement(Cbc + "ID", id), New XElement(Cbc + "Percent", Amount(rate)))
            If reasonCode <> "" AndAlso reasonCode <> "0" Then
                e.Add(New XElement(Cbc + "TaxExemptionReasonCode", reasonCode), New XElement(Cbc + "TaxExemptionReason", reason))
            End If
            e.Add(TaxScheme())
            Return e
        End Function

        Private Shared Function Address(ByVal street As String, ByVal additional As String, ByVal building As String, ByVal district As String, ByVal city As String, ByVal postal As String, ByVal country As String) As XElement
            Return New XElement(Cac + "PostalAddress",
                New XElement(Cbc + "StreetName", street), New XElement(Cbc + "AdditionalStreetName", additional),
                New XElement(Cbc + "BuildingNumber", building), New XElement(Cbc + "CitySubdivisionName", district),
                New XElement(Cbc + "CityName", city), New XElement(Cbc + "PostalZone", postal),
                New XElement(Cac + "Country", New XElement(Cbc + "IdentificationCode", If(country = "", "SA", country))))
        End Function

        Private Shared Function Party(ByVal idType As String, ByVal idNo As String, ByVal address As XElement, ByVal vat As String, ByVal name As String) As XElement
            Dim p As New XElement(Cac + "Party")
            If idNo <> "" Then p.Add(New XElement(Cac + "PartyIdentification", New XElement(Cbc + "ID", New XAttribute("schemeID", idType), idNo)))
            p.Add(address)
            If vat <> "" Then p.Add(New XElement(Cac + "PartyTaxScheme", New XElement(Cbc + "CompanyID", vat), TaxScheme()))
            p.Add(New XElement(Cac + "PartyLegalEntity", New XElement(Cbc + "RegistrationName", name)))
            Return p
        End Function

        Public Function GenerateXmlBeforeSigning(ByVal Model As InvoiceDataModel) As GenerationResult Implements IInvoiceInfoGenerator.GenerateXmlBeforeSigning
            Try
                Dim lines As List(Of LineItem) = If(Model.Lines, New List(Of LineItem))
                If lines.Count = 0 Then Return New GenerationResult With {.Success = False, .ErrorMessage = "The invoice has no lines."}
                Dim s As Supplier = If(Model.Supplier, New Supplier)
                Dim c As Customer = If(Model.Customer, New Customer)
                Dim lineTotal As Decimal = lines.Sum(Function(l) Math.Round(l.TotalWithoutTax, 2))
                Dim taxTotal As Decimal = lines.Sum(Function(l) Math.Round(l.TaxAmount, 2))

                Dim root As New XElement(Inv + "Invoice",
                    New XAttribute(XNamespace.Xmlns + "cac", Cac), New XAttribute(XNamespace.Xmlns + "cbc", Cbc), New XAttribute(XNamespace.Xmlns + "ext", Ext),
                    New XElement(Cbc + "ProfileID", "reporting:1.0"),
                    New XElement(Cbc + "ID", Model.InvoiceNumber),
                    New XElement(Cbc + "UUID", Model.Id),
                    New XElement(Cbc + "IssueDate", Model.IssueDate),
                    New XElement(Cbc + "IssueTime", Model.IssueTime),
                    New XElement(Cbc + "InvoiceTypeCode", New XAttribute("name", Model.TransactionTypeCode), Model.InvoiceTypeCode),
                    New XElement(Cbc + "DocumentCurrencyCode", "SAR"),
                    New XElement(Cbc + "TaxCurrencyCode", "SAR"))
                If Model.InvoiceTypeCode <> 388 AndAlso Model.ReferenceId <> "" Then
                    root.Add(New XElement(Cac + "BillingReference", New XElement(Cac + "InvoiceDocumentReference", New XElement(Cbc + "ID", Model.ReferenceId))))
                End If
                root.Add(New XElement(Cac + "AdditionalDocumentReference", New XElement(Cbc + "ID", "ICV"), New XElement(Cbc + "UUID", Model.Order)),
                    New XElement(Cac + "AdditionalDocumentReference", New XElement(Cbc + "ID", "PIH"),
                        New XElement(Cac + "Attachment", New XElement(Cbc + "EmbeddedDocumentBinaryObject", New XAttribute("mimeCode", "text/plain"), Model.PreviousInvoiceHash))),
                    New XElement(Cac + "AccountingSupplierParty", Party(If(s.IdentityType, "CRN"), s.IdentityNumber, Address(s.StreetName, s.AdditionalStreetAddress, s.BuildingNumber, s.DistrictName, s.CityName, s.PostalCode, s.CountryCode), s.SellerTRN, s.SellerName)),
                    New XElement(Cac + "AccountingCustomerParty", Party(c.IdentityType, c.IdentityNumber, Address(c.StreetName, "", c.BuildingNumber, c.DistrictName, c.CityName, c.ZipCode, c.RegionName), c.VatRegNumber, c.CustomerName)),
                    New XElement(Cac + "Delivery", New XElement(Cbc + "ActualDeliveryDate", Model.DeliveryDate)))
                Dim means As New XElement(Cac + "PaymentMeans", New XElement(Cbc + "PaymentMeansCode", Model.PaymentMeansCode))
                If Model.InvoiceTypeCode <> 388 AndAlso Model.Notes <> "" Then means.Add(New XElement(Cbc + "InstructionNote", Model.Notes))
                root.Add(means)

                root.Add(New XElement(Cac + "TaxTotal", Money("TaxAmount", taxTotal)))
                Dim subtotals As New XElement(Cac + "TaxTotal", Money("TaxAmount", taxTotal))
                For Each g In lines.GroupBy(Function(l) New With {Key .Cat = l.TaxCategory, Key .Rate = l.Tax, Key .Code = If(l.TaxCategoryReasonCode, ""), Key .Reason = If(l.TaxCategoryReason, "")})
                    subtotals.Add(New XElement(Cac + "TaxSubtotal",
                        Money("TaxableAmount", g.Sum(Function(l) Math.Round(l.TotalWithoutTax, 2))),
                        Money("TaxAmount", g.Sum(Function(l) Math.Round(l.TaxAmount, 2))),
                        Category("TaxCategory", g.Key.Cat, g.Key.Rate, g.Key.Code, g.Key.Reason)))
                Next
                root.Add(subtotals)
                root.Add(New XElement(Cac + "LegalMonetaryTotal",
                    Money("LineExtensionAmount", lineTotal), Money("TaxExclusiveAmount", lineTotal),
                    Money("TaxInclusiveAmount", lineTotal + taxTotal), Money("AllowanceTotalAmount", 0D),
                    Money("PrepaidAmount", 0D), Money("PayableAmount", lineTotal + taxTotal)))

                For Each l In lines
                    Dim price As New XElement(Cac + "Price", Money("PriceAmount", l.NetPrice))
                    If l.LineDiscount <> 0 Then
                        price.Add(New XElement(Cac + "AllowanceCharge", New XElement(Cbc + "ChargeIndicator", "false"),
                            New XElement(Cbc + "AllowanceChargeReason", "discount"), Money("Amount", l.LineDiscount)))
                    End If
                    root.Add(New XElement(Cac + "InvoiceLine",
                        New XElement(Cbc + "ID", l.Index),
                        New XElement(Cbc + "InvoicedQuantity", New XAttribute("unitCode", "PCE"), l.Quantity.ToString(CultureInfo.InvariantCulture)),
                        Money("LineExtensionAmount", l.TotalWithoutTax),
                        New XElement(Cac + "TaxTotal", Money("TaxAmount", l.TaxAmount), Money("RoundingAmount", Math.Round(l.TotalWithoutTax, 2) + Math.Round(l.TaxAmount, 2))),
                        New XElement(Cac + "Item", New XElement(Cbc + "Name", l.ProductName), Category("ClassifiedTaxCategory", l.TaxCategory, l.Tax, "", "")),
                        price))
                Next
                Return New GenerationResult With {.Success = True, .ResultValue = New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), root).Declaration.ToString() & vbLf & root.ToString()}
            Catch ex As Exception
                Return New GenerationResult With {.Success = False, .ErrorMessage = ex.Message}
            End Try
        End Function
    End Class
End Namespace
