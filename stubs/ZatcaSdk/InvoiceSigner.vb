' Stand-in for the ZATCA SDK (see Models.vb): signs an invoice with the branch's key and certificate
' from SettingZacat: the invoice hash (SHA-256 of the canonical XML without its signature and QR
' parts), the ECDSA signature of that hash, and the QR code text (the tag-length-value fields of
' seller, VAT number, time, totals, hash, signature, public key and certificate signature, Base64).
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Text
Imports System.Xml
Imports EInvoiceKSADemo.Helpers.Zatca.Interfaces
Imports Org.BouncyCastle.Asn1
Imports Org.BouncyCastle.Asn1.Sec
Imports Org.BouncyCastle.Asn1.X9
Imports Org.BouncyCastle.Crypto
Imports Org.BouncyCastle.Crypto.Parameters
Imports Org.BouncyCastle.Security
Imports Org.BouncyCastle.X509

Namespace EInvoiceKSADemo.Helpers.Zatca.Services
    Public Class InvoiceSigner
        Implements IInvoiceSigner

        Private Const CacNs As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonAggregateComponents-2"
        Private Const CbcNs As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2"
        Private Const ExtNs As String = "urn:oasis:names:specification:ubl:schema:xsd:CommonExtensionComponents-2"
        Private Const DsNs As String = "http://www.w3.org/2000/09/xmldsig#"

        Public Function Sign(ByVal InvoiceXml As String, ByVal BranchID As String) As SignResult Implements IInvoiceSigner.Sign
            Try
                Dim certText As String = "", keyText As String = ""
                Using cn As New SqlConnection(SharedData.Sqlconstring)
                    cn.Open()
                    Using cmd As New SqlCommand("SELECT CsrCertificate,PrivateKey FROM SettingZacat WHERE BranchID=@BranchID", cn)
                        cmd.Parameters.AddWithValue("@BranchID", BranchID)
                        Using dr = cmd.ExecuteReader()
                            If dr.Read() Then certText = dr("CsrCertificate").ToString : keyText = dr("PrivateKey").ToString
                        End Using
                    End Using
                End Using
                If certText.Trim = "" Or keyText.Trim = "" Then
                    Return New SignResult With {.IsValid = False, .ErrorMessage = "No ZATCA certificate and private key are set for branch " & BranchID & "."}
                End If

                Dim doc As New XmlDocument()
                doc.LoadXml(InvoiceXml)
                Dim ns As New XmlNamespaceManager(doc.NameTable)
                ns.AddNamespace("cac", CacNs) : ns.AddNamespace("cbc", CbcNs) : ns.AddNamespace("ext", ExtNs)

                Dim hash() As Byte = InvoiceHash(doc)
                Dim hash64 As String = Convert.ToBase64String(hash)
                Dim cert As X509Certificate = ReadCertificate(certText)
                Dim signer As ISigner = SignerUtilities.GetSigner("SHA-256withECDSA")
                signer.Init(True, ReadPrivateKey(keyText))
                signer.BlockUpdate(hash, 0, hash.Length)
                Dim signature64 As String = Convert.ToBase64String(signer.GenerateSignature())

                Dim text = Function(path As String) As String
                               Dim n As XmlNode = doc.SelectSingleNode(path, ns)
                               Return If(n Is Nothing, "", n.InnerText)
                           End Function
                Dim tlv As New MemoryStream()
                Dim add = Sub(tag As Byte, value() As Byte)
                              tlv.WriteByte(tag) : tlv.WriteByte(CByte(value.Length)) : tlv.Write(value, 0, value.Length)
                          End Sub
                add(1, Encoding.UTF8.GetBytes(text("/*/cac:AccountingSupplierParty/cac:Party/cac:PartyLegalEntity/cbc:RegistrationName")))
                add(2, Encoding.UTF8.GetBytes(text("/*/cac:AccountingSupplierParty/cac:Party/cac:PartyTaxScheme/cbc:CompanyID")))
                add(3, Encoding.UTF8.GetBytes(text("/*/cbc:IssueDate") & "T" & text("/*/cbc:IssueTime")))
                add(4, Encoding.UTF8.GetBytes(text("/*/cac:LegalMonetaryTotal/cbc:TaxInclusiveAmount")))
                add(5, Encoding.UTF8.GetBytes(text("/*/cac:TaxTotal/cbc:TaxAmount")))
                add(6, Encoding.UTF8.GetBytes(hash64))
                add(7, Encoding.UTF8.GetBytes(signature64))
                add(8, cert.CertificateStructure.SubjectPublicKeyInfo.GetEncoded())
                add(9, cert.GetSignature())
                Dim qr As String = Convert.ToBase64String(tlv.ToArray())

                AddSignatureParts(doc, ns, hash64, signature64, Convert.ToBase64String(cert.GetEncoded()), qr)
                Return New SignResult With {.IsValid = True, .InvoiceHash = hash64, .QrCode = qr,
                    .InvoiceAsBase64 = Convert.ToBase64String(Encoding.UTF8.GetBytes(doc.OuterXml))}
            Catch ex As Exception
                Return New SignResult With {.IsValid = False, .ErrorMessage = ex.Message}
            End Try
        End Function

        ''' <summary>SHA-256 of the canonical invoice without UBLExtensions, cac:Signature and the QR reference.</summary>
        Private Shared Function InvoiceHash(ByVal doc As XmlDocument) As Byte()
            Dim copy As XmlDocument = CType(doc.Clone(), XmlDocument)
            Dim ns As New XmlNamespaceManager(copy.NameTable)
            ns.AddNamespace("cac", CacNs) : ns.AddNamespace("cbc", CbcNs) : ns.AddNamespace("ext", ExtNs)
            For Each n As XmlNode In copy.SelectNodes("/*/ext:UBLExtensions | /*/cac:Signature | /*/cac:AdditionalDocumentReference[cbc:ID='QR']", ns)
                n.ParentNode.RemoveChild(n)
            Next
            Dim c14n As New XmlDsigC14NTransform()
            c14n.LoadInput(copy)
            Using sha As SHA256 = SHA256.Create()
                Return sha.ComputeHash(CType(c14n.GetOutput(GetType(Stream)), Stream))
            End Using
        End Function

        Private Shared Function Base64Body(ByVal text As String) As Byte()
            Dim lines = text.Replace(vbCr, "").Split(CChar(vbLf)).Where(Function(l) Not l.StartsWith("-----"))
            Return Convert.FromBase64String(String.Join("", lines).Trim())
        End Function

        ''' <summary>A certificate as PEM or Base64 DER, also when the Base64 text is itself Base64 encoded (ZATCA's binary security token).</summary>
        Private Shared Function ReadCertificate(ByVal text As String) As X509Certificate
            Dim der() As Byte = Base64Body(text)
            Dim inner As String = Encoding.ASCII.GetString(der)
            If inner.StartsWith("MII") OrElse inner.StartsWith("-----") Then der = Base64Body(inner)
            Return New X509CertificateParser().ReadCertificate(der)
        End Function

        ''' <summary>An EC private key as PEM or Base64, in PKCS#8 or SEC1 form.</summary>
        Private Shared Function ReadPrivateKey(ByVal text As String) As AsymmetricKeyParameter
            Dim der() As Byte = Base64Body(text)
            Try
                Return PrivateKeyFactory.CreateKey(der)
            Catch ex As Exception
                Dim sec1 As ECPrivateKeyStructure = ECPrivateKeyStructure.GetInstance(Asn1Object.FromByteArray(der))
                Dim curve As X9ECParameters = ECNamedCurveTable.GetByOid(DerObjectIdentifier.GetInstance(sec1.Parameters))
                If curve Is Nothing Then curve = SecNamedCurves.GetByName("secp256k1")
                Return New ECPrivateKeyParameters(sec1.GetKey(), New ECDomainParameters(curve))
            End Try
        End Function

        ''' <summary>Adds the enveloped signature (UBLExtensions), the QR reference and cac:Signature.</summary>
        Private Shared Sub AddSignatureParts(ByVal doc As XmlDocument, ByVal ns As XmlNamespaceManager, ByVal hash64 As String, ByVal signature64 As String, ByVal cert64 As String, ByVal qr As String)
            Dim root As XmlElement = doc.DocumentElement
            Dim el = Function(prefix As String, nsUri As String, name As String, value As String) As XmlElement
                         Dim e As XmlElement = doc.CreateElement(prefix, name, nsUri)
                         If value IsNot Nothing Then e.InnerText = value
                         Return e
                     End Function

            ' The ds:Signature built here has a single Reference, to the whole document with an
            ' empty URI and no Transforms, and it has no ds:Object. The signature form in ZATCA's
            ' e-invoicing rules has more than that. Its invoice Reference carries XPath transforms
            ' that drop the UBLExtensions, cac:Signature and QR parts. It has a second Reference
            ' to xades:SignedProperties. It also holds those signed properties, the signing time
            ' and the certificate digest, inside the signature.
            Dim sig As XmlElement = el("ds", DsNs, "Signature", Nothing)
            sig.SetAttribute("Id", "signature")
            Dim info As XmlElement = sig.AppendChild(el("ds", DsNs, "SignedInfo", Nothing))
            info.AppendChild(el("ds", DsNs, "CanonicalizationMethod", Nothing)).Attributes.Append(doc.CreateAttribute("Algorithm")).Value = "http://www.w3.org/2006/12/xml-c14n11"
            info.AppendChild(el("ds", DsNs, "SignatureMethod", Nothing)).Attributes.Append(doc.CreateAttribute("Algorithm")).Value = "http://www.w3.org/2001/04/xmldsig-more#ecdsa-sha256"
            Dim ref As XmlElement = info.AppendChild(el("ds", DsNs, "Reference", Nothing))
            ref.SetAttribute("Id", "invoiceSignedData") : ref.SetAttribute("URI", "")
            ref.AppendChild(el("ds", DsNs, "DigestMethod", Nothing)).Attributes.Append(doc.CreateAttribute("Algorithm")).Value = "http://www.w3.org/2001/04/xmlenc#sha256"
            ref.AppendChild(el("ds", DsNs, "DigestValue", hash64))
            sig.AppendChild(el("ds", DsNs, "SignatureValue", signature64))
            sig.AppendChild(el("ds", DsNs, "KeyInfo", Nothing)).AppendChild(el("ds", DsNs, "X509Data", Nothing)).AppendChild(el("ds", DsNs, "X509Certificate", cert64))

            Dim exts As XmlElement = el("ext", ExtNs, "UBLExtensions", Nothing)
            Dim ext As XmlElement = exts.AppendChild(el("ext", ExtNs, "UBLExtension", Nothing))
            ext.AppendChild(el("ext", ExtNs, "ExtensionURI", "urn:oasis:names:specification:ubl:dsig:enveloped:xades"))
            ext.AppendChild(el("ext", ExtNs, "ExtensionContent", Nothing)).AppendChild(sig)
            root.PrependChild(exts)

            Dim qrRef As XmlElement = el("cac", CacNs, "AdditionalDocumentReference", Nothing)
            qrRef.AppendChild(el("cbc", CbcNs, "ID", "QR"))
            Dim bin As XmlElement = qrRef.AppendChild(el("cac", CacNs, "Attachment", Nothing)).AppendChild(el("cbc", CbcNs, "EmbeddedDocumentBinaryObject", qr))
            bin.SetAttribute("mimeCode", "text/plain")
            Dim pih As XmlNode = root.SelectSingleNode("cac:AdditionalDocumentReference[cbc:ID='PIH']", ns)
            root.InsertAfter(qrRef, pih)

            Dim cacSig As XmlElement = el("cac", CacNs, "Signature", Nothing)
            cacSig.AppendChild(el("cbc", CbcNs, "ID", "urn:oasis:names:specification:ubl:signature:Invoice"))
            cacSig.AppendChild(el("cbc", CbcNs, "SignatureMethod", "urn:oasis:names:specification:ubl:dsig:enveloped:xades"))
            root.InsertAfter(cacSig, qrRef)
        End Sub
    End Class
End Namespace
