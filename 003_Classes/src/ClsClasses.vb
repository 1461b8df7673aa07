' Collects general helpers for a business application: a serial-port customer display writer,
' keyboard-layout switching, invoice and voucher approval updates that store a QR image and log a
' transfer entry, date-span and leave-balance arithmetic for employees, holiday checks, and HTTP
' GET calls to a remote web API. Database work either opens its own SqlConnection from the shared
' SqlConstring and runs parameterized commands, or passes concatenated SQL to MaxAccount.
' GetLeaveNo relies on GetAnyDataAll for the length of service, and both approval updates rely on
' CreateQrCode for the stored image. Many methods wrap their work in Try with an empty Catch, so
' failures show up only as Nothing or a default string, while CreateQrCode, GetAnyDataAll and the
' three web calls let exceptions reach the caller.
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports Google.Apis.Gmail.v1.Data
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports System.Text
Imports System.Globalization
Imports System.Net.Mail
Imports System.Net
Imports System.IO.Ports
Imports Google
Imports System.Web
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services
Imports System.Threading
Imports Google.Apis.Upload
Imports System.Web.UI.WebControls
Imports Newtonsoft.Json
Imports MessagingToolkit.QRCode.Codec
Partial Public Class ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsSms As New ClsSMS
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder

    Dim TbAtt As New DataTable
    Dim AdAtt As SqlDataAdapter
    Dim cmdAtt As SqlCommandBuilder
    Dim myCals As System.Globalization.Calendar
    Dim DataBasePath = "SOFTWARE\Braterix\Common"
    Public SizeWeith As String = "0"
    Dim WEBAPI As String = "http://activation.example/api/"

    ''' <summary>
    ''' Windows wininet P/Invoke; the connection name is marshalled as a by-ref VB string so the API
    ''' can write into it, with dwNameLen giving the buffer capacity.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("wininet.dll", EntryPoint:="InternetGetConnectedStateEx", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
    Private Shared Function InternetGetConnectedStateEx(ByRef lpdwFlags As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.VBByRefStr)> ByRef lpszConnectionName As String, ByVal dwNameLen As Integer, ByVal dwReserved As Integer) As Boolean
    End Function


    ''' <summary>
    ''' Sends one value to a serial customer display, either as raw bytes (TypeD "1") or as text
    ''' lines. It has no Return, so callers always receive Nothing, and any serial error is
    ''' swallowed.
    ''' </summary>
    Public Function SendCommDisplayLED(ByVal StartMess As String, ByVal TypeD As String, ByVal TypeShow As String, ByVal Amount As String, ByVal PortName As String, ByVal BaudRate As String, ByVal DataBits As String, ByVal StopBits As String, ByVal ParitySelected As String)
        Try
            Dim p As New SerialPort()
            p.PortName = PortName
            ' Settings arrive as strings and go through CInt; Parity and StopBits take the integer
            ' as the enum value, so "0" parity is None and "1" stop bits is One.
            p.BaudRate = CInt(BaudRate)
            p.DataBits = CInt(DataBits)
            p.StopBits = CInt(StopBits)
            p.Parity = CInt(ParitySelected)

            If p.IsOpen Then
            Else
                p.Open()
            End If

            If TypeD = "1" Then
                ' This single byte is written first in both branches, before any mode command or
                ' text.
                Dim b As Byte() = {12}
                p.Write(b, 0, 1)
                ' TypeShow selects one of three six-byte sequences that differ only in their third
                ' byte.
                If TypeShow = "P" Then
                    b = {&H1B, &H73, &H31, &H1B, &H51, &H41}
                Else
                    If TypeShow = "T" Then
                        b = {&H1B, &H73, &H32, &H1B, &H51, &H41}
                    Else
                        If TypeShow = "N" Then
                            b = {&H1B, &H73, &H30, &H1B, &H51, &H41}
                        End If
                    End If
                End If
                p.Write(b, 0, 6)
                ' Gives the device half a second after the command before the amount follows.
                System.Threading.Thread.Sleep(500)
                Dim ls As New List(Of Byte)
                Dim AmInOded As String
                ' Amount is rounded to two places and turned into text, e.g. "12.345" becomes
                ' "12.35", which with a dot separator yields bytes 49,50,46,51,53 and then 13.
                AmInOded = CStr(Math.Round(Val(Amount), 2))
                For i As Int16 = 0 To Len(AmInOded) - 1
                    Dim qas As String
                    qas = Asc(AmInOded.Substring(i, 1))
                    ls.Add(CByte(qas))
                Next
                ls.Add(CByte(13))
                b = ls.ToArray
                ' The count is the number of characters plus the trailing 13, matching the list
                ' built above.
                p.Write(b, 0, Len(AmInOded) + 1)
            Else
                Dim b As Byte() = {12}
                p.Write(b, 0, 1)
                System.Threading.Thread.Sleep(500)
                ' Text mode writes a labelled line for price or total; for "N" it writes StartMess
                ' and ignores Amount.
                If TypeShow = "P" Then
                    p.WriteLine("Price =" & CStr(Amount))
                Else
                    If TypeShow = "T" Then
                        p.WriteLine("Total =" & CStr(Amount))
                    Else
                        If TypeShow = "N" Then
                            p.WriteLine(StartMess)
                        End If

                    End If
                End If
            End If
            ' Close and Dispose run only on the success path; the empty Catch below skips them.
            p.Close()
            p.Dispose()
            p = Nothing
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' culName is compared with the upper-cased two-letter ISO code, so it must itself be upper
    ''' case, e.g. "AR" or "EN"; the first installed match wins, and no match leaves the current
    ''' layout unchanged.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        Try
            For Each lang As InputLanguage In InputLanguage.InstalledInputLanguages
                If lang.Culture.TwoLetterISOLanguageName.ToUpper() = culName Then
                    InputLanguage.CurrentInputLanguage = lang
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns whatever ClsEncr_Descr.Decrypt produces for the stored value, unchanged.
    ''' </summary>
    Function GetDBPassword(ByVal Pass As String) As Object
        Return ClsEncr_Descr.Decrypt(Pass)
    End Function

    ''' <summary>
    ''' Counts offer records (FrmValue 21) of the current branch and financial period whose active
    ''' window contains the present moment; on any error it returns the string "0".
    ''' </summary>
    Function GetOfferSales() As Object
        Try
            ' The current time is formatted as yyyy/MM/dd HH:mm so it lines up with each start and
            ' end built by joining a date column and a time column with a space.
            Return MaxAccount("Select Count(*) from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=21 and '" & Format(Now, "yyyy/MM/dd HH:mm") & "' BETWEEN DateGr +' '+ TimeIN AND DateEnd +' '+ TimeDelivery")
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Uses TryParse with the current culture, so it accepts any date text that culture can read
    ''' and ignores the calendar in the method name.
    ''' </summary>
    Public Function IsValidGregorianDate(ByVal dateStr As String) As Boolean
        Dim parsedDate As DateTime
        Return DateTime.TryParse(dateStr, parsedDate)
    End Function
    ''' <summary>
    ''' The string round trip yields a Guid equal to the new one; it is returned boxed as Object.
    ''' </summary>
    Public Function CreateUUID() As Object

        ' Generate the content UUID.
        Dim uuid As System.Guid = System.Guid.NewGuid()

        Dim uuidString As String = uuid.ToString()
        Dim uuidByte As New System.Guid(uuidString)
        Return uuidByte
    End Function
    ''' <summary>
    ''' Records an invoice's clearance outcome on AllInvoices, matched by InvCode, Frm and BraID,
    ''' and on success logs a transfer entry under InvID; errors are swallowed, so callers cannot
    ''' tell whether a row changed.
    ''' </summary>
    Public Sub UpdateApprovalInvoice(ByVal BraID As String, ByVal InvID As String, ByVal InvCode As String, ByVal Frm As String, ByVal InvQrCode As String, ByVal NoteClear As String, ByVal ClearanceStatus As String, ByVal UUID As System.Guid, ByVal InvHashXml As String, ByVal Invoicexml As String, ByVal ClearanceDate As String, ByVal ErrorWaringNo As String)
        Try
            ' The PNG is built before any connection opens; if encoding throws, nothing is
            ' updated.
            Dim qt As Byte() = CreateQrCode(InvQrCode, "InvoiceXml")
            Dim I As Integer
            Dim Con1 As New SqlConnection
            Con1.ConnectionString = SqlConstring
            If Con1.State = ConnectionState.Closed Then Con1.Open()
            Dim cmd1 As New SqlCommand
            cmd1.Connection = Con1
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.Clear()
            ' Only the exact string "True" also stores the InvQrCode text; both branches set
            ' UploadGAZT and store the QR image.
            If ClearanceStatus = "True" Then
                cmd1.CommandText = "Update AllInvoices set UploadGAZT='True',ClearanceStatus=@ClearanceStatus,NotesGAZT=@NotesGAZT,UUID=@UUID,InvHashXml=@InvHashXml,Invoicexml=@Invoicexml,InvQrCode=@InvQrCode,QrCode=@QrCode,ClearanceDate=@ClearanceDate,TypeErrorWarinig=@TypeErrorWarinig Where InvoiceCode=@InvoiceCode and FrmValue=@FrmValue And BranchID=@BranchID"
                cmd1.Parameters.AddWithValue("QrCode", qt)
                cmd1.Parameters.AddWithValue("ClearanceStatus", ClearanceStatus)
                cmd1.Parameters.AddWithValue("NotesGAZT", NoteClear)
                cmd1.Parameters.AddWithValue("UUID", UUID)
                cmd1.Parameters.AddWithValue("InvHashXml", InvHashXml)
                cmd1.Parameters.AddWithValue("Invoicexml", Invoicexml)
                cmd1.Parameters.AddWithValue("TypeErrorWarinig", ErrorWaringNo)
                cmd1.Parameters.AddWithValue("InvQrCode", InvQrCode)
                cmd1.Parameters.AddWithValue("ClearanceDate", ClearanceDate)
                ' Null keys become empty strings so each parameter always carries a value; an
                ' empty key then matches no row.
                cmd1.Parameters.AddWithValue("InvoiceCode", If(InvCode, ""))
                cmd1.Parameters.AddWithValue("FrmValue", If(Frm, ""))
                cmd1.Parameters.AddWithValue("BranchID", If(BraID, ""))
            Else
                cmd1.CommandText = "Update AllInvoices set UploadGAZT='True',ClearanceStatus=@ClearanceStatus,NotesGAZT=@NotesGAZT,UUID=@UUID,QrCode=@QrCode,TypeErrorWarinig=@TypeErrorWarinig,InvHashXml=@InvHashXml,Invoicexml=@Invoicexml,ClearanceDate=@ClearanceDate Where InvoiceCode=@InvoiceCode and FrmValue=@FrmValue And BranchID=@BranchID"
                cmd1.Parameters.AddWithValue("QrCode", qt)
                cmd1.Parameters.AddWithValue("ClearanceStatus", ClearanceStatus)
                cmd1.Parameters.AddWithValue("NotesGAZT", NoteClear)
                cmd1.Parameters.AddWithValue("UUID", UUID)
                cmd1.Parameters.AddWithValue("InvHashXml", InvHashXml)
                cmd1.Parameters.AddWithValue("Invoicexml", Invoicexml)
                cmd1.Parameters.AddWithValue("TypeErrorWarinig", ErrorWaringNo)
                cmd1.Parameters.AddWithValue("ClearanceDate", ClearanceDate)
                cmd1.Parameters.AddWithValue("InvoiceCode", If(InvCode, ""))
                cmd1.Parameters.AddWithValue("FrmValue", If(Frm, ""))
                cmd1.Parameters.AddWithValue("BranchID", If(BraID, ""))
            End If

            I = cmd1.ExecuteNonQuery()
            ' The Arabic log entry is written only when a row changed, with form 9 or 10; any
            ' other Frm is updated but not logged.
            If I > 0 Then
                If Frm = "9" Then
                    SaveAllTransfer("أرسال فاتورة مبيعات للهيئة", 234, 9, InvID, BraID)
                ElseIf Frm = "10" Then
                    SaveAllTransfer("أرسال فاتورة مرتجع مبيعات للهيئة", 234, 10, InvID, BraID)
                End If

            End If
            cmd1.Dispose()
            Con1.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Voucher counterpart of UpdateApprovalInvoice: InvCode matches VoucherID, FrmValueVoucher is
    ''' fixed at 2, and Frm is not used.
    ''' </summary>
    Public Sub UpdateApprovalVouchers(ByVal BraID As String, ByVal InvID As String, ByVal InvCode As String, ByVal Frm As String, ByVal InvQrCode As String, ByVal NoteClear As String, ByVal ClearanceStatus As String, ByVal UUID As System.Guid, ByVal InvHashXml As String, ByVal Invoicexml As String, ByVal ClearanceDate As String, ByVal ErrorWaringNo As String)
        Try
            Dim qt As Byte() = CreateQrCode(InvQrCode, "InvoiceXml")
            Dim I As Integer
            Dim Con1 As New SqlConnection
            Con1.ConnectionString = SqlConstring
            If Con1.State = ConnectionState.Closed Then Con1.Open()
            Dim cmd1 As New SqlCommand
            cmd1.Connection = Con1
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.Clear()
            If ClearanceStatus = "True" Then
                cmd1.CommandText = "Update AllVouchers set UploadGAZT='True',ClearanceStatus=@ClearanceStatus,NotesGAZT=@NotesGAZT,UUID=@UUID,InvHashXml=@InvHashXml,Invoicexml=@Invoicexml,InvQrCode=@InvQrCode,QrCode=@QrCode,ClearanceDate=@ClearanceDate,TypeErrorWarinig=@TypeErrorWarinig Where VoucherID=@VoucherID and FrmValueVoucher=2 And BranchID=@BranchID"
                cmd1.Parameters.AddWithValue("QrCode", qt)
                cmd1.Parameters.AddWithValue("ClearanceStatus", ClearanceStatus)
                cmd1.Parameters.AddWithValue("NotesGAZT", NoteClear)
                cmd1.Parameters.AddWithValue("UUID", UUID)
                cmd1.Parameters.AddWithValue("InvHashXml", InvHashXml)
                cmd1.Parameters.AddWithValue("Invoicexml", Invoicexml)
                cmd1.Parameters.AddWithValue("TypeErrorWarinig", ErrorWaringNo)
                cmd1.Parameters.AddWithValue("InvQrCode", InvQrCode)
                cmd1.Parameters.AddWithValue("ClearanceDate", ClearanceDate)
                cmd1.Parameters.AddWithValue("VoucherID", If(InvCode, ""))
                cmd1.Parameters.AddWithValue("BranchID", If(BraID, ""))
            Else
                cmd1.CommandText = "Update AllVouchers set UploadGAZT='True',ClearanceStatus=@ClearanceStatus,NotesGAZT=@NotesGAZT,UUID=@UUID,QrCode=@QrCode,TypeErrorWarinig=@TypeErrorWarinig,InvHashXml=@InvHashXml,Invoicexml=@Invoicexml,ClearanceDate=@ClearanceDate Where VoucherID=@VoucherID and FrmValueVoucher=2 And BranchID=@BranchID"
                cmd1.Parameters.AddWithValue("QrCode", qt)
                cmd1.Parameters.AddWithValue("ClearanceStatus", ClearanceStatus)
                cmd1.Parameters.AddWithValue("NotesGAZT", NoteClear)
                cmd1.Parameters.AddWithValue("UUID", UUID)
                cmd1.Parameters.AddWithValue("InvHashXml", InvHashXml)
                cmd1.Parameters.AddWithValue("Invoicexml", Invoicexml)
                cmd1.Parameters.AddWithValue("TypeErrorWarinig", ErrorWaringNo)
                cmd1.Parameters.AddWithValue("ClearanceDate", ClearanceDate)
                cmd1.Parameters.AddWithValue("VoucherID", If(InvCode, ""))
                cmd1.Parameters.AddWithValue("BranchID", If(BraID, ""))
            End If

            I = cmd1.ExecuteNonQuery()
            If I > 0 Then
                ' Logged with form 11 and only when the update touched at least one row.
                SaveAllTransfer("أرسال إشعار خصم عملاء للهيئة", 234, 11, InvID, BraID)
            End If
            cmd1.Dispose()
            Con1.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Encodes QrSt as UTF-8 bytes into a QR bitmap with low error correction at scale 3, then
    ''' returns it as PNG bytes; encoding errors propagate.
    ''' </summary>
    Public Function CreateQrCode(ByVal QrSt As String, ByVal Typ As String) As Byte()

        Dim enc As New QRCodeEncoder
        Dim bmet As System.Drawing.Bitmap
        enc.QRCodeEncodeMode = MessagingToolkit.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
        enc.QRCodeErrorCorrect = MessagingToolkit.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.L
        enc.QRCodeScale = 3
        enc.QRCodeVersion = 0
        Dim qt As Byte()
        Dim streamR As New MemoryStream
        bmet = enc.Encode(QrSt, System.Text.Encoding.UTF8)
        bmet.Save(streamR, Imaging.ImageFormat.Png)
        qt = streamR.ToArray
        Return qt
    End Function
    ''' <summary>
    ''' Returns the part after the first dash, e.g. "INV-0042-A" gives "0042"; text without a dash
    ''' comes back whole.
    ''' </summary>
    Function GetInvoiceRef(ByVal InvoiceNO As String) As Object
        Dim arr0 As Array
        arr0 = Split(InvoiceNO, "-")
        If arr0.Length > 1 Then
            Return arr0(1)
        Else
            Return arr0(0)
        End If
    End Function
    ''' <summary>
    ''' Splits the span from DF1 to DT1 into whole years, months and leftover days, returning one
    ''' part for T "D", "M" or "Y" and a localized sentence otherwise.
    ''' </summary>
    Function GetAnyDataAll(ByVal DF1 As String, ByVal DT1 As String, ByVal T As String) As Object
        Dim d As Integer = 0
        Dim m As Integer = 0
        Dim y As Integer = 0
        ' Dates are compared as strings, so both must be in a sortable layout such as yyyy/MM/dd.
        If DF1 < DT1 Then
            Dim dd As String
            ' Steps forward a month at a time, counting each step that does not pass DT1; because
            ' each step starts from the last result, a start on the 31st settles on a shorter
            ' month's end and stays there.
            dd = Format(DateAdd("M", 1, DF1), "yyyy/MM/dd")
            While dd <= DT1
                m = m + 1
                dd = Format(DateAdd("M", 1, dd), "yyyy/MM/dd")
            End While
            ' Undoes the final step so dd is the last month boundary not after DT1.
            dd = Format(DateAdd("M", -1, dd), "yyyy/MM/dd")
            If Val(m) >= 12 Then
                ' Example: 2020/01/15 to 2021/03/20 counts 14 months, giving y=1, m=2, and days
                ' from 2021/03/15 to 2021/03/20 give d=5.
                y = Math.Floor(Val(m) / 12)
            Else
                y = 0
            End If
            m = Val(m) - (12 * y)

            If dd = DT1 Then
                d = 0
            Else
                d = DateDiff(DateInterval.Day, CDate(dd), CDate(DT1))
            End If

            If T = "D" Then
                Return d
            ElseIf T = "M" Then
                Return m
            ElseIf T = "Y" Then
                Return y
            Else
                ' Languages other than "ar-Sa" and "en-Us" fall through and return Nothing.
                If currentLanguage = "ar-Sa" Then
                    Return y & " سنوات , " & m & " أشهر , " & d & " أيام "
                ElseIf currentLanguage = "en-Us" Then
                    Return y & " Year(s), " & m & " month(s), " & d & " day(s)"
                End If
            End If
        Else
            ' When DF1 is not before DT1 every part is 0, and the text form returns Nothing.
            If T = "D" Then
                Return d
            ElseIf T = "M" Then
                Return m
            ElseIf T = "Y" Then
                Return y
            End If
        End If
    End Function

    ''' <summary>
    ''' Computes an employee's accrued leave balance as of ToDate from service length and contract
    ''' rates; T "1" adds the opening balance, T "2" also deducts annual-type leave taken, and any
    ''' other T or an error returns Nothing.
    ''' </summary>
    Function GetLeaveNo(ByVal EmpID As String, ByVal ToDate As String, ByVal T As String) As Object

        Try
            ' Quotes are doubled because both values are placed inside SQL string literals.
            EmpID = Replace(EmpID, "'", "''")
            ToDate = Replace(ToDate, "'", "''")

            Dim DayLEave As String = ""
            Dim YearL As String = ""
            Dim DaysInMonth As String = ""

            Dim DayLeaveFY As String = ""
            Dim DayLeaveMonth As String = ""
            Dim DayLeave_YearP As String = ""
            Dim OurDateTo As String = ToDate
            Dim HireDate As String = CStr(MaxAccount("select HireDate from EmployeesDetails where EmployeeCode='" & EmpID & "'"))

            Dim OpenBalance As String = Val(MaxAccount("Select Sum(OpenLeave) from OpenBalanceLeave where EmployeeCode='" & EmpID & "'"))
            Dim DayLeave_Sett As String = Val(MaxAccount("Select sum(DaysLeave) from SettlementEmp where EmployeeCode='" & EmpID & "'"))
            ' Working days of leaves finished and returned by ToDate.
            DayLEave = MaxAccount("Select isnull(SUM(CountDayLeaveWork),0)  from LeaveOrder where EmployeeCode='" & EmpID & "' and LeaveEnd<='" & ToDate & "' and RetLeaveDone='True' and LeaveDone='True'")
            ' Days of finished leaves whose type is flagged as counting against the yearly
            ' entitlement.
            DayLeave_YearP = MaxAccount("Select isnull(SUM(CountDayLeave),0)     from LeaveOrder where EmployeeCode='" & EmpID & "' and LeaveEnd<='" & ToDate & "' and LeaveDone='True' and TypeLeaveID in (select LeaveTypeID from LeaveType where ChLeaveYear='true') ")
            YearL = CStr(Val(MaxAccount("Select isnull(LeaveYears,0) from SettingSystemHR")))
            ' Yearly vacation days from the employee's most recent contract.
            DayLeaveMonth = CStr(Val(MaxAccount("Select isnull(Sum(NoOfVacationDay),0) from Contracts where EmployeeCode='" & EmpID & "' and ContractStart in (select max(ContractStart) from Contracts where  EmployeeCode='" & EmpID & "')")))
            DayLeaveFY = CStr(Val(MaxAccount("Select isnull(LeaveFiveYear,0) from SettingSystemHR")))
            ' Leave and settlement days move the effective end date back, so time on leave does
            ' not earn entitlement.
            If Val(DayLEave) + Val(DayLeave_YearP) + Val(DayLeave_Sett) <> 0 Then
                OurDateTo = Format(DateAdd(DateInterval.Day, -1 * (Val(DayLEave) + Val(DayLeave_YearP) + Val(DayLeave_Sett)), CDate(OurDateTo)), "yyyy/MM/dd")
            End If
            Dim LeaveYear As String = GetAnyDataAll(HireDate, OurDateTo, "Y")
            Dim LeaveMonth As String = GetAnyDataAll(HireDate, OurDateTo, "M")
            Dim LeaveDay As String = GetAnyDataAll(HireDate, OurDateTo, "D")
            ' From five years of service on, the first five years earn the contract rate and later
            ' time earns the LeaveFiveYear rate; months earn a twelfth and days a 360th of that
            ' rate. Example: rates 21 and 30, service 6y 3m 15d give 105+30+7.5+1.25=143.75.
            If LeaveYear.ToString >= 5 Then
                DaysInMonth = 5 * CDbl(DayLeaveMonth)
                DaysInMonth = DaysInMonth + CDbl(((LeaveYear.ToString) - 5) * CDbl(DayLeaveFY))
                DaysInMonth = DaysInMonth + CDbl(CDbl(LeaveMonth.ToString) * CDbl(CDbl(DayLeaveFY) / 12))
                DaysInMonth = DaysInMonth + CDbl(CDbl(LeaveDay.ToString) * CDbl(CDbl(CDbl(DayLeaveFY) / 12) / 30))
            Else
                ' Under five years every part of service is prorated at the contract rate.
                DaysInMonth = (CDbl(LeaveYear.ToString) * CDbl(DayLeaveMonth))
                DaysInMonth = DaysInMonth + CDbl(CDbl(LeaveMonth.ToString) * CDbl(CDbl(DayLeaveMonth) / 12))
                DaysInMonth = DaysInMonth + CDbl(CDbl(LeaveDay.ToString) * CDbl(CDbl(CDbl(DayLeaveMonth) / 12) / 30))
            End If

            If T = "1" Then
                Return Math.Round(Val(DaysInMonth) + Val(OpenBalance), 2)
            ElseIf T = "2" Then
                Return Math.Round(Val(DaysInMonth) + Val(OpenBalance) - Val(DayLeave_YearP), 2)
            End If


        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns "1" when the weekday of DT is an active weekly off day in LeaveDays, otherwise "0";
    ''' the "0" is set first, so it also stands if an error occurs.
    ''' </summary>
    Function GetLeaveWeek(ByVal DT As String) As Object

        Try
            GetLeaveWeek = "0"
            Dim Con1 As New SqlConnection
            Con1.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Con1
            If Con1.State = ConnectionState.Closed Then Con1.Open()
            ' SQL Server's DATEPART(dw) numbers weekdays by the server's DATEFIRST setting, so
            ' DayValue must use the same numbering.
            cmd.CommandText = "Select  count(*)  from LeaveDays where Status='True' and  DayValue=(Select datepart (dw, (@DT)))"
            cmd.Parameters.AddWithValue("DT", If(ConvertDateCalendar(CDate(DT), "Gregorian", "ar-Sa"), ""))
            Dim DR As SqlDataReader = cmd.ExecuteReader
            If DR.Read Then
                If DR(0) = 0 Then
                    GetLeaveWeek = "0"
                Else
                    GetLeaveWeek = "1"
                End If
            End If
            cmd.Dispose()
            DR.Close()
            Con1.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns "1" when DT falls inside a Holidays range, both ends inclusive, otherwise "0",
    ''' including when an error occurs.
    ''' </summary>
    Function GetLeaveYear(ByVal DT As String) As Object

        Try
            GetLeaveYear = "0"
            Dim Con1 As New SqlConnection
            Con1.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Con1
            If Con1.State = ConnectionState.Closed Then Con1.Open()
            cmd.CommandText = "Select  count(*)  from Holidays where StartDate <=@DT and EndDate>=@DT"
            cmd.Parameters.AddWithValue("DT", If(DT, ""))
            Dim DR As SqlDataReader = cmd.ExecuteReader
            If DR.Read Then
                If DR(0) = 0 Then
                    GetLeaveYear = "0"
                Else
                    GetLeaveYear = "1"
                End If
            End If
            cmd.Dispose()
            DR.Close()
            Con1.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Sends a GET to the key-information endpoint with the values appended as query text and
    ''' returns the raw response body; network and HTTP errors reach the caller.
    ''' </summary>
    Function GETAPIINFORMATIONKEY(ByVal InvoiceNo As String, ByVal InVoiceDate As String, ByVal KeyNo As String, CPU As String, MaT As String, TyP As Integer)
        Dim request As System.Net.HttpWebRequest
        request = WebRequest.Create(WEBAPI & "ActivetionSystem/GetInformationKey?InvoiceNo=" & InvoiceNo & "&InvoiceDate=" & InVoiceDate & "&InvoiceKey=" & KeyNo & "&TyP=" & TyP & "&CPU=" & CPU & "&MaT=" & MaT & "")
        Dim objReader As New StreamReader(request.GetResponse().GetResponseStream())
        Dim strResult As String = objReader.ReadToEnd()
        objReader.Close()
        Return strResult
    End Function
    ''' <summary>
    ''' Same GET-and-read pattern, passing company name, type, email, mobile, notes and Ty to the
    ''' email endpoint.
    ''' </summary>
    Function GETAPISYSTEM(ByVal NaCom As String, ByVal TypeCom As String, ByVal Email As String, ByVal Mobile As String, Notes As String, Ty As String)
        Dim request As System.Net.HttpWebRequest
        request = WebRequest.Create(WEBAPI & "Company/GetSendEmails?NaCom=" & NaCom & "&TypeCom=" & TypeCom & "&Email=" & Email & "&Mobile=" & Mobile & "&Notes=" & Notes & "&Ty=" & Ty & "")
        Dim objReader As New StreamReader(request.GetResponse().GetResponseStream())
        Dim strResult As String = objReader.ReadToEnd()
        objReader.Close()
        Return strResult
    End Function

    ''' <summary>
    ''' Requests an activation key for the product, invoice date, invoice number and TyP, returning
    ''' the response body as a string.
    ''' </summary>
    Function GETAPIACTIVATION(ByVal ProductNo As String, ByVal InDate As String, ByVal InNo As String, ByVal TyP As Integer)

        Dim request As System.Net.HttpWebRequest
        request = WebRequest.Create(WEBAPI & "ActivetionSystem/GetActivtionKey?ProductNo=" & ProductNo & "&InDate=" & InDate & "&InNo=" & InNo & "&TyP=" & TyP)
        Dim objReader As New StreamReader(request.GetResponse().GetResponseStream())
        Dim strResult As String = objReader.ReadToEnd()
        objReader.Close()
        Return strResult
    End Function

    ''' <summary>
    ''' These six fields start as "0"; Obj(5) declares six slots, indexes 0 through 5.
    ''' </summary>
    Private PO As String = "0"
    Private PO1 As String = "0"
    Private PO2 As String = "0"
    Private PC As String = "0"
    Private PC1 As String = "0"
    Private PC2 As String = "0"
    Private Obj(5) As Object

End Class
