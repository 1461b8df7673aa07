' Sends a PDF file over WhatsApp, using account settings read from the WhatsAppBusiness table and
' one of two delivery paths chosen by the CompanyType column. GetWhatsAppBusiness fills four
' shared fields. SendWhatsApp then branches on TypeCompany. On path 0 it uploads the file as
' multipart form data to the Graph media endpoint, cuts the media id out of the reply and hands it
' to SendWhatsAppTemplateMessage. That method builds a template message from the nested JSON
' classes, with the document as header and the note as body text. On path 1 it posts the file
' base64-encoded as form data to a different document endpoint.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json
Imports System.Web.HttpUtility
Imports System.Net
Public Class ClsWhatsAppBus
    ''' <summary>
    ''' Token, phone number id, template name and company type stay empty or zero until
    ''' GetWhatsAppBusiness runs. SendWhatsAppTemplateMessage uses them without loading them itself.
    ''' </summary>
    Dim BusinessTockenWhatsApp As String = ""
    Dim BusinessPhoneNumberId As String = ""
    Dim BusinessTemplateName As String = ""
    Dim TypeCompany As Integer = 0
    Class UploadMediaRequest
        <JsonProperty("messaging_product")>
        Public Property MessagingProduct As String = "whatsapp"

        <JsonProperty("file")>
        Public Property File As String

        <JsonProperty("type")>
        Public Property Type As String
    End Class

    ''' <summary>
    ''' Property defaults fill messaging_product, recipient_type and type, so a caller only sets To
    ''' and Template before serializing.
    ''' </summary>
    Class DocumentTemplateMessageRequest
        <JsonProperty("messaging_product")>
        Public Property MessagingProduct As String = "whatsapp"

        <JsonProperty("recipient_type")>
        Public Property RecipientType As String = "individual"

        <JsonProperty("to")>
        Public Property [To] As String

        <JsonProperty("type")>
        Public Property Type As String = "template"

        <JsonProperty("template")>
        Public Property Template As DocumentMessageTemplate
    End Class

    Class DocumentMessageTemplate
        <JsonProperty("name")>
        Public Property Name As String

        <JsonProperty("language")>
        Public Property Language As DocumentMessageLanguage

        <JsonProperty("components")>
        Public Property Components As List(Of DocumentMessageComponent)
    End Class

    Class DocumentMessageComponent
        <JsonProperty("type")>
        Public Property Type As String

        <JsonProperty("parameters")>
        Public Property Parameters As List(Of DocumentMessageParameter)
    End Class

    Class DocumentMessageParameter
        <JsonProperty("type")>
        Public Property Type As String

        ''' <summary>
        ''' Ignoring nulls means each parameter serializes only the members it sets. A "document"
        ''' parameter becomes type plus document, and a "text" parameter becomes type plus text.
        ''' </summary>
        <JsonProperty("document", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Document As Document

        <JsonProperty("text", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Text As String

        <JsonProperty("currency", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Currency As DocumentTemplateCurrency

        <JsonProperty("date_time", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property DateTime As DocumentTemplateDateTime
    End Class

    Class DocumentTemplateCurrency
        <JsonProperty("fallback_value")>
        Public Property FallbackValue As String

        <JsonProperty("code")>
        Public Property Code As String

        <JsonProperty("amount_1000")>
        Public Property Amount1000 As Long
    End Class

    Class DocumentTemplateDateTime
        <JsonProperty("fallback_value")>
        Public Property FallbackValue As String

        <JsonProperty("day_of_week")>
        Public Property DayOfWeek As Long

        <JsonProperty("year")>
        Public Property Year As Long

        <JsonProperty("month")>
        Public Property Month As Long

        <JsonProperty("day_of_month")>
        Public Property DayOfMonth As Long

        <JsonProperty("hour")>
        Public Property Hour As Long

        <JsonProperty("minute")>
        Public Property Minute As Long

        <JsonProperty("calendar")>
        Public Property Calendar As String
    End Class
    ''' <summary>
    ''' These members have no null handling setting, so Link and Caption, which are left unset here,
    ''' serialize as explicit nulls beside id and filename.
    ''' </summary>
    Class Document
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("link")>
        Public Property Link As String

        <JsonProperty("caption")>
        Public Property Caption As String

        <JsonProperty("filename")>
        Public Property Filename As String
    End Class
    Class DocumentMessageLanguage
        <JsonProperty("code")>
        Public Property Code As String
    End Class
    ''' <summary>
    ''' Reads only the first row of the table into the shared fields. If the table is empty, the
    ''' fields keep their earlier values. Any exception is caught and discarded, so a failed read
    ''' leaves the fields as they were and tells the caller nothing.
    ''' </summary>
    Public Function GetWhatsAppBusiness()
        Try
            Dim SqlConn As New SqlClient.SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim Sqlcmd As New SqlClient.SqlCommand
            Sqlcmd.Connection = SqlConn
            ' The connection was just created, so it is always closed here and this always opens
            ' it.
            If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Sqlcmd.CommandText = "Select  *  from WhatsAppBusiness"
            Dim Reader As SqlClient.SqlDataReader
            Reader = Sqlcmd.ExecuteReader
            If Reader.Read Then
                BusinessTockenWhatsApp = Reader("WhatsBusinessAccessToken").ToString()
                BusinessPhoneNumberId = Reader("WhatsAppBusinessPhoneNumberId").ToString()
                BusinessTemplateName = Reader("WhatsBusinessTemplateName").ToString()
                ' Val turns an empty or non-numeric value into 0, so such rows take the multipart
                ' upload path in SendWhatsApp.
                TypeCompany = Val(Reader("CompanyType").ToString())

            End If

            Sqlcmd.Dispose()
            Reader.Close()
            SqlConn.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the POST answers with a 2xx status. The call blocks on .Result until
    ''' the reply arrives.
    ''' </summary>
    Public Function SendWhatsAppTemplateMessage(RecipientPhoneNumber As String, PathFile As String, TxtNote As String)
        Dim ResultFinal As Boolean = False
        Using client As New HttpClient()

            ' Uses the token loaded by GetWhatsAppBusiness. If that has not run, the bearer value
            ' is empty.
            client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Bearer", BusinessTockenWhatsApp)

            Dim request As New DocumentTemplateMessageRequest()
            request.[To] = RecipientPhoneNumber

            Dim template As New DocumentMessageTemplate()
            template.Name = BusinessTemplateName
            template.Language = New DocumentMessageLanguage()
            ' The language code is fixed, so the template is requested in this language whatever
            ' the recipient.
            template.Language.Code = "en_US" ' Set the language code

            Dim component As New DocumentMessageComponent()
            component.Type = "header"

            Dim parameter As New DocumentMessageParameter()
            parameter.Type = "document"
            parameter.Document = New Document()
            ' Despite its name, PathFile carries the media id returned by the upload in
            ' SendWhatsApp, not a file path.
            parameter.Document.Id = PathFile ' Set the document ID
            parameter.Document.Filename = "Document"

            component.Parameters = New List(Of DocumentMessageParameter) From {parameter}
            ' The header component goes first and the body is appended after it, so the JSON lists
            ' header then body.
            template.Components = New List(Of DocumentMessageComponent) From {component}

            Dim component1 As New DocumentMessageComponent()
            component1.Type = "body"

            Dim parameter1 As New DocumentMessageParameter()
            parameter1.Type = "text"
            parameter1.Text = TxtNote

            component1.Parameters = New List(Of DocumentMessageParameter) From {parameter1}
            template.Components.Add(component1)

            request.Template = template

            ' Convert object to JSON string
            Dim jsonContent As String = JsonConvert.SerializeObject(request)
            ' The serialized request goes out as a UTF-8 JSON body.
            Dim content = New StringContent(jsonContent, System.Text.Encoding.UTF8, "application/json")

            ' Send POST request
            Dim response As HttpResponseMessage = client.PostAsync("https://graph.facebook.com/v14.0/" & BusinessPhoneNumberId & "/messages", content).Result

            ' Check response status code
            If response.IsSuccessStatusCode Then
                ResultFinal = True
            End If
        End Using
        Return ResultFinal
    End Function
    ''' <summary>
    ''' Picks the delivery path and does the whole send, with no result returned. Any exception,
    ''' whether from file reading, HTTP or parsing, is swallowed by the outer Catch.
    ''' </summary>
    Public Function SendWhatsApp(filePath As String, MobileNo As String, TxtNote As String)
        Try
            ' Settings are reloaded from the database on every call, so table changes apply to the
            ' next send.
            GetWhatsAppBusiness()
            If TypeCompany = 0 Then
                Dim request = New UploadMediaRequest()

                request.File = filePath
                request.Type = "application/pdf"

                ' Get the file information
                Dim fileInfo As New FileInfo(filePath)

                ' Read the file contents as bytes
                Dim fileData As Byte() = File.ReadAllBytes(filePath)

                ' Create a new multipart/form-data content
                Dim boundary As String = $"----------{Guid.NewGuid().ToString()}"
                ' A fresh GUID-based boundary per request keeps the multipart separator from
                ' matching bytes inside the PDF.
                Dim content As New MultipartFormDataContent(boundary)

                ' Add the file content
                Dim fileContent As New ByteArrayContent(fileData)
                fileContent.Headers.ContentDisposition = New Headers.ContentDispositionHeaderValue("form-data")
                fileContent.Headers.ContentDisposition.Name = "file"
                ' The file name sent is the full local path, not just the file's own name.
                fileContent.Headers.ContentDisposition.FileName = fileInfo.FullName
                fileContent.Headers.ContentType = Headers.MediaTypeHeaderValue.Parse("application/pdf")


                Dim request1 = New With {.messaging_product = "whatsapp"}
                ' Add the request parameter

                content.Add(fileContent)
                ' The upload endpoint needs messaging_product as a separate form field next to the
                ' file part.
                content.Add(New StringContent(request1.messaging_product), "messaging_product")

                ' Send the POST request
                Using client As New HttpClient()
                    client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Bearer", BusinessTockenWhatsApp)

                    ' Blocks on .Result, and the reply body is then read the same way.
                    Dim response As HttpResponseMessage = client.PostAsync("https://graph.facebook.com/v14.0/" & BusinessPhoneNumberId & "/media", content).Result

                    ' Check the response status code
                    Dim statusCode As Integer = CInt(response.StatusCode)
                    If statusCode <> 0 Then
                        ' Get the response content
                        Dim responseContent As String = response.Content.ReadAsStringAsync().Result

                        ' Assumes the reply has the shape {"id":"…"}. It drops 7 leading
                        ' characters and 2 trailing ones. For example, {"id":"123"} has length 12,
                        ' so Substring(7, 3) gives 123.
                        Dim RespMediaNo As String = responseContent.Substring(7, responseContent.Length - 9)

                        ' The Boolean returned by the template send is ignored here.
                        SendWhatsAppTemplateMessage(MobileNo, RespMediaNo, TxtNote)
                    End If
                End Using
            ElseIf TypeCompany = 1 Then

                ' Path 1 sends the whole file inline, base64-encoded, in a single form post
                ' instead of uploading it first.
                Dim fileData As Byte() = File.ReadAllBytes(filePath)

                Dim base64EncodedFile As String = Convert.ToBase64String(fileData)
                Dim httpWReq As HttpWebRequest
                Dim encoding As New UTF8Encoding
                ' The phone number id field fills the instance segment of this provider's URL.
                httpWReq = DirectCast(WebRequest.Create("https://api.ultramsg.com/" & BusinessPhoneNumberId & "/messages/document"), HttpWebRequest)

                ' TxtNote is sent as the filename and the template name as the caption. Only the
                ' document and caption are URL-encoded; token, recipient and filename go in as
                ' given.
                Dim postData = "token=" & BusinessTockenWhatsApp & "&to=" + MobileNo &
                               "&document=" & UrlEncode(base64EncodedFile) & "&filename=" & TxtNote & "&caption=" & UrlEncode(BusinessTemplateName)
                Dim data As Byte() = encoding.GetBytes(postData & String.Empty)

                ' Set the Method property of the request to POST.
                httpWReq.Method = "POST"
                httpWReq.ContentType = "application/x-www-form-urlencoded"

                ' Write the data to the request stream.
                httpWReq.GetRequestStream().Write(data, 0, data.Length)
                ' GetResponse throws for error statuses, and that exception ends up in the outer
                ' Catch.
                Dim response = New StreamReader(httpWReq.GetResponse().GetResponseStream())

                Dim responseFromServer As String = response.ReadToEnd()

                ' Clean up the stream.
                response.Close()

            End If
        Catch ex As Exception

        End Try
    End Function


End Class
