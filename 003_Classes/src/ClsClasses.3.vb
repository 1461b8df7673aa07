' Turns raw attendance punches into per-period check-in and check-out rows, and adds small helpers
' for filling combo boxes, counting printed copies and reading or saving user settings.
' SAVERECORDAFTERSAVE drives the attendance work: for each employee and day it counts the
' scheduled periods and calls GetAttandancePriod. That call loads the period's times into the
' shared Obj array, which SAVERECORDAFTERSAVE then reads to build the punch search window and the
' minute figures it inserts. Because Obj is shared, GetAttandancePriod must run and find a row
' before Obj is read for a period. The database methods work from SqlConstring and discard
' exceptions raised inside their Try blocks, so a failure shows only as a missing result or a run
' that stops early.
Imports MessagingToolkit.QRCode.Codec
Imports System

Imports System.Data.SqlClient

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CompilerServices
Imports Newtonsoft.Json

Imports Google.Apis.Auth.OAuth2

Imports Google.Apis.Drive.v3

Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Services
Imports MimeKit

Imports Google.Apis.Util.Store

Imports Google.Apis.Gmail.v1.Data
Imports Google.Apis.Gmail.v1

Partial Public Class ClsClasses

    ''' <summary>
    ''' Looks up one scheduled period for an employee on the weekday of DateDayIn and copies its
    ''' fields into the shared Obj array, returning FromTime when found and "" otherwise.
    ''' </summary>
    Public Function GetAttandancePriod(ByVal EmpID As String, ByVal PeriodNo As String, ByVal DateDayIn As String)
        Try
            ' The "" default lets callers treat an empty result as "no period", and Obj keeps its
            ' previous contents in that case.
            GetAttandancePriod = ""
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Sqlcon
            If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
            ' DayID is matched against SQL Server's datepart(dw) weekday number, which depends on
            ' the session's DATEFIRST setting.
            cmd.CommandText = "Select FromTime,ToTime,MuLeat,FromTime24,ToTime24 from EmployessPeriod where EmployeeCode=@EmployeeCode and PeriodNo=@PeriodNo and DayID=(Select datepart (dw, (@DateDayIn)))"
            cmd.Parameters.AddWithValue("@EmployeeCode", EmpID)
            cmd.Parameters.AddWithValue("@PeriodNo", PeriodNo)
            cmd.Parameters.AddWithValue("@DateDayIn", DateDayIn)
            Dim dtr As SqlDataReader
            dtr = cmd.ExecuteReader()
            If dtr.Read = True Then
                ' Obj slots: 0 and 1 hold the start and end times as text, 2 the grace minutes, 3
                ' and 4 the numeric start and end hours read by the window logic in
                ' SAVERECORDAFTERSAVE.
                Obj(0) = dtr.Item("FromTime").ToString
                Obj(1) = dtr.Item("ToTime").ToString
                ' Val turns a null or non-numeric column into 0, so a missing grace value means no
                ' grace.
                Obj(2) = Val(dtr.Item("MuLeat").ToString)
                Obj(3) = Val(dtr.Item("FromTime24").ToString)
                Obj(4) = Val(dtr.Item("ToTime24").ToString)
                GetAttandancePriod = Obj(0)
            End If
            cmd.Dispose()
            dtr.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' For every selected employee and every day from FromDate to ToDate, finds the earliest and
    ''' latest punch around each scheduled period and inserts one row per punch, then flags the raw
    ''' punches for that day.
    ''' </summary>
    Public Function SAVERECORDAFTERSAVE(ByVal SqlIn As String, ByVal FromDate As String, ByVal ToDate As String)
        Try
            ' Runs before PO1, PC1, PO2 and PC2 are read below.
            GetPeriodSetting()
            ' The Yes/No answer is used only on the check-out pass, where it decides whether a
            ' lone punch also produces a check-out at the scheduled end.
            Dim TypeTran As String = CStr(MessageBox.Show(GetMsg("ZAttenEmp"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3))
            Dim n As Integer = 0
            Dim TimeReal As String = ""
            Dim TimeRealFixed As String = ""
            Dim PerHourDa3 As DateTime
            Dim PerHourEnd As DateTime
            Dim Date1 As DateTime
            Dim ddd_ As TimeSpan
            Dim ddd_Lat As TimeSpan

            Dim res As Integer

            Dim Attan As Integer = 0
            Dim LatAttan As Integer = 0
            Dim FirstO_ As Integer = 0

            Dim ValFrom As String = ""
            Dim ValTo As String = ""

            Dim DateS As String = FromDate
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Sqlcon
            cmd.CommandType = CommandType.Text

            ' Only employees with at least one raw punch in the range are loaded; SqlIn is
            ' appended after the IN clause, so it must be empty or start with a connector such as
            ' "and".
            AdAtt = New SqlDataAdapter("SELECT   EmployeeCode,DepartmentID    FROM EmployeesDetails  Where EmployeeCode In (Select  EmployeeCode from AttendanceEmployessAutomated where DateInsert>=@FromDate and DateInsert<=@ToDate) " & SqlIn & " Order By  EmployeeCode", SqlConstring)
            AdAtt.SelectCommand.Parameters.AddWithValue("@FromDate", FromDate)
            AdAtt.SelectCommand.Parameters.AddWithValue("@ToDate", ToDate)
            cmdAtt = New SqlCommandBuilder(AdAtt)

            TbAtt.Clear()
            AdAtt.Fill(TbAtt)
            ' Dates are compared as text, which follows date order only while both values use the
            ' yyyy/MM/dd layout.
            While DateS <= ToDate
                For i As Integer = 0 To TbAtt.Rows.Count - 1
                    ' The employee-day is processed only when GetCount5 returns "0" for this
                    ' employee and DateInsert in AttendanceEmployessPeriod.
                    If GetCount5("AttendanceEmployessPeriod", "EmployeeCode", TbAtt.Rows(i).Item("EmployeeCode").ToString, "DateInsert", DateS) = "0" Then
                        cmd.Parameters.Clear()
                        ' The parameters are added in a fixed order because their values are later
                        ' set by position 0 to 12; adding or reordering one shifts every later
                        ' value.
                        cmd.CommandText = "INSERT INTO [dbo].[AttendanceEmployessPeriod] ([FromTime],[ToTime] ,[Hourse] ,[EmployeeCode] ,[PeriodNo] ,[DepartmentID] ,[Notes] ,[DateInsert],[TimeInsert],[TypePeriod],[TypeAtten],[AveLeat],[MuLeat]) VALUES(@FromTime,@ToTime ,@Hourse ,@EmployeeCode ,@PeriodNo ,@DepartmentID ,@Notes ,@DateInsert,@TimeInsert,@TypePeriod,@TypeAtten,@AveLeat,@MuLeat)"
                        cmd.Parameters.Add("@FromTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@ToTime", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@Hourse", SqlDbType.Float).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@PeriodNo", SqlDbType.Int).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@DepartmentID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@DateInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@TypePeriod", SqlDbType.Int).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@TypeAtten", SqlDbType.Int).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@AveLeat", SqlDbType.Float).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@MuLeat", SqlDbType.Int).Direction = ParameterDirection.Input
                        ' n is the number of period rows defined for this employee on this
                        ' weekday.
                        n = MaxAccount(" Select Count(*) from EmployessPeriod where EmployeeCode='" & TbAtt.Rows(i).Item("EmployeeCode").ToString & "' and DayID=(Select datepart (dw, ('" & DateS & "'))) ")
                        ' Exactly one period uses the PO1/PC1 margins; any other count, including
                        ' zero, uses PO2/PC2.
                        If n = 1 Then
                            PO = PO1
                            PC = PC1
                        Else
                            PO = PO2
                            PC = PC2
                        End If
                        ' Any nonzero count becomes 2, so the period loop runs for periods 1 and
                        ' 2: with one defined period, period 2 finds no row and is skipped; with
                        ' three, period 3 is never processed.
                        If n = 0 Then
                        Else
                            n = 2
                        End If
                        ' Y is passed as PeriodNo both to the lookup and to the inserted row.
                        For Y As Integer = 1 To n
                            ' Reset per period so the single-punch check and the in/out link in
                            ' LatAttan do not carry over from the previous period.
                            TimeRealFixed = "0"
                            FirstO_ = 0
                            ' This call fills Obj, which every step below reads.
                            If GetAttandancePriod(TbAtt.Rows(i).Item("EmployeeCode").ToString, Y, DateS) <> "" Then
                                Dim FromDate24 As Integer = 0

                                ' Runs twice: pass 0 handles check-in, pass 1 handles check-out,
                                ' and pass 1 relies on FirstO_ and LatAttan set by pass 0.
                                Do
                                    ValFrom = "0"
                                    ValTo = "0"
                                    ' ValFrom becomes 1 only when the start hour is negative, e.g.
                                    ' a start hour of -2 moves the start onto the previous day; a
                                    ' start hour of 1 with a 3-hour margin stays on the same day.
                                    If Val(Obj(3)) - Val(PO) < 0 Then
                                        If Val(Obj(3)) < 0 Then ValFrom = "1" Else ValFrom = "0"
                                    Else
                                        ValFrom = "0"
                                    End If
                                    ' ValTo becomes 1 only when the end hour is 24 or more, e.g.
                                    ' an end hour of 26 puts the end on the next day.
                                    If Val(Obj(4)) + Val(PC) >= 24 Then
                                        If Val(Obj(4)) >= 24 Then ValTo = "1" Else ValTo = "0"
                                    Else
                                        ValTo = "0"
                                    End If
                                    If FromDate24 = 0 Then
                                        ' Earliest punch from PO hours before the scheduled start
                                        ' to PC hours after the scheduled end; the bounds are
                                        ' written as yyyy/MM/dd HH:mm:ss so the text comparison
                                        ' with DateInsert+' '+Timeinsert follows time order.
                                        TimeReal = MaxAccount("SELECT    Min(DateInsert+' '+Timeinsert)  FROM AttendanceEmployessAutomated   where DateInsert+' '+Timeinsert >= '" & Format(DateAdd(DateInterval.Hour, CInt(-PO), CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(-ValFrom), DateS)) & " " & Obj(0).ToString)), "yyyy/MM/dd HH:mm:ss") & "'  and DateInsert+' '+Timeinsert <='" & Format(DateAdd(DateInterval.Hour, CInt(PC), CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(ValTo), DateS)) & " " & Obj(1).ToString)), "yyyy/MM/dd HH:mm:ss") & "'  and EmployeeCode='" & TbAtt.Rows(i).Item("EmployeeCode").ToString & "'")
                                        ' Kept so the check-out pass can tell whether only one
                                        ' punch exists in the window.
                                        TimeRealFixed = TimeReal
                                    Else
                                        ' Latest punch in the same window, taken as the check-out.
                                        TimeReal = MaxAccount("SELECT    Max(DateInsert+' '+Timeinsert)  FROM AttendanceEmployessAutomated   where DateInsert+' '+Timeinsert >= '" & Format(DateAdd(DateInterval.Hour, CInt(-PO), CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(-ValFrom), DateS)) & " " & Obj(0).ToString)), "yyyy/MM/dd HH:mm:ss") & "'  and DateInsert+' '+Timeinsert <='" & Format(DateAdd(DateInterval.Hour, CInt(PC), CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(ValTo), DateS)) & " " & Obj(1).ToString)), "yyyy/MM/dd HH:mm:ss") & "'  and EmployeeCode='" & TbAtt.Rows(i).Item("EmployeeCode").ToString & "'")
                                        ' Equal earliest and latest values mean a single punch; on
                                        ' Yes it stays the check-in and the check-out is set to
                                        ' the scheduled end time.
                                        If TimeRealFixed.ToString = TimeReal.ToString Then
                                            If TypeTran = vbYes Then
                                                If TimeReal.ToString <> "0" Then
                                                    TimeReal = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(ValTo), DateS)) & " " & Obj(1).ToString)), "yyyy/MM/dd HH:mm:ss")
                                                End If
                                            End If
                                        End If
                                    End If
                                    ' A result of "0" is treated as no punch, and no row is
                                    ' inserted for that pass.
                                    If TimeReal <> "0" Then
                                        ' These are the scheduled start and end without the PO/PC
                                        ' margins, used for all minute figures below.
                                        PerHourDa3 = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(-ValFrom), DateS)) & " " & Obj(0).ToString)), "yyyy/MM/dd HH:mm:ss")
                                        PerHourEnd = Format(DateAdd(DateInterval.Hour, 0, CDate(Format("yyyy/MM/dd", DateAdd("D", CInt(ValTo), DateS)) & " " & Obj(1).ToString)), "yyyy/MM/dd HH:mm:ss")
                                        Date1 = CDate(TimeReal)
                                        If FromDate24 = 0 Then
                                            ' Check-in pass: a punch at or before the start counts
                                            ' 0, one at or after the end counts the whole shift,
                                            ' one in between counts the minutes after the start.
                                            If Date1 <= PerHourDa3 Then
                                                Attan = 0
                                            ElseIf Date1 >= PerHourEnd Then
                                                If PerHourEnd >= PerHourDa3 Then
                                                    ddd_ = PerHourEnd - PerHourDa3
                                                Else
                                                    ddd_ = PerHourDa3 - PerHourEnd
                                                End If
                                                ' Hours*60+Minutes drops whole days and seconds; an
                                                ' 8 h 30 min span gives 510, and a 26 h span gives
                                                ' 120.
                                                Attan = CInt((ddd_.Hours * 60) + ddd_.Minutes)
                                            ElseIf Date1 >= PerHourDa3 And Date1 <= PerHourEnd Then
                                                If Date1 >= PerHourDa3 Then
                                                    ddd_ = Date1 - PerHourDa3
                                                Else
                                                    ddd_ = PerHourDa3 - Date1

                                                End If
                                                Attan = CInt((ddd_.Hours * 60) + ddd_.Minutes)
                                            End If
                                            ' Grace rule, e.g. start 08:00, punch 08:10 and grace
                                            ' 15 give 10, which is within grace and becomes 0,
                                            ' while a punch at 08:20 keeps 20.
                                            If Val(Attan) <= Obj(2) Then Attan = 0
                                        Else
                                            ' Check-out pass mirrors check-in: at or after the end
                                            ' counts 0, at or before the start counts the whole
                                            ' shift, in between counts the minutes before the end;
                                            ' no grace is applied here.
                                            If Date1 >= PerHourEnd Then
                                                Attan = 0
                                            ElseIf Date1 <= PerHourDa3 Then
                                                If PerHourEnd >= PerHourDa3 Then
                                                    ddd_ = PerHourEnd - PerHourDa3
                                                Else
                                                    ddd_ = PerHourDa3 - PerHourEnd
                                                End If
                                                Attan = CInt((ddd_.Hours * 60) + ddd_.Minutes)
                                            ElseIf Date1 >= PerHourDa3 And Date1 <= PerHourEnd Then

                                                If Date1 >= PerHourEnd Then
                                                    ddd_ = Date1 - PerHourEnd


                                                Else
                                                    ddd_ = PerHourEnd - Date1
                                                End If
                                                Attan = CInt((ddd_.Hours * 60) + ddd_.Minutes)
                                            End If
                                        End If
                                        ' On check-in, LatAttan is the minutes before the start
                                        ' (FirstO_ 1) or after the end (FirstO_ 2), and 0 inside
                                        ' the shift.
                                        If FromDate24 = 0 Then
                                            If Date1 <= PerHourDa3 Then
                                                ddd_Lat = PerHourDa3 - Date1
                                                LatAttan = CInt((ddd_Lat.Hours * 60) + ddd_Lat.Minutes)
                                                FirstO_ = 1
                                            ElseIf Date1 >= PerHourEnd Then
                                                ddd_Lat = Date1 - PerHourEnd
                                                LatAttan = CInt((ddd_Lat.Hours * 60) + ddd_Lat.Minutes)
                                                FirstO_ = 2
                                            ElseIf Date1 >= PerHourDa3 And Date1 <= PerHourEnd Then
                                                LatAttan = 0
                                            End If
                                        Else
                                            ' The check-out value uses FirstO_ and LatAttan from
                                            ' the check-in pass, so the two passes must stay in
                                            ' this order within one period.
                                            If Date1 >= PerHourEnd Then
                                                ddd_Lat = Date1 - PerHourEnd
                                                If FirstO_ = 2 Then
                                                    LatAttan = ((ddd_Lat.Hours * 60) + ddd_Lat.Minutes) - LatAttan - LatAttan
                                                Else
                                                    LatAttan = ((ddd_Lat.Hours * 60) + ddd_Lat.Minutes)
                                                End If
                                            ElseIf Date1 <= PerHourDa3 Then
                                                ddd_Lat = PerHourDa3 - Date1
                                                If FirstO_ = 1 Then
                                                    LatAttan = LatAttan - ((ddd_Lat.Hours * 60) + ddd_Lat.Minutes) - LatAttan
                                                Else
                                                    LatAttan = ((ddd_Lat.Hours * 60) + ddd_Lat.Minutes)

                                                End If
                                            ElseIf Date1 >= PerHourDa3 And Date1 <= PerHourEnd Then
                                                LatAttan = 0
                                            End If
                                        End If

                                        ' The values stored: Hourse from Attan, AveLeat from
                                        ' LatAttan, PeriodNo from Y, and TypeAtten and MuLeat as
                                        ' fixed constants.
                                        cmd.Parameters(0).Value = Obj(0)
                                        cmd.Parameters(1).Value = Obj(1)
                                        cmd.Parameters(2).Value = (Attan)
                                        cmd.Parameters(3).Value = (TbAtt.Rows(i).Item("EmployeeCode").ToString)
                                        cmd.Parameters(4).Value = (Y)
                                        cmd.Parameters(5).Value = (TbAtt.Rows(i).Item("DepartmentID").ToString)
                                        cmd.Parameters(6).Value = ("")
                                        cmd.Parameters(7).Value = (DateS)
                                        ' Characters 11 to 18 of a yyyy/MM/dd HH:mm:ss value are
                                        ' the HH:mm:ss part; a shorter value throws and the outer
                                        ' Catch ends the whole run.
                                        cmd.Parameters(8).Value = (TimeReal.Substring(11, 8))
                                        ' TypePeriod records the pass: 0 for check-in, 1 for
                                        ' check-out.
                                        cmd.Parameters(9).Value = (FromDate24)
                                        cmd.Parameters(10).Value = (2)
                                        cmd.Parameters(11).Value = (LatAttan)
                                        cmd.Parameters(12).Value = (1)
                                        res = cmd.ExecuteNonQuery()
                                    End If
                                    FromDate24 = FromDate24 + 1
                                Loop While FromDate24 <= 1
                            End If
                        Next
                        cmd.Parameters.Clear()
                        ' Raw punches are flagged Done for the employee and day even when no
                        ' period was defined and nothing was inserted.
                        cmd.CommandText = "Update AttendanceEmployessAutomated set Done='True' where EmployeeCode=@EmployeeCode and DateInsert=@DateInsert"
                        cmd.Parameters.AddWithValue("@EmployeeCode", TbAtt.Rows(i).Item("EmployeeCode").ToString)
                        cmd.Parameters.AddWithValue("@DateInsert", DateS)
                        res = cmd.ExecuteNonQuery()
                    End If
                Next
                DateS = Format("yyyy/MM/dd", DateAdd("D", 1, DateS))
            End While
            ' Shown only when every day finishes; any exception skips it and leaves earlier
            ' inserts in place.
            MessageBox.Show(GetMsg("TransferDataWezird"), GetMsg("HeaderRepN"))
            cmd.Dispose()
            Sqlcon.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Binds COMBO to the distinct FIELD/FIELD1 pairs of TABLE whose FIELD2 equals FIELD3, sorted
    ''' by FIELD1; table and column names go straight into the SQL, so only the filter value is a
    ''' parameter.
    ''' </summary>
    Public Sub FILLCOMBOBOXORDER6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        Try
            Dim DS As New System.Data.DataSet
            Dim SQL As String
            SQL = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@FieldValue Order By  " & FIELD1 & " "
            Dim ad As New SqlClient.SqlDataAdapter(SQL, SqlConstring)
            ' A Nothing filter is sent as "", matching only empty-string values.
            ad.SelectCommand.Parameters.AddWithValue("@FieldValue", If(FIELD3, ""))
            ad.Fill(DS, "TBL")
            ' COMBO is late-bound, so any control with DataSource, DisplayMember and ValueMember
            ' works; on error the control keeps its old binding.
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            ad.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds one to the copy counter of the invoice matching branch, form value and invoice ID; no
    ''' row matched means no change and no error.
    ''' </summary>
    Public Function UpdateCopayInNo(ByVal InvoiceIDR As String, ByVal BranchID As String, ByVal Frm As String)
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        ' The connection opens outside the Try, so a connection failure reaches the caller, while
        ' a failed update is discarded.
        If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Sqlcon
        cmd.CommandType = CommandType.Text
        Dim iResult As Integer
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Update AllInvoices Set  CopyNo =CopyNo+1 where BranchID=@BranchID and FrmValue=@Frm and InvoiceID=@InvoiceID"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@Frm", Frm)
            cmd.Parameters.AddWithValue("@InvoiceID", InvoiceIDR)
            iResult = cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        Sqlcon.Close()
    End Function
    ''' <summary>
    ''' Same pattern as UpdateCopayInNo for vouchers, matching on FrmValueVoucher and on VoucherCode
    ''' taken from InvoiceIDR.
    ''' </summary>
    Public Function UpdateCopayVoNo(ByVal InvoiceIDR As String, ByVal BranchID As String, ByVal Frm As String)
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Sqlcon
        cmd.CommandType = CommandType.Text
        Dim iResult As Integer
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Update AllVouchers Set  PrintCopyNo =PrintCopyNo+1 where BranchID=@BranchID and FrmValueVoucher=@Frm and VoucherCode=@VoucherCode"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@Frm", Frm)
            cmd.Parameters.AddWithValue("@VoucherCode", InvoiceIDR)
            iResult = cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        Sqlcon.Close()
    End Function
    ''' <summary>
    ''' Same pattern for fixed assets, where InvoiceIDR is matched against AssetCode and no form
    ''' value is used.
    ''' </summary>
    Public Function UpdateCopayFiexedNo(ByVal InvoiceIDR As String, ByVal BranchID As String)
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Sqlcon
        cmd.CommandType = CommandType.Text
        Dim iResult As Integer
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Update FxiedAssets Set  PrintCopyNo =PrintCopyNo+1 where BranchID=@BranchID and AssetCode=@AssetCode"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@AssetCode", InvoiceIDR)
            iResult = cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        Sqlcon.Close()
    End Function
    ''' <summary>
    ''' Fills COMBO with the MainData entries of form value 5 for the branch that no other entry of
    ''' that set names as its PerNo, showing MName and returning MDCode.
    ''' </summary>
    Public Sub FillCostCenter(ByVal COMBO As Object, ByVal BrID As String)
        Try
            Dim DS As New System.Data.DataSet
            Dim SQL As String
            ' With NOT IN, a single NULL PerNo in the subquery makes the whole result empty.
            SQL = "SELECT MDCode,MName,MName FROM MainData where MFrmValue=5 and MBranchID=@BrID and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=@BrID )"
            Dim ad As New SqlClient.SqlDataAdapter(SQL, SqlConstring)
            ad.SelectCommand.Parameters.AddWithValue("@BrID", BrID)
            ad.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = "MName"
            COMBO.ValueMember = "MDCode"
            ad.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the start-date choice read back by GetSetting and writes the user settings to disk at
    ''' once.
    ''' </summary>
    Public Function SaveSetting(ByVal No As String)
        My.Settings.FromData = No
        My.Settings.Save()
    End Function
    ''' <summary>
    ''' Stores KeyNo and saves immediately, so the value survives a restart.
    ''' </summary>
    Public Function SaveSettingKeyNo(ByVal No As String)
        My.Settings.KeyNo = No
        My.Settings.Save()
    End Function
    Public Function GetSettingKeyNo()
        GetSettingKeyNo = My.Settings.KeyNo
    End Function
    Public Function GetSettingDateHistory()
        GetSettingDateHistory = My.Settings.DataHistory
    End Function
    ''' <summary>
    ''' With "D", returns a start date in yyyy/MM/dd text chosen by the stored FromData code; with
    ''' "SD", returns the code itself; any other argument or code returns Nothing.
    ''' </summary>
    Public Function GetSetting(ByVal Ty As String)

        Try
            If Ty = "D" Then
                ' Today's date with the time cut off, used for the month and year rules below.
                Dim DateX As DateTime = CDate(Format(Now, "yyyy/MM/dd"))

                ' Codes: "0" today, "1" first of this month, "2" first of January, "3" one month
                ' back, "4" twelve months back.
                If My.Settings.FromData = "0" Then
                    GetSetting = CStr(Format(Now, "yyyy/MM/dd"))
                ElseIf My.Settings.FromData = "1" Then
                    ' Pads the month to two digits, so month 3 gives /03/01 and month 11 gives
                    ' /11/01, keeping the text sortable like other yyyy/MM/dd values.
                    If Len(DateX.Month.ToString) = 1 Then
                        GetSetting = DateX.Year.ToString & "/" & "0" & DateX.Month.ToString & "/" & "01"
                    Else
                        GetSetting = DateX.Year.ToString & "/" & DateX.Month.ToString & "/" & "01"
                    End If
                ElseIf My.Settings.FromData = "2" Then
                    GetSetting = DateX.Year.ToString & "/" & "01" & "/" & "01"
                ElseIf My.Settings.FromData = "3" Then
                    GetSetting = CStr(Format(DateAdd("M", -1, Now), "yyyy/MM/dd"))
                ElseIf My.Settings.FromData = "4" Then
                    GetSetting = CStr(Format(DateAdd("M", -12, Now), "yyyy/MM/dd"))
                End If
            ElseIf Ty = "SD" Then
                GetSetting = My.Settings.FromData
            End If
        Catch ex As Exception
            ' Any error falls back to today's date.
            GetSetting = CStr(Format(Now, "yyyy/MM/dd"))
        End Try

    End Function
End Class
