' Gathers helpers for sending SMS, checking connectivity, formatting dates, storing session
' values, printing and writing to the registry. SMS flows through SendMobile, which loads the
' gateway settings from ClsSms and hands the message to one gateway method chosen by TypeID. Each
' gateway method either returns the raw result code when T is "C" or shows a message box, in some
' cases through ShowResultMshastra. convertToUnicode turns message text into four-digit hex code
' units, and CheckMobileCustomer normalises numbers to a 12-digit form with the 966 prefix. Most
' methods catch every exception and fall through, so a failure usually shows up as Nothing or an
' empty string rather than an error.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Text
Imports Microsoft.Win32

Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports System.Net
Imports System.Web

Partial Public Class ClsClasses

    ''' <summary>
    ''' Maps a gateway result code, held as text, to an Arabic message box; codes 100 to 117 and
    ''' 1013 to 1015 each get their own text. Any other code, including an empty string, falls to
    ''' the same text as code 101. The function never assigns a return value, so it always returns
    ''' Nothing.
    ''' </summary>
    Public Function ShowResult4jawaly(res As String)
        Try
            Select Case res
                Case "100"
                    MessageBox.Show("لقد تم إرسال الرسالة بنجاح", "إرسال الرسائل القصيره")
                Case "101"
                    MessageBox.Show("البيانات المدخلة غير مكتملة", "إرسال الرسائل القصيره")
                Case "102"
                    MessageBox.Show("اسم المستخدم غير صحيح", "إرسال الرسائل القصيره")
                Case "103"
                    MessageBox.Show("كلمة المرور غير صحيحة", "إرسال الرسائل القصيره")
                Case "104"
                    MessageBox.Show("خطاء في قاعدة البيانات", "إرسال الرسائل القصيره")
                Case "105"
                    MessageBox.Show("الرصيد لايكفي", "إرسال الرسائل القصيره")
                Case "106"
                    MessageBox.Show("اسم المرسل غير متاح", "إرسال الرسائل القصيره")
                Case "107"
                    MessageBox.Show("اسم المرسل محجوب", "إرسال الرسائل القصيره")
                Case "108"
                    MessageBox.Show("لا يوجد أرقام صالحة للأرسال", "إرسال الرسائل القصيره")
                Case "109"
                    MessageBox.Show("لايمكن الارسال لأكثر من  8 مقاطع", "إرسال الرسائل القصيره")
                Case "110"
                    MessageBox.Show("خطاء في حفظ نتيجة الارسال", "إرسال الرسائل القصيره")
                Case "111"
                    MessageBox.Show("الارسال مغلق", "إرسال الرسائل القصيره")
                Case "112"
                    MessageBox.Show("الرسالة تحتوي على كلمة محظورة", "إرسال الرسائل القصيره")
                Case "113"
                    MessageBox.Show("الحساب غير مفعل", "إرسال الرسائل القصيره")
                Case "114"
                    MessageBox.Show("الحساب موقوف", "إرسال الرسائل القصيره")
                Case "115"
                    MessageBox.Show("غير مفعل رقم الجوال", "إرسال الرسائل القصيره")
                Case "116"
                    MessageBox.Show("غير مفعل البريد الالكتروني", "إرسال الرسائل القصيره")
                Case "117"
                    MessageBox.Show("الرسالة فارغة ولايمكن إرسالها", "إرسال الرسائل القصيره")
                Case "1013"
                    MessageBox.Show("لم يتم إدخال نص الرسالة", "إرسال الرسائل القصيره")
                Case "1014"
                    MessageBox.Show("رقم المستلم غير مدخل", "إرسال الرسائل القصيره")
                Case "1015"
                    MessageBox.Show("اسم المرسل غير مدخل", "إرسال الرسائل القصيره")
                Case Else
                    MessageBox.Show("البيانات المدخلة غير مكتملة", "إرسال الرسائل القصيره")
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' UnicodeEncoding is little-endian UTF-16, so byts(0) is the low byte and byts(1) the high
    ''' byte of the single code unit. The high byte is formatted without padding and the low byte
    ''' with two digits, which gives three or four hex digits that fourDigits pads. Example: 'A' is
    ''' U+0041, giving bytes 41,00, then "0" &amp; "41" = "041", padded to "0041".
    ''' </summary>
    Private Function convertToUnicode(ByVal ch As Char) As String
        Dim byts() As Byte
        Dim unicodeEncoding As New System.Text.UnicodeEncoding
        byts = unicodeEncoding.GetBytes(Convert.ToString(ch))
        Return fourDigits(byts(1).ToString("X") & byts(0).ToString("X2"))
    End Function
    ''' <summary>
    ''' Left-pads a hex string to four characters. Any length outside 1 to 4 matches no case, so
    ''' String.Empty is returned.
    ''' </summary>
    Private Function fourDigits(ByVal val As String) As String
        Dim stVal As String = String.Empty
        Select Case val.Length
            Case 1
                stVal = "000" & val
            Case 2
                stVal = "00" & val
            Case 3
                stVal = "0" & val
            Case 4
                stVal = val
        End Select
        Return stVal
    End Function
    ''' <summary>
    ''' Concatenates the four-digit code of each character, so "AB" becomes "00410042" and an empty
    ''' string gives "". A Nothing argument throws inside the Try, and the function returns Nothing.
    ''' </summary>
    Public Function convertToUnicode(ByVal val As String) As String
        Try
            Dim stVal As String = String.Empty
            Dim i As Integer = 0
            For i = 0 To val.Length - 1
                stVal = stVal & convertToUnicode(Convert.ToChar(val.Substring(i, 1)))
            Next
            Return stVal
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Normalises a mobile number by length alone, with no check on the digits. Twelve characters
    ''' pass through unchanged. Nine characters get "966" prepended, so "512345678" becomes
    ''' "966512345678". Ten characters drop the first character and take the remaining nine, so
    ''' "0512345678" gives the same result. Any other length, and Nothing, reaches End Function and
    ''' returns Nothing.
    ''' </summary>
    Function CheckMobileCustomer(M As String) As String
        If Len(M) = 12 Then
            Return M
        ElseIf Len(M) = 9 Then
            Return "966" & M
        Else
            If Len(M) = 10 Then
                Return "966" & M.Substring(1, 9)
            End If
        End If
    End Function

    ''' <summary>
    ''' MobileSend is passed in the message position and MobileNo in the numbers position of each
    ''' gateway method. When the settings are disabled, or TypeID is outside "0" to "5", Resalt
    ''' stays "" and that is what comes back. An exception returns Nothing.
    ''' </summary>
    Function SendMobile(ByVal MobileNo As String, MobileSend As String, T As String)
        Try
            ' Settings must be reloaded before StatUs, TypeID and the credentials below are read.
            ClsSms.GetDataSMS()
            Dim Resalt As String = ""
            If ClsSms.StatUs Then
                If ClsSms.TypeID = "0" Then
                    Resalt = SendMessageMobiley(ClsSms.UserName, ClsSms.Password, MobileSend, ClsSms.SenderName, MobileNo, T)
                ElseIf ClsSms.TypeID = "1" Then
                    ' This gateway takes no T argument.
                    Resalt = SendMessageResalty(ClsSms.UserName, ClsSms.Password, MobileSend, ClsSms.SenderName, MobileNo)
                ElseIf ClsSms.TypeID = "2" Then
                    Resalt = GetBalance4Jawaly(ClsSms.UserName, ClsSms.Password, MobileSend, ClsSms.SenderName, MobileNo, T)
                ElseIf ClsSms.TypeID = "3" Then
                    Resalt = GetBalanceMshastra(ClsSms.UserName, ClsSms.Password, MobileSend, ClsSms.SenderName, MobileNo, T)
                ElseIf ClsSms.TypeID = "4" Then
                    Resalt = Send4jawaly(ClsSms.UserName, ClsSms.Password, MobileSend, ClsSms.SenderName, MobileNo, T)
                ElseIf ClsSms.TypeID = "5" Then
                    Resalt = GetBalanceConacet(ClsSms.UserName, ClsSms.Password, MobileSend, ClsSms.SenderName, MobileNo, T)
                End If
            End If
            Return Resalt
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Sends the same text to every comma-separated number as a JSON POST with Basic
    ''' authentication. Example: "111,222" builds two message entries with one number each. The
    ''' number_iso value "SA" and the sender are shared through globals. On a response code of
    ''' "200", a caller passing T = "C" gets "100", the success code ShowResult4jawaly recognises;
    ''' otherwise a success box is shown and Nothing is returned.
    ''' </summary>
    Function Send4jawaly(ByVal App_key As String, App_secret As String, Msg As String, SenderName As String, numbers As String, T As String) As String
        Dim GetRes As New SendData

        Dim phoneNumbers() As String = numbers.Split(","c) ' List of people
        Dim messages As New List(Of messagesms) From {}
        For Each phone As String In phoneNumbers
            messages.Add(New messagesms() With {
          .text = Msg,
          .numbers = {phone}.ToList
        })
        Next

        ' create object => messages + globals[global_message]
        GetRes.messages = messages
        GetRes.globals = New Globals() With {
            .number_iso = "SA",
              .sender = SenderName
        }

        ' main Request
        Dim url = $"https://api-sms.4jawaly.com/api/v1/account/area/sms/send"
        ' The key and secret are joined with a colon and Base64-encoded from ASCII for the Basic
        ' Authorization header.
        Dim auth_encode = $"{App_key}:{App_secret}"


        Dim req As HttpWebRequest = WebRequest.Create(url)
        req.Method = "POST"
        req.Accept = "application/json"
        req.ContentType = "application/json"
        req.Headers("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(auth_encode))

        ' The request body is built with JavaScriptSerializer, while the reply is parsed with
        ' Newtonsoft below.
        Dim js As New JavaScriptSerializer
        ' create Json
        Dim postData As String = js.Serialize(GetRes)
        Try
            Using streamWriter As New StreamWriter(req.GetRequestStream())
                streamWriter.Write(postData)
            End Using
            ' Now, read the response (the string), and output it.
            Dim httpResponse As HttpWebResponse = req.GetResponse()
            Dim result As String = ""
            If httpResponse.StatusCode = HttpStatusCode.OK Then
                Using streamReader As StreamReader = New StreamReader(httpResponse.GetResponseStream())
                    result = streamReader.ReadToEnd()
                End Using
            End If
            Dim DeRes As _4jawalyRoot = JsonConvert.DeserializeObject(Of _4jawalyRoot)(result)
            If DeRes.code = "200" Then
                If T <> "C" Then
                    MessageBox.Show("لقد تم إرسال الرسالة بنجاح", "إرسال الرسائل القصيره")
                Else
                    Return "100"
                End If
            Else
                ' For a failure code, the server's own message text is shown instead of a mapped
                ' one.
                MessageBox.Show(DeRes.message)

            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Sends through a GET request whose query string is built by plain concatenation of the
    ''' arguments. With T = "C" the trimmed response body is returned for the caller to interpret.
    ''' Otherwise it is shown through ShowResultMshastra and the function returns Nothing, as it
    ''' also does on any exception.
    ''' </summary>
    Function GetBalanceMshastra(ByVal username As String, password As String, msg As String, sender As String, numbers As String, T As String) As String
        Try

            Dim responseReader As StreamReader
            Dim responseFromServer As String = ""

            Dim url As String = "https://mshastra.com/sendurl.aspx?user=" & username & "&pwd=" & password & "&sender=" & sender & "&mobileno=" & numbers & "&msgtext=" & msg & "&priority=High&CountryCode=ALL&ShowError=c"

            Dim request As WebRequest = WebRequest.Create(url)
            Dim response As WebResponse = request.GetResponse()
            responseReader = New StreamReader(response.GetResponseStream)
            responseFromServer = responseReader.ReadToEnd
            If T = "C" Then
                Return responseFromServer.Trim
            Else

                ShowResultMshastra(responseFromServer.Trim)
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Follows the same flow as GetBalanceMshastra against a different host and without the
    ''' ShowError parameter. Its trimmed reply is still decoded with ShowResultMshastra's code
    ''' table.
    ''' </summary>
    Function GetBalanceConacet(ByVal username As String, password As String, msg As String, sender As String, numbers As String, T As String) As String
        Try

            Dim responseReader As StreamReader
            Dim responseFromServer As String = ""

            Dim url As String = "https://sms.connectsaudi.com/sendurl.aspx?user=" & username & "&pwd=" & password & "&sender=" & sender & "&mobileno=" & numbers & "&msgtext=" & msg & "&priority=High&CountryCode=ALL"

            Dim request As WebRequest = WebRequest.Create(url)
            Dim response As WebResponse = request.GetResponse()
            responseReader = New StreamReader(response.GetResponseStream)
            responseFromServer = responseReader.ReadToEnd
            If T = "C" Then
                Return responseFromServer.Trim
            Else

                ShowResultMshastra(responseFromServer.Trim)
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Result codes are compared as exact three-character strings, so "0" or a reply with extra
    ''' text falls to Case Else. Code "010" shows a box with empty text.
    ''' </summary>
    Public Function ShowResultMshastra(res As String)
        Try
            Dim err As String
            Select Case res
                Case "000"
                    err = "لقد تم إرسال الرسالة بنجاح"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "001"
                    err = "رقم جوال المستلم غير صحيح"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "003"
                    err = "الرسالة غير صالحة"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "005"
                    err = "خطاء بالتفويض"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "006"
                    err = "خطاء في DND"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "007"
                    err = "رمز تعريف البلد غير صحيح"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "008"
                    err = "لا يوجد أرقام جوال"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "009"
                    err = "الحساب محظور"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "010"
                    err = ""
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "011"
                    err = "صلاحية الحساب منتهية"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case "012"
                    err = "اسم المرسل أكبر من 13 حرف"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
                Case Else
                    err = "البيانات المدخلة غير مكتملة"
                    MessageBox.Show(err, "إرسال الرسائل القصيره")
            End Select
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The 256-space string serves as the buffer for the connection description, and its length is
    ''' passed as the buffer size. The Boolean result is copied to the return value; if the call
    ''' throws, the function returns the default False.
    ''' </summary>
    Public Function ConnectToInternet() As Boolean
        Dim connDesc As String
        Dim isConn As Boolean
        Dim ConnFlags As Integer
        connDesc = Space(256)
        Try


            isConn = InternetGetConnectedStateEx(ConnFlags, connDesc, connDesc.Length, 0)
            If isConn = True Then
                ConnectToInternet = True
            Else
                ConnectToInternet = False
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' IsAvailable reports whether any network connection is up, not whether the internet itself
    ''' can be reached.
    ''' </summary>
    Function IsInternetConnectionAvailable() As Boolean
        Return My.Computer.Network.IsAvailable
    End Function
    ''' <summary>
    ''' Returns "" for any calendar name other than "Hijri" or "Gregorian", and for any exception.
    ''' One such case is a culture name that CultureInfo rejects, or a calendar the culture does not
    ''' accept as one of its optional calendars.
    ''' </summary>
    Public Function ConvertDateCalendar(ByVal dt As Date, ByVal Calendar As String, ByVal DateLangCulture As String) As String
        'This function will convert any date to the requested calendar
        'Note: Hijri Calendars always apply in Arabic Culture

        Try

            DateLangCulture = DateLangCulture.ToLower()

            ' An English culture would reject a HijriCalendar assignment, so Hijri output is
            ' forced to the ar-sa culture.
            If Calendar = "Hijri" AndAlso DateLangCulture.StartsWith("en-") Then
                DateLangCulture = "ar-sa"
            End If

            Dim dtInfo As System.Globalization.DateTimeFormatInfo = New System.Globalization.CultureInfo(DateLangCulture, False).DateTimeFormat

            Select Case Calendar
                Case "Hijri"
                    dtInfo.Calendar = New System.Globalization.HijriCalendar()
                Case "Gregorian"
                    dtInfo.Calendar = New System.Globalization.GregorianCalendar()
                Case Else
                    Return ""
            End Select

            dtInfo.ShortDatePattern = "yyyy/MM/dd"
            ' The "/" in the custom pattern is the culture's date separator, so the output follows
            ' the chosen culture.
            ConvertDateCalendar = dt.Date.ToString("yyyy/MM/dd", dtInfo)

            Return ConvertDateCalendar

        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Treats the year to decide whether a date is already in the wanted calendar. For "G", a year
    ''' above 1700 is taken as Gregorian and only formatted; for "H", a year below 1700 is taken as
    ''' Hijri and only formatted. Any other calendar code is just formatted. The remaining cases are
    ''' converted below. This method has no Try, so a date outside the Um Al-Qura range throws to
    ''' the caller.
    ''' </summary>
    Public Function GetDate(ByVal MyDate As Date, ByVal MyCalendar As String) As String
        'This Function will handle the Issue of Server has US format
        'But we need our own format (Christian and Hijri)

        'No Need to Calculate anything
        If MyCalendar = "G" Then
            If MyDate.Year > 1700 Then
                GetDate = Format(MyDate, "yyyy/MM/dd")
                Exit Function
            End If
        ElseIf MyCalendar = "H" Then
            If MyDate.Year < 1700 Then
                GetDate = Format(MyDate, "yyyy/MM/dd")
                Exit Function
            End If
        Else
            GetDate = Format(MyDate, "yyyy/MM/dd")
            Exit Function
        End If

        'Calculate other values
        Dim TempDay As Integer = 0
        Dim TempMonth As Integer = 0
        Dim TempYear As Integer = 0

        Dim mDay As String = ""
        Dim mMonth As String = ""
        Dim mYear As String = ""
        Dim mFullDate As String = ""

        ' For "G" the year, month and day are read as an Um Al-Qura date and converted to
        ' Gregorian parts. Example: a "G" request with year 1445 is Hijri by the 1700 test and is
        ' converted here. An exact year 1700 also lands here and throws, because it is past the Um
        ' Al-Qura range.
        If MyCalendar = "G" Then
            Dim Gr As System.Globalization.GregorianCalendar = New System.Globalization.GregorianCalendar()
            Dim MyNewDateH As DateTime
            MyNewDateH = New DateTime(MyDate.Year, MyDate.Month, MyDate.Day, New System.Globalization.UmAlQuraCalendar())

            TempDay = Gr.GetDayOfMonth(MyNewDateH)
            TempMonth = Gr.GetMonth(MyNewDateH)
            TempYear = Gr.GetYear(MyNewDateH)
        Else
            Dim Hj As System.Globalization.UmAlQuraCalendar = New System.Globalization.UmAlQuraCalendar()
            Dim MyNewDateH As DateTime
            MyNewDateH = New DateTime(MyDate.Year, MyDate.Month, MyDate.Day, New System.Globalization.GregorianCalendar())

            TempDay = Hj.GetDayOfMonth(MyNewDateH)
            TempMonth = Hj.GetMonth(MyNewDateH)
            TempYear = Hj.GetYear(MyNewDateH)
        End If

        mDay = TempDay.ToString
        mMonth = TempMonth.ToString
        mYear = TempYear.ToString

        ' Pads the day and month to two digits and the year to four, so day 7 and month 3 give
        ' "07" and "03".
        While Len(mDay) < 2
            mDay = "0" & mDay
        End While

        While Len(mMonth) < 2
            mMonth = "0" & mMonth
        End While

        While Len(mYear) < 4
            mYear = "0" & mYear
        End While

        mFullDate = mYear + "/" + mMonth + "/" + mDay

        Return mFullDate

    End Function
    ''' <summary>
    ''' Copies login and session values into shared ModClasses fields, which other code reads from
    ''' then on. CBool accepts "True", "False" or numeric text such as "1", but throws on other
    ''' text, and this method does not catch it.
    ''' </summary>
    Sub Setvalues(ConStringR As String, UserIDR As String, BranchIDR As String, FinancialIDR As String, FYearR As String, currentLanguageR As String, BGR As String, ENR As String)

        ModClasses.SqlConstring = ConStringR
        ModClasses.UserLoginID = UserIDR
        ModClasses.BranchID = BranchIDR
        ModClasses.FinancialID = FinancialIDR
        ModClasses.FYear = CBool(FYearR)
        ModClasses.currentLanguage = currentLanguageR
        ModClasses.BGINDATE = BGR
        ModClasses.ENDDATE = ENR
    End Sub
#Region "Print Function"

    ''' <summary>
    ''' Returns the numeric paper id of the first paper size whose name matches PaperSizeName
    ''' exactly. The private "kind" field is read by reflection, so the raw number stored on the
    ''' PaperSize is returned. No match returns 0; an exception is logged through WriteDebug and
    ''' also returns the default 0.
    ''' </summary>
    Public Function GetPapersizeID(ByVal PrinterName As String, ByVal PaperSizeName As String) As Integer
        Try

            Dim doc As New System.Drawing.Printing.PrintDocument()
            Dim X As Integer = 0
            Dim Ty As String = ""

            doc.PrinterSettings.PrinterName = PrinterName

            For i As Integer = 0 To doc.PrinterSettings.PaperSizes.Count - 1
                If doc.PrinterSettings.PaperSizes(i).PaperName = PaperSizeName Then
                    Dim t As Integer = CInt(doc.PrinterSettings.PaperSizes(i).GetType().GetField("kind", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(doc.PrinterSettings.PaperSizes(i)))
                    X = t
                    Exit For
                End If
            Next

            Return X
        Catch ex As Exception
            WriteDebug(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Adds one discrete value to the parameter's existing current values before applying them, so
    ''' repeated calls for the same name accumulate values. An unknown paramName throws from Item,
    ''' and nothing here catches it.
    ''' </summary>
    Public Sub SetParameter(ByVal paramDef As ParameterFieldDefinitions, ByVal paramName As String, ByVal paramValue As Object)

        Dim pDef As ParameterFieldDefinition
        Dim currentValues As ParameterValues
        Dim newValue As New ParameterDiscreteValue

        pDef = paramDef.Item(paramName)
        currentValues = pDef.CurrentValues

        newValue.Value = paramValue
        currentValues.Add(newValue)
        pDef.ApplyCurrentValues(currentValues)

    End Sub
    ''' <summary>
    ''' Resolves the hive to its root key, opens SubKeyName for writing and creates it when missing,
    ''' then sets the value. Any exception returns False, such as access being denied or KeyParent
    ''' being left Nothing by a hive value no case matches.
    ''' </summary>
    Public Function WriteToRegistry(ByVal ParentKeyHive As RegistryHive, ByVal SubKeyName As String, ByVal ValueName As String, ByVal Value As Object) As Boolean
        Dim KeyParent As RegistryKey
        Dim RKey As RegistryKey
        Try

            Select Case ParentKeyHive
                Case RegistryHive.ClassesRoot
                    KeyParent = Registry.ClassesRoot
                Case RegistryHive.CurrentConfig
                    KeyParent = Registry.CurrentConfig
                Case RegistryHive.CurrentUser
                    KeyParent = Registry.CurrentUser
                Case RegistryHive.DynData
                    KeyParent = Registry.DynData
                Case RegistryHive.LocalMachine
                    KeyParent = Registry.LocalMachine
                Case RegistryHive.PerformanceData
                    KeyParent = Registry.PerformanceData
                Case RegistryHive.Users
                    KeyParent = Registry.Users
            End Select

            RKey = KeyParent.OpenSubKey(SubKeyName, True)
            If RKey Is Nothing Then
                RKey = KeyParent.CreateSubKey(SubKeyName)
            End If

            RKey.SetValue(ValueName, Value)
            Return True
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region
End Class
