' Shared helpers of ClsClasses: sending an invoice file to a customer by SMS link and HTML email,
' appending to a local log file, mapping form codes to widths and month numbers to names, counting
' days in a month, making a six-digit code and loading HR period settings from SQL Server. The
' invoice method takes its credentials and email content from GetEmailData and GetEmailTritle and
' hands delivery to SendMobile and SendGoogleEmail. Several members read or write class-level
' state such as currentLanguage, myCals, SizeWeith and PO1 to PC2, so their results depend on what
' other code has stored there. Invoice sending, logging and day counting catch and discard every
' exception.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Globalization
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Net.Mail

Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Gmail.v1
Imports Google.Apis.Gmail.v1.Data
Imports Google.Apis.Drive.v3.DriveService
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports Google.Apis.Upload
Imports System.Windows.Forms.ListBox
Imports System.Windows

Imports Google.Apis
Imports System.IO.Compression
Imports System.Management

Partial Public Class ClsClasses

    ''' <summary>
    ''' Delivers the invoice file at BathAll in up to two ways: as an SMS carrying a public Google
    ''' Drive link, and as an HTML email with the file attached. mySet(3) and mySet(4) serve as the
    ''' OAuth client id and secret, and when mySet(3) is empty nothing is sent at all. The SMS
    ''' branch needs both the configured sender name and MobileNo to be non-empty, and the email
    ''' branch needs ToEmail, so either, both or neither can run.
    ''' </summary>
    Public Sub UploadGoogleDriveInvoice(TypeDoc As String, InvoiceNo As String, BathAll As String, ToEmail As String, NameFile As String, MobileNo As String)
        ' Every exception is swallowed, so the caller gets no sign of failure; because both
        ' branches share this Try, an error during upload or SMS also skips the email.
        Try

            Dim Sendername As String = GetEnter2("SMSSettings", "SenderName")
            Dim GUri = ""
            Dim mySet(4) As Object
            ' Only indexes 0, 3 and 4 are read: 0 as the title prefix, and 3 and 4 as the Google
            ' client credentials.
            mySet = GetEmailData()
            Dim EmailTritle(2) As Object
            ' Index 0 holds the banner image bytes, and indexes 1 and 2 hold the two text cells of
            ' the email table.
            EmailTritle = GetEmailTritle()

            If mySet(3) = "" Then
                Exit Sub
            End If

            If Sendername <> "" And MobileNo <> "" Then
                ' Blocks the calling thread on .Result until authorization completes, which may
                ' involve a browser consent prompt for the "user" key.
                Dim TestAD As UserCredential = GoogleWebAuthorizationBroker.AuthorizeAsync(New ClientSecrets() With {.ClientId = mySet(3), .ClientSecret = mySet(4)}, New String() {Scope.Drive}, "user", CancellationToken.None).Result

                Dim volumeService1 As New DriveService(New BaseClientService.Initializer() With {
    .HttpClientInitializer = TestAD,
    .ApplicationName = "YOUR PROJECT NAME HERE"
        })

                Dim NewFolder1 As New Google.Apis.Drive.v3.Data.File
                ' Used both as the Drive file name and as the email subject; for example, prefix
                ' "ABC ", TypeDoc "Invoice" and InvoiceNo "105" give "ABC Invoice : 105".
                NewFolder1.Name = mySet(0) & TypeDoc & " : " & InvoiceNo
                NewFolder1.Description = "Invoice"
                NewFolder1.MimeType = ""

                ' The whole file is read into memory and wrapped in a MemoryStream, so the upload
                ' does not keep the file open.
                Dim ByteArray1 As Byte() = System.IO.File.ReadAllBytes(BathAll)
                Dim KStream1 As New MemoryStream(ByteArray1)
                Dim requestnewfolder1 As FilesResource.CreateMediaUpload = volumeService1.Files.Create(NewFolder1, KStream1, NewFolder1.MimeType)
                ' Asks Drive to return only the id, which is all the permission and link steps
                ' below use.
                requestnewfolder1.Fields = "id"
                requestnewfolder1.[Alt] = FilesResource.CreateMediaUpload.AltEnum.Json
                requestnewfolder1.Upload()
                Dim f As Google.Apis.Drive.v3.Data.File = requestnewfolder1.ResponseBody
                Dim permission0 As New Google.Apis.Drive.v3.Data.Permission()
                ' An "anyone" reader permission lets the customer open the link without signing
                ' in, and AllowFileDiscovery = False keeps the file out of search.
                permission0.Type = "anyone"
                permission0.Role = "reader"
                permission0.AllowFileDiscovery = False

                Dim request0 As PermissionsResource.CreateRequest = volumeService1.Permissions.Create(permission0, f.Id)
                request0.Fields = "id"
                request0.Execute()
                If IsNothing(f) Then
                    Exit Sub
                End If

                GUri = " https://drive.google.com/uc?id=" & f.Id
                ' The number passes through CheckMobileCustomer before SendMobile; the text is a
                ' fixed Arabic line, a line break, then the link built from the uploaded file's
                ' id.
                SendMobile(CheckMobileCustomer(MobileNo), "لتنزيل الفاتورة الضغط على الرابط : " & vbCrLf & GUri, "C")

            End If

            If ToEmail <> "" Then
                ' The banner is rewritten to this fixed path on every email send and then embedded
                ' from that path.
                Dim Attachment As String = "C:\Images\BGINVOICE.png"

                If Not Directory.Exists("C:\Images") Then
                    Directory.CreateDirectory("C:\Images")
                End If

                Try
                    Dim b As Byte() = EmailTritle(0)
                    If b IsNot Nothing Then
                        ' If writing fails, the empty Catch lets the send go on with whatever file
                        ' already sits at the path; if none exists, the LinkedResource below
                        ' throws and the outer Catch ends the method.
                        Using ff As New FileStream(Attachment, FileMode.OpenOrCreate, FileAccess.Write)
                            ff.Write(b, 0, b.Length)
                            ff.Flush()
                            ff.Close()
                        End Using
                    End If
                Catch ex As Exception
                End Try

                ' The content id "Image1" must match the cid:Image1 source in the HTML body so the
                ' banner shows inline.
                Dim LR As New LinkedResource(Attachment, "image/jpeg")
                LR.ContentId = "Image1"

                Dim myMail As New MailMessage()
                myMail.Subject = mySet(0) & TypeDoc & " : " & InvoiceNo

                Dim strBody As String = ""


                ' The body is one gray table: a full-width banner row, then a row of two equal
                ' cells holding EmailTritle(1) and EmailTritle(2).
                strBody += "<html><body><p></p>"
                strBody += "<table  width='100%' border='0' bgcolor='#CCCCCC' align=center>"
                strBody += "<tr>"
                strBody += "<td colspan='2' align=center ><center><img src=cid:Image1 alt='image description' width='100%'></center></td>"
                strBody += "</tr>"
                strBody += "<tr>"
                strBody += "<td align='center' width='50%' style='border: thin solid #333333'><span font size=10 >" & EmailTritle(1) & "</span></td>"
                strBody += "<td align='center' width='50%' style='border: thin solid #333333'><span font size=1 >" & EmailTritle(2) & "</span></td>"

                strBody += "</tr>"
                strBody += "</table></body></html>"


                Dim myAV As AlternateView = AlternateView.CreateAlternateViewFromString(strBody, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
                'Add Picture To the Mail
                myAV.LinkedResources.Add(LR)
                myMail.AlternateViews.Add(myAV)
                'Send Attachment To the Mail
                Dim myFileStream As FileStream = System.IO.File.OpenRead(BathAll)
                ' The attachment reads from the open FileStream, so it has to stay open until
                ' SendGoogleEmail has sent the message; NameFile is the file name the recipient
                ' sees.
                Dim myAtt As New Attachment(myFileStream, NameFile)
                myMail.Attachments.Add(myAtt)
                SendGoogleEmail(myMail, ToEmail)
                myAV.Dispose()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends x as one line to NoteError_LogFile.txt in the application's startup folder, creating
    ''' the file on first use. It returns Nothing and swallows every error, so logging never
    ''' interrupts the caller.
    ''' </summary>
    Public Function WriteDebug(x As String)
        Try
            Dim path As String

            path = System.Windows.Forms.Application.StartupPath
            Dim New_path As String = path + "\" + "NoteError_LogFile.txt"

            If Not System.IO.File.Exists(New_path) Then
                ' The empty Using creates the file and closes its handle at once, so the
                ' access-rule change and the StreamWriter below can open it.
                Using (System.IO.File.Create(New_path))
                End Using

                Dim fileInfo As New FileInfo(New_path)
                Dim FileSecurity = fileInfo.GetAccessControl()
                ' On creation the current Windows user, written as domain\name, is granted full
                ' control of the log file.
                Dim currentUser As String = System.Environment.UserDomainName + "\" + System.Environment.UserName
                FileSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(currentUser, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))
                fileInfo.SetAccessControl(FileSecurity)
            End If

            ' True opens the writer in append mode, so earlier lines are kept.
            Using sw As StreamWriter = New StreamWriter(New_path, True)
                sw.WriteLine(x)
            End Using

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Maps an email address to a mail host name by checking which provider domain the text
    ''' contains, in the order yahoo, hotmail or live, then gmail. An address matching none returns
    ''' Nothing, because the untyped result is never assigned.
    ''' </summary>
    Public Function GetSMDT(MailN As String)
        If MailN.Contains("yahoo.com") Then
            GetSMDT = "pop.mail.yahoo.com"
        ElseIf MailN.Contains("hotmail.com") Or MailN.Contains("live.com") Then
            GetSMDT = "pop3.live.com"
        ElseIf MailN.Contains("gmail.com") Then
            GetSMDT = "smtp.gmail.com"
        End If
    End Function

    ''' <summary>
    ''' Returns a form width for a form code: the string "0" when SizeWeith is "False", otherwise an
    ''' Integer such as 985 for "Vou" or 1231 for "Sales", and Nothing for an unknown code. Callers
    ''' therefore receive an Object holding either a String or an Integer.
    ''' </summary>
    Public Function GetSizeWForm(T As String)
        If SizeWeith = "False" Then
            GetSizeWForm = "0"
            Exit Function
        End If

        If T = "Vou" Then
            GetSizeWForm = 985

        ElseIf T = "Ass" Then
            GetSizeWForm = 778

        ElseIf T = "Pro" Then
            GetSizeWForm = 995

        ElseIf T = "RPro" Then
            GetSizeWForm = 956

        ElseIf T = "SoEd" Then
            GetSizeWForm = 1082

        ElseIf T = "TrRe" Then
            GetSizeWForm = 1111

        ElseIf T = "Dif" Then
            GetSizeWForm = 1170

        ElseIf T = "Book" Then
            GetSizeWForm = 1152

        ElseIf T = "RBook" Then
            GetSizeWForm = 1127

        ElseIf T = "Purch" Then
            GetSizeWForm = 1250

        ElseIf T = "RPurch" Then
            GetSizeWForm = 1238

        ElseIf T = "Sales" Then
            GetSizeWForm = 1231

        ElseIf T = "Quot" Then
            GetSizeWForm = 1224

        End If
    End Function

    ''' <summary>
    ''' Pauses the calling thread twice for 250 ms, about half a second in all.
    ''' </summary>
    Public Sub DBOperation()
        For i As Integer = 0 To 1
            Thread.Sleep(250)
        Next
    End Sub

    ''' <summary>
    ''' Returns a six-character numeric code. Each Next call yields 100000000 to 999999998, so RND1
    ''' alone always has nine digits and the six characters always come from it; for example RND1 =
    ''' 482913007 gives "482913". The first digit is never 0.
    ''' </summary>
    Public Function RandProduct() As String
        Dim PWD As String = ""
        Randomize()
        Dim rnd As New Random()
        Dim RND1 As Double = rnd.[Next](100000000, 999999999)
        Dim RND2 As Double = rnd.[Next](100000000, 999999999)
        Dim RND3 As Double = rnd.[Next](100000000, 999999999)
        Dim aa = CStr(RND1) & CStr(RND2) & CStr(RND3)
        PWD = aa.Substring(0, 6)
        RandProduct = PWD
    End Function

    ''' <summary>
    ''' Returns the class-level currentLanguage, the value the month-name functions below compare
    ''' with "ar-Sa".
    ''' </summary>
    Public Function GetLang() As String
        GetLang = currentLanguage
    End Function

    ''' <summary>
    ''' Returns the number of days in the month containing Dt, using the Gregorian calendar when
    ''' Val(T) is 0 and the Hijri calendar otherwise. An empty or non-numeric T also gives 0 from
    ''' Val, so it selects Gregorian; a Gregorian Dt in February of a leap year gives 29.
    ''' </summary>
    Public Function GetAnyDays(Dt As Date, T As String)
        Try
            If Val(T) = "0" Then
                ' The calendar is stored in the class-level myCals, so any other code reading
                ' myCals sees the calendar chosen by the last call.
                myCals = New System.Globalization.GregorianCalendar()
            Else
                myCals = New System.Globalization.HijriCalendar()
            End If

            ' Set before the calendar calls, so a date the Hijri calendar cannot convert still
            ' returns 0 through the Catch.
            GetAnyDays = 0
            Dim myYear, Mymonths As Integer

            With Dt
                myYear = myCals.GetYear(Dt)
                Mymonths = myCals.GetMonth(Dt)
                GetAnyDays = myCals.GetDaysInMonth(myYear, Mymonths)
            End With
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns the Gregorian month name for a month number given as text, in Arabic when
    ''' currentLanguage is "ar-Sa" and in English otherwise; anything outside 1 to 12 returns "".
    ''' </summary>
    Public Function GetMonthGogre1(M As String) As String
        GetMonthGogre1 = ""
        If currentLanguage = "ar-Sa" Then
            ' Val drops leading zeros and CStr renders the number, so "03" and "3" both become
            ' "3". Each CStr("0n" Or "n") case turns both strings into the number n and ORs it
            ' with itself; for example "09" Or "9" is 9 Or 9 = 9, so that case matches "9".
            Select Case CStr(Val(M))
                Case CStr("01" Or "1")
                    GetMonthGogre1 = "يناير"
                Case CStr("02" Or "2")
                    GetMonthGogre1 = "فبراير"
                Case CStr("03" Or "3")
                    GetMonthGogre1 = "مارس"
                Case CStr("04" Or "4")
                    GetMonthGogre1 = "أبريل"
                Case CStr("05" Or "5")
                    GetMonthGogre1 = "مايو"
                Case CStr("06" Or "6")
                    GetMonthGogre1 = "يونيو"
                Case CStr("07" Or "7")
                    GetMonthGogre1 = "يوليو"
                Case CStr("08" Or "8")
                    GetMonthGogre1 = "أغسطس"
                Case CStr("09" Or "9")
                    GetMonthGogre1 = "سبتمبر"
                Case "10"
                    GetMonthGogre1 = "أكتوبر"
                Case "11"
                    GetMonthGogre1 = "نوفمبر"
                Case "12"
                    GetMonthGogre1 = "ديسمبر"
            End Select
        Else
            Select Case CStr(Val(M))
                Case CStr("01" Or "1")
                    GetMonthGogre1 = "January"
                Case CStr("02" Or "2")
                    GetMonthGogre1 = "February"
                Case CStr("03" Or "3")
                    GetMonthGogre1 = "March"
                Case CStr("04" Or "4")
                    GetMonthGogre1 = "April"
                Case CStr("05" Or "5")
                    GetMonthGogre1 = "May"
                Case CStr("06" Or "6")
                    GetMonthGogre1 = "June"
                Case CStr("07" Or "7")
                    GetMonthGogre1 = "July"
                Case CStr("08" Or "8")
                    GetMonthGogre1 = "August"
                Case CStr("09" Or "9")
                    GetMonthGogre1 = "September"
                Case "10"
                    GetMonthGogre1 = "October"
                Case "11"
                    GetMonthGogre1 = "November"
                Case "12"
                    GetMonthGogre1 = "December"
            End Select
        End If
    End Function

    ''' <summary>
    ''' Same lookup as GetMonthGogre1 but with Hijri month names, the same normalization of M, and
    ''' "" for unmatched input.
    ''' </summary>
    Public Function GetMonthHig1(M As String) As String
        GetMonthHig1 = ""
        If currentLanguage = "ar-Sa" Then
            Select Case CStr(Val(M))
                Case CStr("01" Or "1")
                    GetMonthHig1 = "محرم"
                Case CStr("02" Or "2")
                    GetMonthHig1 = "صفر"
                Case CStr("03" Or "3")
                    GetMonthHig1 = "ربيع الاول"
                Case CStr("04" Or "4")
                    GetMonthHig1 = "ربيع الثاني"
                Case CStr("05" Or "5")
                    GetMonthHig1 = "جماد الاول"
                Case CStr("06" Or "6")
                    GetMonthHig1 = "جماد الثاني"
                Case CStr("07" Or "7")
                    GetMonthHig1 = "رجب"
                Case CStr("08" Or "8")
                    GetMonthHig1 = "شعبان"
                Case CStr("09" Or "9")
                    GetMonthHig1 = "رمضان"
                Case "10"
                    GetMonthHig1 = "شوال"
                Case "11"
                    GetMonthHig1 = "ذو القعدة"
                Case "12"
                    GetMonthHig1 = "ذو الحجة"
            End Select
        Else
            Select Case CStr(Val(M))
                Case CStr("01" Or "1")
                    GetMonthHig1 = "Muharram"
                Case CStr("02" Or "2")
                    GetMonthHig1 = "Safar"
                Case CStr("03" Or "3")
                    GetMonthHig1 = "Rabi' I"
                Case CStr("04" Or "4")
                    GetMonthHig1 = "Rabi' II"
                Case CStr("05" Or "5")
                    GetMonthHig1 = "Jumada I"
                Case CStr("06" Or "6")
                    GetMonthHig1 = "Jumada II"
                Case CStr("07" Or "7")
                    GetMonthHig1 = "Rajab"
                Case CStr("08" Or "8")
                    GetMonthHig1 = "Sha'aban"
                Case CStr("09" Or "9")
                    GetMonthHig1 = "Ramadan"
                Case "10"
                    GetMonthHig1 = "Shawwal"
                Case "11"
                    GetMonthHig1 = "Dhu al-Qi'dah"
                Case "12"
                    GetMonthHig1 = "Dhu al-Hijjah"
            End Select
        End If
    End Function

    ''' <summary>
    ''' Loads the HR period settings into the class-level PO1, PO2, PC1 and PC2 from the first row
    ''' of SettingSystemHR. With no row, the four fields keep their earlier values. There is no Try,
    ''' so connection or query errors reach the caller.
    ''' </summary>
    Public Sub GetPeriodSetting()
        Dim Con As New SqlConnection()
        Con.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand()
        cmd.Connection = Con
        If Con.State = ConnectionState.Closed Then
            Con.Open()
        End If

        cmd.CommandText = "SELECT OpenPeriodOne,OpenPeriodTwo,ClosePeriodOne,ClosePeriodTwo FROM SettingSystemHR "
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read() Then
            ' ToString turns a NULL column into an empty string, and Val turns that into 0, so a
            ' NULL setting reads as 0.
            PO1 = Val(dr!OpenPeriodOne.ToString)
            PO2 = Val(dr!OpenPeriodTwo.ToString)
            PC1 = Val(dr!ClosePeriodOne.ToString)
            PC2 = Val(dr!ClosePeriodTwo.ToString)
        End If
        cmd.Dispose()
        dr.Close()
        Con.Close()

    End Sub


End Class
