' Builds a tax invoice from line-item rows, turns it into unsigned XML, signs it and renders its
' QR code, and separately sends a signed invoice for reporting or clearance. ReportInvoiceTax
' reads supplier, customer and header values from the public fields, which the caller must set
' first. It builds LineItem objects from a DataTable or DataGridView and passes them to the
' invoice info generator and then to the signer. Its results go into the underscore-prefixed
' public fields, not the return value. ReportInvoiceAsync takes the hash, UUID and Base64 text
' from that step and turns the API caller's response into a ZatcaInvoiceReportResult. The tax
' reason fields are read and overwritten by the line loop, so their values carry from row to row
' and from one call to the next.
Imports System.Text

Imports EInvoiceKSADemo.Helpers.Zatca.IZatcaAPICaller
Imports EInvoiceKSADemo.Helpers.Zatca
Imports EInvoiceKSADemo.Helpers.Zatca.Interfaces
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Imaging
Imports System.Xml
Imports EInvoiceKSADemo.Helpers.Models
Imports EInvoiceKSADemo.Helpers.Zatca.Models

Public Class ClsInvoiceXml
    ''' <summary>
    ''' The collaborators are created inline when the object is built, so each instance uses these
    ''' concrete generator, signer and API caller types.
    ''' </summary>
    Private ReadOnly _invoiceInfoGenerator As IInvoiceInfoGenerator = New Helpers.InvoiceInfoGenerator()
    Private ReadOnly _signer As IInvoiceSigner = New Services.InvoiceSigner()
    Private ReadOnly _apiCaller As IZatcaAPICaller = New Helpers.ZatcaAPICaller()

    ''' <summary>
    ''' Exemption lookup helper; after each lookup call the loop reads the result from its
    ''' ReasonCode and ReasonNameEng properties.
    ''' </summary>
    Dim ClsTaxEx As New ClsInvoiceTaxExemption

    ''' <summary>
    ''' Supplier values are copied into the Supplier model on every branch. The supplier identity
    ''' type is fixed to CRN and the country to SA, whatever these fields hold.
    ''' </summary>
    Public SupIdentityId As String
    Public SupIdentityType As String
    Public SupVAT As String
    Public SupRegistrationName As String
    Public SupStreetName As String
    Public SupBuildingNumber As String
    Public SupPlotIdentification As String
    Public SupCitySubdivisionName As String
    Public SupCityName As String
    Public SupPostalZone As String

    ''' <summary>
    ''' Customer values; only the "0100000" document type sends the VAT number and address. Other
    ''' types send only name, identity number and identity type.
    ''' </summary>
    Public CusIdentityId As String
    Public CusIdentityType As String
    Public CusVAT As String
    Public CusRegistrationName As String
    Public CusStreetName As String
    Public CusBuildingNumber As String
    Public CusPlotIdentification As String
    Public CusCitySubdivisionName As String
    Public CusCityName As String
    Public CusPostalZone As String
    Public CusCountry As String

    ''' <summary>
    ''' InvoiceID must contain at least one hyphen, because its second segment becomes the Order
    ''' value sent to the generator.
    ''' </summary>
    Public InvoiceID As String
    Public InDate As String
    Public InTime As String
    Public InDateDelivery As String
    Public InvoiceTypeCode As Integer

    Public BiSecurityToken As String
    Public BiSecuritySecret As String

    Public PrivateKey As String

    ''' <summary>
    ''' Sent as the invoice Id in string form; the same value is what ReportInvoiceAsync expects as
    ''' its UUID argument.
    ''' </summary>
    Public GuidUUID As Guid


    ''' <summary>
    ''' Hash of the previous invoice, chained into the new one. ReportInvoiceTax fills it with a
    ''' fixed value when it is empty, and that value then stays in the field.
    ''' </summary>
    Public PrInvoiceHash As String

    ''' <summary>
    ''' Selects the tax category for zero-tax lines: 0 gives E, 1 gives O, 3 gives Z. Any other
    ''' value, 2 included, takes the category from each row's TaxCode.
    ''' </summary>
    Public CategoryID As Integer = 0
    ''' <summary>
    ''' Passed unchanged as PaymentMeansCode for every invoice this object generates.
    ''' </summary>
    Public PaymentMeanID As Integer = 10

    ''' <summary>
    ''' Exemption reason code and text for the line being built. The loop treats "0" as no exemption
    ''' and leaves both reason properties off the LineItem.
    ''' </summary>
    Public ReasonTypasID As String = ""
    Public ReasonTypasDetails As String = ""
    ''' <summary>
    ''' Sent as Notes, and the next field as ReferenceId, only when the invoice type code is 381.
    ''' </summary>
    Public OptionReturnID As String = "" 'BR-KSA-55
    Public InvoiceOrginailNo As String = "" ' new BR-KSA-56
    ''' <summary>
    ''' Outputs of ReportInvoiceTax: the invoice hash, signed Base64 invoice, QR text, PNG bytes of
    ''' the QR image and the error message from generation or signing.
    ''' </summary>
    Public _currentHash As String
    Public _qrCodeString As String
    Public _qrCodeImgae As Byte()
    Public _SignedInvoice64 As String
    Public _ErrorSigned As String

#Region "Main Function"

    ''' <summary>
    ''' Fills the output fields and returns Nothing. Ite is late bound and must be a DataTable or
    ''' DataGridView with the columns read below; any other type yields no lines. BranID is handed
    ''' straight to the signer.
    ''' </summary>
    Function ReportInvoiceTax(Ite As Object, TypeInvoiceDoc As String, BranID As String, FrmVale As String)

        ' For example "INV-15" splits into "INV" and "15", so Order becomes "15".
        Dim InvID As Object = InvoiceID.Split("-")
        ' When FrmVale is "11", Order comes from the first row's InvCountType instead of the
        ' invoice number, passed through Val so it is numeric.
        If FrmVale = "11" Then
            InvID(1) = Val(Ite.Rows(0).Item("InvCountType").ToString())

        End If

        Dim _lineItems As New List(Of LineItem)
        Dim TaxCategoryIDS As String = ""

        If TypeOf Ite Is DataTable Then
            For intR As Integer = 0 To Ite.Rows.Count - 1

                ' A positive per-item tax rate makes the line standard rated and clears any reason
                ' left by an earlier row.
                If Val(Ite.Rows(intR).Item("TaxPerItem").ToString()) > 0 Then
                    TaxCategoryIDS = "S"
                    ReasonTypasID = "0"
                    ReasonTypasDetails = ""
                Else
                    ' The reason is looked up by code only while ReasonTypasID is not "0". After a
                    ' taxed row resets it to "0", later zero-tax rows under categories 0, 1 and 3
                    ' skip this lookup and are added without a reason.
                    If CategoryID <> 2 Then
                        If ReasonTypasID <> "0" Then
                            ClsTaxEx.GetInvoiceTaxExemption(ReasonTypasID)
                            ReasonTypasID = ClsTaxEx.ReasonCode
                            ReasonTypasDetails = ClsTaxEx.ReasonNameEng

                        End If
                    End If

                    If CategoryID = 0 Then
                        TaxCategoryIDS = "E"
                    ElseIf CategoryID = 1 Then
                        TaxCategoryIDS = "O"
                    ElseIf CategoryID = 3 Then
                        TaxCategoryIDS = "Z"
                    Else
                        ' For other categories the row supplies its own tax code, and the reason
                        ' comes from the exemption set up for that item.
                        TaxCategoryIDS = Ite.Rows(intR).Item("TaxCode").ToString()

                        If TaxCategoryIDS <> "S" Then


                            ClsTaxEx.GetInvoiceTaxExemptionByItemID(Ite.Rows(intR).Item("ItemID").ToString())
                            ReasonTypasID = ClsTaxEx.ReasonCode
                            ReasonTypasDetails = ClsTaxEx.ReasonNameEng


                        Else

                            ReasonTypasID = "0"
                            ReasonTypasDetails = ""
                        End If

                    End If


                End If


                ' Both branches compute the same amounts; only the exempt branch also attaches the
                ' reason text and code.
                If ReasonTypasID = "0" Then

                    ' Net total is quantity times price minus the line discount; tax is that total
                    ' times the rate over 100, both rounded to 2 places. For example 3 at 10.50
                    ' with discount 1.50 gives 30.00, and at 15 percent tax gives 4.50.
                    _lineItems.Add(New LineItem() With {
                            .Index = intR + 1,
                            .Quantity = Ite.Rows(intR).Item("Quantity").ToString(),
                            .ProductName = Ite.Rows(intR).Item("CmbItemNameD").ToString(),
                            .NetPrice = Ite.Rows(intR).Item("Price").ToString(),
                            .Tax = Ite.Rows(intR).Item("TaxPerItem").ToString(),
                            .TaxCategory = TaxCategoryIDS,
                            .TotalWithoutTax = Math.Round(Val(Ite.Rows(intR).Item("Quantity").ToString()) * Val(Ite.Rows(intR).Item("Price").ToString()) - Val(Ite.Rows(intR).Item("DiscountDetails").ToString()), 2),
                            .TaxAmount = Math.Round(Val((Val(Ite.Rows(intR).Item("Quantity").ToString()) * Val(Ite.Rows(intR).Item("Price").ToString()) - Val(Ite.Rows(intR).Item("DiscountDetails").ToString())) * Val(Ite.Rows(intR).Item("TaxPerItem").ToString())) / 100, 2),
                            .LineDiscount = Ite.Rows(intR).Item("DiscountDetails").ToString()
                        })
                Else

                    _lineItems.Add(New LineItem() With {
                            .Index = intR + 1,
                            .Quantity = Ite.Rows(intR).Item("Quantity").ToString(),
                            .ProductName = Ite.Rows(intR).Item("CmbItemNameD").ToString(),
                            .NetPrice = Ite.Rows(intR).Item("Price").ToString(),
                            .Tax = Ite.Rows(intR).Item("TaxPerItem").ToString(),
                            .TaxCategory = TaxCategoryIDS,
                            .TotalWithoutTax = Math.Round(Val(Ite.Rows(intR).Item("Quantity").ToString()) * Val(Ite.Rows(intR).Item("Price").ToString()) - Val(Ite.Rows(intR).Item("DiscountDetails").ToString()), 2),
                            .TaxAmount = Math.Round(Val((Val(Ite.Rows(intR).Item("Quantity").ToString()) * Val(Ite.Rows(intR).Item("Price").ToString()) - Val(Ite.Rows(intR).Item("DiscountDetails").ToString())) * Val(Ite.Rows(intR).Item("TaxPerItem").ToString())) / 100, 2),
                            .LineDiscount = Ite.Rows(intR).Item("DiscountDetails").ToString(),
                            .TaxCategoryReason = ReasonTypasDetails,
                            .TaxCategoryReasonCode = ReasonTypasID
                        })
                End If


            Next
        ElseIf TypeOf Ite Is DataGridView Then

            ' Same category and reason logic as the DataTable loop, read through cells; the line
            ' index comes from the grid row's own index plus 1.
            For Each row As DataGridViewRow In Ite.Rows



                ' Val reads the leading number of the text, so a blank or non-numeric rate counts
                ' as 0 and the row takes the zero-tax path.
                If Val(row.Cells("TaxPerItem").Value.ToString()) > 0 Then
                    TaxCategoryIDS = "S"
                    ReasonTypasID = "0"
                    ReasonTypasDetails = ""
                Else
                    If CategoryID <> 2 Then
                        If ReasonTypasID <> "0" Then
                            ClsTaxEx.GetInvoiceTaxExemption(ReasonTypasID)
                            ReasonTypasID = ClsTaxEx.ReasonCode
                            ReasonTypasDetails = ClsTaxEx.ReasonNameEng

                        End If
                    End If

                    If CategoryID = 0 Then
                        TaxCategoryIDS = "E"
                    ElseIf CategoryID = 1 Then
                        TaxCategoryIDS = "O"
                    ElseIf CategoryID = 3 Then
                        TaxCategoryIDS = "Z"
                    Else
                        TaxCategoryIDS = row.Cells("TaxCode").Value.ToString()

                        If TaxCategoryIDS <> "S" Then


                            ClsTaxEx.GetInvoiceTaxExemptionByItemID(row.Cells("ItemID").Value.ToString())
                            ReasonTypasID = ClsTaxEx.ReasonCode
                            ReasonTypasDetails = ClsTaxEx.ReasonNameEng


                        Else

                            ReasonTypasID = "0"
                            ReasonTypasDetails = ""
                        End If

                    End If


                End If


                ' A reason code of "0" means no exemption, so the line is added without reason
                ' fields.
                If ReasonTypasID = "0" Then

                    _lineItems.Add(New LineItem() With {
                            .Index = row.Index + 1,
                            .Quantity = row.Cells("Quantity").Value.ToString(),
                            .ProductName = row.Cells("CmbItemNameD").Value.ToString(),
                            .NetPrice = row.Cells("Price").Value.ToString(),
                            .Tax = row.Cells("TaxPerItem").Value.ToString(),
                            .TaxCategory = TaxCategoryIDS,
                            .TotalWithoutTax = Math.Round(Val(row.Cells("Quantity").Value.ToString()) * Val(row.Cells("Price").Value.ToString()) - Val(row.Cells("DiscountDetails").Value.ToString()), 2),
                            .TaxAmount = Math.Round(Val((Val(row.Cells("Quantity").Value.ToString()) * Val(row.Cells("Price").Value.ToString()) - Val(row.Cells("DiscountDetails").Value.ToString())) * Val(row.Cells("TaxPerItem").Value.ToString())) / 100, 2),
                            .LineDiscount = row.Cells("DiscountDetails").Value.ToString()
                        })
                Else

                    _lineItems.Add(New LineItem() With {
                            .Index = row.Index + 1,
                            .Quantity = row.Cells("Quantity").Value.ToString(),
                            .ProductName = row.Cells("CmbItemNameD").Value.ToString(),
                            .NetPrice = row.Cells("Price").Value.ToString(),
                            .Tax = row.Cells("TaxPerItem").Value.ToString(),
                            .TaxCategory = TaxCategoryIDS,
                            .TotalWithoutTax = Math.Round(Val(row.Cells("Quantity").Value.ToString()) * Val(row.Cells("Price").Value.ToString()) - Val(row.Cells("DiscountDetails").Value.ToString()), 2),
                            .TaxAmount = Math.Round(Val((Val(row.Cells("Quantity").Value.ToString()) * Val(row.Cells("Price").Value.ToString()) - Val(row.Cells("DiscountDetails").Value.ToString())) * Val(row.Cells("TaxPerItem").Value.ToString())) / 100, 2),
                            .LineDiscount = row.Cells("DiscountDetails").Value.ToString(),
                            .TaxCategoryReason = ReasonTypasDetails,
                            .TaxCategoryReasonCode = ReasonTypasID
                        })
                End If

            Next
        End If


        ' Set the first invoice information...
        If PrInvoiceHash = "" Then
            ' In Visual Basic a Nothing string also equals "", so an unset field takes this fixed
            ' value as well.
            PrInvoiceHash = "NWZlY2ViNjZmZmM4NmYzOGQ5NTI3ODZjNmQ2OTZjNzljMmRiYzIzOWRkNGU5MWI0NjcyOWQ3M2EyN2ZiNTdlOQ=="
        End If


        Dim result

        ' InvoiceTypeCode is an Integer compared with string literals, so Visual Basic converts
        ' the values before comparing. Only the 388 and 381 codes are handled here.
        If InvoiceTypeCode = "388" Then

            ' The "0100000" transaction type sends the customer's VAT number and full address. Any
            ' other type sends only the customer's name, identity number and identity type.
            If TypeInvoiceDoc = "0100000" Then
                result = _invoiceInfoGenerator.GenerateXmlBeforeSigning(
                New InvoiceDataModel() With {
                    .InvoiceNumber = InvoiceID,
                    .InvoiceTypeCode = InvoiceTypeCode,
                    .Id = GuidUUID.ToString(),
                    .Order = InvID(1),
                     .TransactionTypeCode = TypeInvoiceDoc,
                    .Lines = _lineItems,
                    .PaymentMeansCode = PaymentMeanID,
                    .Supplier = New Supplier() With {
                        .SellerName = SupRegistrationName, ' Supplier Commercial Name
                        .SellerTRN = SupVAT, ' Supplier VAT
                        .AdditionalStreetAddress = SupPlotIdentification,
                        .BuildingNumber = SupBuildingNumber,
                        .CityName = SupCityName,
                        .IdentityNumber = SupIdentityId,
                        .IdentityType = "CRN",
                        .CountryCode = "SA",
                        .DistrictName = SupCitySubdivisionName,
                        .PostalCode = SupPostalZone,
                        .StreetName = SupStreetName
                                        },
                .Customer = New Customer() With {
                                        .CustomerName = CusRegistrationName,
                    .IdentityNumber = CusIdentityId,
                     .IdentityType = CusIdentityType,
                    .VatRegNumber = CusVAT,
                    .StreetName = CusStreetName,
                    .BuildingNumber = CusBuildingNumber,
                    .ZipCode = CusPostalZone,
                    .CityName = CusCityName,
                    .DistrictName = CusCitySubdivisionName,
                    .RegionName = CusCountry
                                        },
                    .IssueDate = InDate,
                    .IssueTime = InTime,
                    .DeliveryDate = InDateDelivery,
                    .PreviousInvoiceHash = PrInvoiceHash
                                    })
            Else
                ' Same model as the call above but without the customer's VAT and address fields.
                result = _invoiceInfoGenerator.GenerateXmlBeforeSigning(
                    New InvoiceDataModel() With {
                    .InvoiceNumber = InvoiceID,
                    .InvoiceTypeCode = InvoiceTypeCode,
                    .Id = GuidUUID.ToString(),
                    .Order = InvID(1),
                     .TransactionTypeCode = TypeInvoiceDoc,
                    .Lines = _lineItems,
                    .PaymentMeansCode = PaymentMeanID,
                    .Supplier = New Supplier() With {
                        .SellerName = SupRegistrationName, ' Supplier Commercial Name
                        .SellerTRN = SupVAT, ' Supplier VAT
                        .AdditionalStreetAddress = SupPlotIdentification,
                        .BuildingNumber = SupBuildingNumber,
                        .CityName = SupCityName,
                        .IdentityNumber = SupIdentityId,
                        .IdentityType = "CRN",
                        .CountryCode = "SA",
                        .DistrictName = SupCitySubdivisionName,
                        .PostalCode = SupPostalZone,
                        .StreetName = SupStreetName
                                        },
                .Customer = New Customer() With {
                                        .CustomerName = CusRegistrationName,
                    .IdentityNumber = CusIdentityId,
                     .IdentityType = CusIdentityType
                                        },
                    .IssueDate = InDate,
                    .IssueTime = InTime,
                    .DeliveryDate = InDateDelivery,
                    .PreviousInvoiceHash = PrInvoiceHash
                                    })
            End If
        ElseIf InvoiceTypeCode = "381" Then


            ' The 381 type adds Notes from OptionReturnID and ReferenceId from InvoiceOrginailNo
            ' to the same model as the 388 type.
            If TypeInvoiceDoc = "0100000" Then
                result = _invoiceInfoGenerator.GenerateXmlBeforeSigning(
                    New InvoiceDataModel() With {
                    .InvoiceNumber = InvoiceID,
                    .InvoiceTypeCode = InvoiceTypeCode,
                    .Id = GuidUUID.ToString(),
                    .Order = InvID(1),
                     .TransactionTypeCode = TypeInvoiceDoc,
                    .Lines = _lineItems,
                    .PaymentMeansCode = PaymentMeanID,
                    .Supplier = New Supplier() With {
                        .SellerName = SupRegistrationName, ' Supplier Commercial Name
                        .SellerTRN = SupVAT, ' Supplier VAT
                        .AdditionalStreetAddress = SupPlotIdentification,
                        .BuildingNumber = SupBuildingNumber,
                        .CityName = SupCityName,
                        .IdentityNumber = SupIdentityId,
                        .IdentityType = "CRN",
                        .CountryCode = "SA",
                        .DistrictName = SupCitySubdivisionName,
                        .PostalCode = SupPostalZone,
                        .StreetName = SupStreetName
                                        },
                .Customer = New Customer() With {
                                        .CustomerName = CusRegistrationName,
                    .IdentityNumber = CusIdentityId,
                     .IdentityType = CusIdentityType,
                     .VatRegNumber = CusVAT,
                    .StreetName = CusStreetName,
                    .BuildingNumber = CusBuildingNumber,
                    .ZipCode = CusPostalZone,
                    .CityName = CusCityName,
                    .DistrictName = CusCitySubdivisionName,
                    .RegionName = CusCountry
                                        },
                    .IssueDate = InDate,
                    .IssueTime = InTime,
                    .DeliveryDate = InDateDelivery,
                    .PreviousInvoiceHash = PrInvoiceHash,
                    .Notes = OptionReturnID,
                    .ReferenceId = InvoiceOrginailNo
                                    })

            Else
                result = _invoiceInfoGenerator.GenerateXmlBeforeSigning(
                    New InvoiceDataModel() With {
                    .InvoiceNumber = InvoiceID,
                    .InvoiceTypeCode = InvoiceTypeCode,
                    .Id = GuidUUID.ToString(),
                    .Order = InvID(1),
                     .TransactionTypeCode = TypeInvoiceDoc,
                    .Lines = _lineItems,
                    .PaymentMeansCode = PaymentMeanID,
                    .Supplier = New Supplier() With {
                        .SellerName = SupRegistrationName, ' Supplier Commercial Name
                        .SellerTRN = SupVAT, ' Supplier VAT
                        .AdditionalStreetAddress = SupPlotIdentification,
                        .BuildingNumber = SupBuildingNumber,
                        .CityName = SupCityName,
                        .IdentityNumber = SupIdentityId,
                        .IdentityType = "CRN",
                        .CountryCode = "SA",
                        .DistrictName = SupCitySubdivisionName,
                        .PostalCode = SupPostalZone,
                        .StreetName = SupStreetName
                                        },
                .Customer = New Customer() With {
                                        .CustomerName = CusRegistrationName,
                    .IdentityNumber = CusIdentityId,
                     .IdentityType = CusIdentityType
                                        },
                    .IssueDate = InDate,
                    .IssueTime = InTime,
                    .DeliveryDate = InDateDelivery,
                    .PreviousInvoiceHash = PrInvoiceHash,
                    .Notes = OptionReturnID,
                    .ReferenceId = InvoiceOrginailNo
                                    })
            End If


        End If


        ' Signing runs only on XML that was generated successfully; each failure path clears the
        ' text outputs and keeps the error message of the step that failed.
        If result.Success Then


            ' The branch ID is passed to the signer, which returns the hash, Base64 invoice and QR
            ' text written below.
            Dim signResult = _signer.Sign(result.ResultValue, BranID)

            If signResult.IsValid Then
                _currentHash = signResult.InvoiceHash
                _SignedInvoice64 = signResult.InvoiceAsBase64
                _qrCodeString = signResult.QrCode



                ' Draws the signed QR text as a bitmap in byte mode with low error correction at
                ' scale 3, then stores it as PNG bytes in _qrCodeImgae.
                Dim _x As New QRCodeEncoder
                _x.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                _x.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.L
                _x.QRCodeScale = 3
                _x.QRCodeVersion = 0
                Dim pImg As System.Drawing.Bitmap
                pImg = _x.Encode(_qrCodeString, Encoding.UTF8)

                Dim ms As New System.IO.MemoryStream()
                pImg.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                _qrCodeImgae = ms.ToArray


            Else
                ' Only the three text outputs are cleared here; _qrCodeImgae keeps whatever an
                ' earlier call stored.
                _currentHash = ""
                _SignedInvoice64 = ""
                _qrCodeString = ""
                _ErrorSigned = signResult.ErrorMessage
            End If
        Else
            _currentHash = ""
            _SignedInvoice64 = ""
            _qrCodeString = ""
            _ErrorSigned = result.ErrorMessage
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Decodes Base64 into UTF-8 XML and returns its QR text. An empty or Nothing input gives
    ''' Nothing. Bad Base64 or bad XML throws, which ReportInvoiceAsync catches as a failure.
    ''' </summary>
    Private Function GetQrCode(clearedInvoice As String) As String
        If clearedInvoice <> "" Then


            If Not String.IsNullOrEmpty(clearedInvoice) Then

                Dim xmlString = Encoding.UTF8.GetString(Convert.FromBase64String(clearedInvoice))
                If Not String.IsNullOrEmpty(xmlString) Then
                    Dim doc = New XmlDocument()
                    doc.LoadXml(xmlString)
                    Dim qrCode = GetNodeInnerText(doc)
                    Return qrCode
                End If

            End If
        End If
        Return Nothing

    End Function
    ''' <summary>
    ''' The path matches by local-name() at every step, so it finds the element whatever prefixes or
    ''' namespaces the document uses.
    ''' </summary>
    Public Shared Function GetNodeInnerText(doc As XmlDocument) As String

        ' Goes from the Invoice root to the AdditionalDocumentReference whose ID child is exactly
        ' "QR", then to its Attachment's EmbeddedDocumentBinaryObject.
        Dim fullPath = "/*[local-name() = 'Invoice']" +
                       "/*[local-name() = 'AdditionalDocumentReference' and " +
                       "*[local-name()='ID' and .='QR']]" +
                       "/*[local-name() = 'Attachment']" +
                       "/*[local-name() = 'EmbeddedDocumentBinaryObject']"

        Dim nsmgr = New XmlNamespaceManager(doc.NameTable)
        nsmgr.AddNamespace(
            "cac", "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2")
        nsmgr.AddNamespace(
            "cbc", "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")
        nsmgr.AddNamespace(
            "ext", "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2")
        ' SelectSingleNode returns the first match only; with no matching reference the function
        ' returns an empty string, not Nothing.
        Dim node As XmlNode = doc.SelectSingleNode(fullPath, nsmgr)
        If node IsNot Nothing Then
            Return node.InnerText
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' A nonzero TypeIn means clearance and zero means reporting. TypeIn is also passed to the API
    ''' caller, and it decides which status field counts as success and where the QR value comes
    ''' from.
    ''' </summary>
    Public Async Function ReportInvoiceAsync(InvoiceHash As String, UUID As String, InvoiceAsBase64 As String, TypeIn As Integer) As Task(Of ZatcaInvoiceReportResult)
        Dim rest As InvoiceModelResult

        Try
            ' The invoice fields are taken as given, so they should be the outputs
            ' ReportInvoiceTax left in _currentHash and _SignedInvoice64, plus the invoice's GUID
            ' text.
            rest = Await _apiCaller.ReportSingleInvoiceAsync(New InputInvoiceModel() With {
                                                                    .Invoice = InvoiceAsBase64,
                                                                    .InvoiceHash = InvoiceHash,
                                                                    .UUID = UUID
                                                                    }, TypeIn)

            ' A Nothing response yields a failed result with no message and no data.
            If rest IsNot Nothing Then
                ' In clearance mode success means ClearanceStatus is "CLEARED" and the QR is read
                ' from the returned cleared invoice XML. In reporting mode success means
                ' ReportingStatus is "REPORTED" and ClearedInvoice is copied into QrCode as it is.
                Return New ZatcaInvoiceReportResult() With {
                .Success = If(TypeIn <> 0, rest.ClearanceStatus = "CLEARED", rest.ReportingStatus = "REPORTED"),
                .Data = New ZatcaInvoiceModel() With {
                .InvoiceHash = InvoiceHash,
                .QrCode = If(TypeIn <> 0, GetQrCode(rest.ClearedInvoice), rest.ClearedInvoice),
                .ReportingStatus = If(TypeIn <> 0, rest.ClearanceStatus, rest.ReportingStatus),
                .SubmissionDate = DateTime.Now,
                .IsReportedToZatca = If(TypeIn <> 0, rest.ClearanceStatus = "CLEARED", rest.ReportingStatus = "REPORTED"),
                .InvoiceBase64 = InvoiceAsBase64,
                .ErrorMessages = rest.ValidationResults.ErrorMessages,
                .WarningMessages = rest.ValidationResults.WarningMessages
                }}
            Else
                Return New ZatcaInvoiceReportResult() With {
                    .Success = False
                }
            End If
        Catch ex As Exception
            ' Failures from the call, from decoding the cleared invoice, or from reading a missing
            ' ValidationResults all end here, with the exception message as Message.
            Return New ZatcaInvoiceReportResult() With {
                .Success = False,
                .Message = ex.Message
            }
        End Try
    End Function

#End Region


End Class
