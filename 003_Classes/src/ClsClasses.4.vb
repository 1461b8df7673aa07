' Turns dates and month numbers into month and weekday names, and binds a combo box to rows read
' from SQL Server. The name helpers use Arabic text when the shared currentLanguage setting equals
' "ar-Sa" and English otherwise. Each name helper starts from an empty string, picks one name
' through a Select Case, and returns that empty string when no case matches. The combo helper
' reads through the shared SqlConstring connection string and relies on late binding, which Option
' Strict Off permits, so any object that has DataSource, DisplayMember and ValueMember can be
' passed.
Option Strict Off
Option Explicit On

Imports Newtonsoft.Json

Imports System.Management
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates
Imports Google.Apis.Drive.v3
Imports System.Web.Script.Serialization
Imports System.Web
Imports ZatcaIntegrationSDK
Imports System.Management.Instrumentation
Imports System.Data.OleDb
Imports MessagingToolkit.QRCode.Codec

Partial Public Class ClsClasses


    ''' <summary>
    ''' Returns the Gregorian month name for MyDate. Month is always between 1 and 12, so one case
    ''' always matches and the empty default is never returned here.
    ''' </summary>
    Function GetMonthGogre(ByVal MyDate As Date) As String
        Dim MYMON As String
        MYMON = ""

        If currentLanguage = "ar-Sa" Then

            Select Case MyDate.Month
                ' With Option Strict Off, a label such as "03" Or "3" converts both strings to
                ' numbers and combines them bitwise, giving 3. That number is compared with the
                ' integer Month. "10" to "12" convert directly, so each case matches exactly one
                ' month.
                Case "01" Or "1"
                    MYMON = "يناير"
                Case "02" Or "2"
                    MYMON = "فبراير"
                Case "03" Or "3"
                    MYMON = "مارس"
                Case "04" Or "4"
                    MYMON = "أبريل"
                Case "05" Or "5"
                    MYMON = "مايو"
                Case "06" Or "6"
                    MYMON = "يونيو"
                Case "07" Or "7"
                    MYMON = "يوليو"
                Case "08" Or "8"
                    MYMON = "أغسطس"
                Case "09" Or "9"
                    MYMON = "سبتمبر"
                Case "10"
                    MYMON = "أكتوبر"
                Case "11"
                    MYMON = "نوفمبر"
                Case "12"
                    MYMON = "ديسمبر"
            End Select

        Else
            ' The English branch uses the same numeric case values, so both languages cover all
            ' twelve months.
            Select Case MyDate.Month
                Case "01" Or "1"
                    MYMON = "January"
                Case "02" Or "2"
                    MYMON = "February"
                Case "03" Or "3"
                    MYMON = "March"
                Case "04" Or "4"
                    MYMON = "April"
                Case "05" Or "5"
                    MYMON = "May"
                Case "06" Or "6"
                    MYMON = "June"
                Case "07" Or "7"
                    MYMON = "July"
                Case "08" Or "8"
                    MYMON = "August"
                Case "09" Or "9"
                    MYMON = "September"
                Case "10"
                    MYMON = "October"
                Case "11"
                    MYMON = "November"
                Case "12"
                    MYMON = "December"
            End Select

        End If


        Return MYMON

    End Function
    ''' <summary>
    ''' The Hijri name is chosen only by the number that MyDate.Month reports, and no calendar
    ''' conversion happens in this method. A Date whose Month is 9 therefore yields "Ramadan" in
    ''' English.
    ''' </summary>
    Function GetMonthHig(ByVal MyDate As Date) As String
        Dim MYMON As String
        MYMON = ""

        If currentLanguage = "ar-Sa" Then
            Select Case MyDate.Month
                Case "01" Or "1"
                    MYMON = "محرم"
                Case "02" Or "2"
                    MYMON = "صفر"
                Case "03" Or "3"
                    MYMON = "ربيع الاول"
                Case "04" Or "4"
                    MYMON = "ربيع الثاني"
                Case "05" Or "5"
                    MYMON = "جماد الاول"
                Case "06" Or "6"
                    MYMON = "جماد الثاني"
                Case "07" Or "7"
                    MYMON = "رجب"
                Case "08" Or "8"
                    MYMON = "شعبان"
                Case "09" Or "9"
                    MYMON = "رمضان"
                Case "10"
                    MYMON = "شوال"
                Case "11"
                    MYMON = "ذو القعدة"
                Case "12"
                    MYMON = "ذو الحجة"
            End Select

        Else
            ' Same numeric labels as the Arabic branch, so a given month number gives the same
            ' position in either language.
            Select Case MyDate.Month
                Case "01" Or "1"
                    MYMON = "Muharram"
                Case "02" Or "2"
                    MYMON = "Safar"
                Case "03" Or "3"
                    MYMON = "Rabi' I"
                Case "04" Or "4"
                    MYMON = "Rabi' II"
                Case "05" Or "5"
                    MYMON = "Jumada I"
                Case "06" Or "6"
                    MYMON = "Jumada II"
                Case "07" Or "7"
                    MYMON = "Rajab"
                Case "08" Or "8"
                    MYMON = "Sha'aban"
                Case "09" Or "9"
                    MYMON = "Ramadan"
                Case "10"
                    MYMON = "Shawwal"
                Case "11"
                    MYMON = "Dhu al-Qi'dah"
                Case "12"
                    MYMON = "Dhu al-Hijjah"
            End Select

        End If


        Return MYMON

    End Function
    ''' <summary>
    ''' Maps the DayOfWeek enum to a weekday name, and all seven values are handled, so any Date
    ''' gets a name. The English names are upper case, such as "FRIDAY", unlike the title-case month
    ''' names, which matters to callers that compare or display them.
    ''' </summary>
    Function GetDayName(ByVal MyDate As Date) As String
        Dim MyDate2 As String
        MyDate2 = ""

        If currentLanguage = "ar-Sa" Then

            Select Case MyDate.DayOfWeek
                Case DayOfWeek.Saturday
                    MyDate2 = "السبت"
                Case DayOfWeek.Sunday
                    MyDate2 = "الأحد"
                Case DayOfWeek.Monday
                    MyDate2 = "الاثنين"
                Case DayOfWeek.Tuesday
                    MyDate2 = "الثلاثاء"
                Case DayOfWeek.Wednesday
                    MyDate2 = "الأربعاء"
                Case DayOfWeek.Thursday
                    MyDate2 = "الخميس"
                Case DayOfWeek.Friday
                    MyDate2 = "الجمعة"
            End Select

        Else
            Select Case MyDate.DayOfWeek
                Case DayOfWeek.Saturday
                    MyDate2 = "SATURDAY"
                Case DayOfWeek.Sunday
                    MyDate2 = "SUNDAY"
                Case DayOfWeek.Monday
                    MyDate2 = "MONDAY"
                Case DayOfWeek.Tuesday
                    MyDate2 = "TUESDAY"
                Case DayOfWeek.Wednesday
                    MyDate2 = "WEDNESDAY"
                Case DayOfWeek.Thursday
                    MyDate2 = "THURSDAY"
                Case DayOfWeek.Friday
                    MyDate2 = "FRIDAY"
            End Select

        End If


        Return MyDate2

    End Function
    ''' <summary>
    ''' Loads the distinct pairs of FIELD and FIELD1 from TABLE, ordered by the table's ID column,
    ''' and binds them to COMBO, showing FIELD and using FIELD1 as the value. TABLE and both field
    ''' names go straight into the SQL text, so they must be real table and column names.
    ''' </summary>
    Public Sub FILLCOMBOBOXORDER4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object)
        ' Any failure, in the query or in the binding, is caught and ignored. The caller gets no
        ' signal, and the combo is left with whatever the steps before the failure set.
        Try
            Dim DS As New DataSet
            Dim SQLSTR As String
            ' For TABLE "Items", FIELD "Name" and FIELD1 "Code", the text becomes SELECT DISTINCT
            ' Name,Code FROM Items Order By ID.
            SQLSTR = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " Order By ID"
            ' The adapter is built from the connection string, so Fill opens and closes its own
            ' connection and nothing stays open after this method.
            Dim WDA As New SqlClient.SqlDataAdapter(SQLSTR, SqlConstring)
            WDA.Fill(DS, "TBL")
            ' COMBO is typed Object, so these three assignments are resolved at run time. An
            ' object lacking one of the properties raises an error here, which the Catch absorbs.
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            WDA.Dispose()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Takes the month as text and matches it against comma-separated string labels, so both "3"
    ''' and "03" give "Rabi' I". Text such as "003", "3 " or "13" matches no case and returns an
    ''' empty string.
    ''' </summary>
    Function GetMonthHG(ByVal M As String) As String
        Dim MYMON As String
        MYMON = ""

        If currentLanguage = "ar-Sa" Then
            Select Case M
                Case "01", "1"
                    MYMON = "محرم"
                Case "02", "2"
                    MYMON = "صفر"
                Case "03", "3"
                    MYMON = "ربيع الاول"
                Case "04", "4"
                    MYMON = "ربيع الثاني"
                Case "05", "5"
                    MYMON = "جماد الاول"
                Case "06", "6"
                    MYMON = "جماد الثاني"
                Case "07", "7"
                    MYMON = "رجب"
                Case "08", "8"
                    MYMON = "شعبان"
                Case "09", "9"
                    MYMON = "رمضان"
                Case "10"
                    MYMON = "شوال"
                Case "11"
                    MYMON = "ذو القعدة"
                Case "12"
                    MYMON = "ذو الحجة"
            End Select

        Else
            ' The English labels mirror the Arabic ones, so the accepted inputs are the same
            ' whatever the language.
            Select Case M
                Case "01", "1"
                    MYMON = "Muharram"
                Case "02", "2"
                    MYMON = "Safar"
                Case "03", "3"
                    MYMON = "Rabi' I"
                Case "04", "4"
                    MYMON = "Rabi' II"
                Case "05", "5"
                    MYMON = "Jumada I"
                Case "06", "6"
                    MYMON = "Jumada II"
                Case "07", "7"
                    MYMON = "Rajab"
                Case "08", "8"
                    MYMON = "Sha'aban"
                Case "09", "9"
                    MYMON = "Ramadan"
                Case "10"
                    MYMON = "Shawwal"
                Case "11"
                    MYMON = "Dhu al-Qi'dah"
                Case "12"
                    MYMON = "Dhu al-Hijjah"
            End Select

        End If


        Return MYMON

    End Function
    ''' <summary>
    ''' String counterpart of GetMonthGogre with the same names. For example, M = "7" or "07" gives
    ''' "July", or the Arabic name when the language is "ar-Sa".
    ''' </summary>
    Function GetMonthGR(ByVal M As String) As String
        Dim MYMON As String
        MYMON = ""

        If currentLanguage = "ar-Sa" Then

            Select Case M
                Case "01", "1"
                    MYMON = "يناير"
                Case "02", "2"
                    MYMON = "فبراير"
                Case "03", "3"
                    MYMON = "مارس"
                Case "04", "4"
                    MYMON = "أبريل"
                Case "05", "5"
                    MYMON = "مايو"
                Case "06", "6"
                    MYMON = "يونيو"
                Case "07", "7"
                    MYMON = "يوليو"
                Case "08", "8"
                    MYMON = "أغسطس"
                Case "09", "9"
                    MYMON = "سبتمبر"
                Case "10"
                    MYMON = "أكتوبر"
                Case "11"
                    MYMON = "نوفمبر"
                Case "12"
                    MYMON = "ديسمبر"
            End Select

        Else
            Select Case M
                Case "01", "1"
                    MYMON = "January"
                Case "02", "2"
                    MYMON = "February"
                Case "03", "3"
                    MYMON = "March"
                Case "04", "4"
                    MYMON = "April"
                Case "05", "5"
                    MYMON = "May"
                Case "06", "6"
                    MYMON = "June"
                Case "07", "7"
                    MYMON = "July"
                Case "08", "8"
                    MYMON = "August"
                Case "09", "9"
                    MYMON = "September"
                Case "10"
                    MYMON = "October"
                Case "11"
                    MYMON = "November"
                Case "12"
                    MYMON = "December"
            End Select

        End If


        ' An unrecognised M gives an empty string rather than an exception, so an empty result is
        ' the only sign of bad input.
        Return MYMON

    End Function

End Class
