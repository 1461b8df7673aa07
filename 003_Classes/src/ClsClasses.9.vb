' Turns dates into display strings in Gregorian or Um Al-Qura/Hijri form, formats amounts for
' display, pushes opening-balance changes up an account hierarchy, fills combo boxes with a
' leading placeholder row, and reads single values (quantities, prices, discounts, account IDs,
' leave days) from SQL Server. Which calendar GetDate and ConvertDateCalendarG use depends on the
' stored TypeCalendarNo setting read through GetEnter2. Each query method opens its own connection
' from SqlConstring and closes it before returning. Most methods swallow exceptions, so callers
' get the default value assigned at the top, or Nothing.
Imports System
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Drawing.Bitmap
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Management
Imports System.Globalization
Partial Public Class ClsClasses
    ''' <summary>
    ''' Returns a "yyyy/MM/dd" string in the calendar chosen by TypeCalendarNo, where 0 means
    ''' Gregorian and any other value means Um Al-Qura. The year is used to guess which calendar
    ''' MyDate already holds, with 1700 as the cut-off. A Gregorian-mode date with a year above 1700
    ''' is only formatted. A Gregorian-mode date with a year of 1700 or below is read as an Um
    ''' Al-Qura date and converted. Hijri mode works the other way round.
    ''' </summary>
    Public Function GetDate(ByVal MyDate As Date) As String
        Dim Dts = ""
        Dim Rq As Object
        Rq = GetEnter2("SettingSystem", "TypeCalendarNo")
        If Rq = 0 Then
            Dts = "G"
        Else
            Dts = "H"
        End If
        If Dts = "G" Then
            If MyDate.Year > 1700 Then
                Return Format(MyDate, "yyyy/MM/dd")
            End If
        ElseIf Dts = "H" Then
            If MyDate.Year < 1700 Then
                Return Format(MyDate, "yyyy/MM/dd")
            End If
        Else
            Return Format(MyDate, "yyyy/MM/dd")
        End If

        Dim intDay As Integer = 0
        Dim intMonth As Integer = 0
        Dim intYear As Integer = 0
        Dim strDay As String = ""
        Dim strMonth As String = ""
        Dim strYear As String = ""
        Dim StrDate As String = ""

        If Dts = "G" Then
            Dim objGcalender As New Globalization.GregorianCalendar
            ' The UmAlQuraCalendar argument makes the constructor read Year/Month/Day as Hijri
            ' parts. Parts outside the calendar's supported range throw, and nothing here catches
            ' that, so the exception reaches the caller.
            Dim gDateTime As New DateTime(MyDate.Year, MyDate.Month, MyDate.Day, New Globalization.UmAlQuraCalendar)
            intDay = objGcalender.GetDayOfMonth(gDateTime)
            intMonth = objGcalender.GetMonth(gDateTime)
            intYear = objGcalender.GetYear(gDateTime)
        Else
            Dim objHcalender As New Globalization.UmAlQuraCalendar
            ' Reads the parts as Gregorian so that the Um Al-Qura calendar below can split the
            ' same instant into Hijri day, month and year.
            Dim hDateTime As New DateTime(MyDate.Year, MyDate.Month, MyDate.Day, New Globalization.GregorianCalendar)
            intDay = objHcalender.GetDayOfMonth(hDateTime)
            intMonth = objHcalender.GetMonth(hDateTime)
            intYear = objHcalender.GetYear(hDateTime)
        End If

        strDay = intDay.ToString
        strMonth = intMonth.ToString
        strYear = intYear.ToString

        ' The calendar getters return plain integers, so padding is done by hand. Day 5, month 3,
        ' year 1445 gives "1445/03/05".
        While Len(strDay) < 2
            strDay = "0" & strDay
        End While
        While Len(strMonth) < 2
            strMonth = "0" & strMonth
        End While
        While Len(strYear) < 4
            strYear = "0" & strYear
        End While
        StrDate = strYear & "/" & strMonth & "/" & strDay
        Return StrDate
    End Function
    ''' <summary>
    ''' Adds thousands separators and two decimals once the rounded integer part is long enough;
    ''' otherwise the input string comes back unchanged. A non-numeric Amount fails the Double
    ''' conversion below, the Catch swallows it, and the result is Nothing.
    ''' </summary>
    Public Function GetDis(ByVal Amount As String)
        Try
            Dim MyAmore As Double = 0
            ' Math.Round uses banker's rounding, so 99.5 becomes "100" and counts as three digits.
            ' The rounded value is kept only to measure its length.
            Dim Mystr As String = Math.Round(Val(Amount))
            MyAmore = Amount
            If MyAmore > 0 Then


                ' For positive values more than two integer digits triggers formatting. 1234.5
                ' gives "1,234.50", while 99.4 rounds to "99" and is returned as "99.4".
                If Len(Mystr) > 2 Then
                    GetDis = Format((MyAmore), "#,000.00")
                Else
                    GetDis = Amount
                End If
            Else
                ' Zero and negative values need more than three characters because the minus sign
                ' is counted. -150 gives "-150" (length 4), which becomes "-150.00". -15 stays
                ' "-15".
                If Len(Mystr) > 3 Then
                    GetDis = Format((MyAmore), "#,000.00")
                Else
                    GetDis = Amount
                End If
            End If

            Return GetDis
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Strings longer than two characters go through a Double conversion and default formatting, so
    ''' "007" becomes "7". Shorter strings come back unchanged. An empty string falls through and
    ''' returns Nothing. There is no Try here, so a non-numeric string throws to the caller.
    ''' </summary>
    Public Function GetDisNo(ByVal Amount As String)

        Dim MyAmore As Double = 0
        If Amount.ToString <> "" Then
            MyAmore = Amount
            If Len(Amount) > 2 Then
                GetDisNo = Format((MyAmore), "")
            Else
                GetDisNo = Amount
            End If
            Return GetDisNo
        Else
        End If

    End Function
    ''' <summary>
    ''' Reorders a fixed-position "dd/MM/yyyy" string into "yyyy/MM/dd". "05/03/2024" gives
    ''' "2024/03/05". Input must use two-digit day and month at positions 1 and 4, because Mid reads
    ''' by position and not by separator.
    ''' </summary>
    Public Function GetRtoLDate(ByVal MyDate As String) As String
        Dim strDay As String = Mid(MyDate, 1, 2)
        Dim strMonth As String = Mid(MyDate, 4, 2)
        Dim strYear As String = Mid(MyDate, 7, 4)
        ' A year below 1000, including a non-numeric one where Val gives 0, means the text is not
        ' in the expected layout, so it is returned untouched.
        If Val(strYear) < 1000 Then
            Return MyDate
        End If
        ' Padding only acts when the input is shorter than ten characters and Mid returned a short
        ' piece.
        While Len(strDay) < 2
            strDay = "0" & strDay
        End While
        While Len(strMonth) < 2
            strMonth = "0" & strMonth
        End While
        While Len(strYear) < 4
            strYear = "0" & strYear
        End While
        GetRtoLDate = strYear & "/" & strMonth & "/" & strDay
        Return GetRtoLDate
    End Function
    ''' <summary>
    ''' Mirror of GetRtoLDate: reads "yyyy/MM/dd" by position and returns "dd/MM/yyyy". "2024/03/05"
    ''' gives "05/03/2024". It returns the input unchanged under the same year-below-1000 rule.
    ''' </summary>
    Public Function GetLtoRDate(ByVal MyDate As String) As String
        Dim strDay As String = Mid(MyDate, 9, 2)
        Dim strMonth As String = Mid(MyDate, 6, 2)
        Dim strYear As String = Mid(MyDate, 1, 4)
        If Val(strYear) < 1000 Then
            Return MyDate
        End If
        While Len(strDay) < 2
            strDay = "0" & strDay
        End While
        While Len(strMonth) < 2
            strMonth = "0" & strMonth
        End While
        While Len(strYear) < 4
            strYear = "0" & strYear
        End While
        GetLtoRDate = strDay & "/" & strMonth & "/" & strYear
        Return GetLtoRDate
    End Function
    ''' <summary>
    ''' Writes new opening debit/credit values for an account, then adds the same change to each
    ''' ancestor found through GetMainNo, stopping at a parent number of 0. The loop runs once per
    ''' level and opens a fresh connection each time. The function sets no return value.
    ''' </summary>
    Public Function UpdateBalance(ByVal SDebit As String, ByVal SCredit As String, ByVal AccID As String, ByVal BranID As String)
        Dim MainAcc As String = 0
        Dim XX As Integer = 0
        Dim FSDebit As String = 0
        Dim FSCredit As String = 0
        Dim SAC As String = AccID
        Dim Cur As Integer = 0
        ' XX is the stop flag. It becomes 1 when the chain reaches main account 0 or when neither
        ' UPDATE nor INSERT affects a row.
        While XX = 0
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If

            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon
            Sqlcom.CommandType = CommandType.Text
            Try
                Sqlcom.Parameters.Clear()
                ' On the first pass the change is computed against the stored values before they
                ' are overwritten. Stored StartDebit 100 and new SDebit 150 give FSDebit 50.
                If SAC = AccID Then
                    FSDebit = Val(SDebit) - Val(GetBalance(SAC, "StartDebit", BranID))
                    FSCredit = Val(SCredit) - Val(GetBalance(SAC, "StartCredit", BranID))
                Else
                    SDebit = Val(FSDebit) + Val(GetBalance(SAC, "StartDebit", BranID))
                    SCredit = Val(FSCredit) + Val(GetBalance(SAC, "StartCredit", BranID))
                End If
                Sqlcom.CommandText = "Update  AccountBalance  Set [StartDebit]=@StartDebit ,[StartCredit]=@StartCredit  where AccID= @AccID  and BranchID= @BranchID and FinancialID=@FinancialID"
                Sqlcom.Parameters.AddWithValue("@StartDebit", Val(SDebit))
                Sqlcom.Parameters.AddWithValue("@StartCredit", Val(SCredit))
                Sqlcom.Parameters.AddWithValue("@AccID", If(SAC, ""))
                Sqlcom.Parameters.AddWithValue("@BranchID", BranID)
                Sqlcom.Parameters.AddWithValue("@FinancialID", FinancialID)
                Cur = Sqlcom.ExecuteNonQuery()
                MainAcc = GetMainNo(SAC)
                ' No row was updated, so this account has no balance row yet for this branch and
                ' financial year. One is inserted with the same opening values and zero running
                ' balances.
                If Cur = 0 Then
                    Try
                        Sqlcom.Parameters.Clear()
                        Sqlcom.CommandText = "INSERT INTO AccountBalance ([AccID] ,[FinancialID] ,[BranchID] ,[StartDebit] ,[StartCredit],[BalanceDebit] ,[BalanceCredit],[MainAccountNo],[VirualBalance])   VALUES(@AccID,@FinancialID,@BranchID,@StartDebit,@StartCredit,0,0,@MainAccountNo,0)"
                        Sqlcom.Parameters.AddWithValue("@AccID", If(SAC, ""))
                        Sqlcom.Parameters.AddWithValue("@FinancialID", FinancialID)
                        Sqlcom.Parameters.AddWithValue("@BranchID", BranID)
                        Sqlcom.Parameters.AddWithValue("@StartDebit", Val(SDebit))
                        Sqlcom.Parameters.AddWithValue("@StartCredit", Val(SCredit))
                        Sqlcom.Parameters.AddWithValue("@MainAccountNo", If(MainAcc, ""))
                        Cur = Sqlcom.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                ' Climbs one level. MainAcc was read before this point, so the next pass works on
                ' the parent. The string is compared numerically with 0.
                If Cur > 0 Then
                    SAC = MainAcc
                    If SAC = 0 Then
                        XX = 1
                    Else
                        XX = 0
                    End If
                End If
                If Cur = 0 Then
                    XX = 1
                End If
            Catch ex As Exception
            End Try
            Sqlcom.Dispose()
            Sqlcon.Close()
        End While
    End Function
    ''' <summary>
    ''' Runs sql, which must return at least three columns in the order id, Arabic name, English
    ''' name. It binds CobBox to a copy with one placeholder row first, followed by the query rows.
    ''' Only the name column for currentLanguage is filled; the other stays empty.
    ''' </summary>
    Sub filldataset(ByRef CobBox As Object, ByRef MyDataSet As DataSet, ByVal sql As String, ByVal valFrm As String)
        Try
            Dim sqlcn As SqlConnection
            Dim SqlCmd As SqlDataAdapter
            Dim ds As DataSet
            Dim GeneralTable As DataTable
            Dim RowX, NewRow As DataRow
            sqlcn = New SqlConnection(SqlConstring)
            SqlCmd = New SqlDataAdapter(sql, sqlcn)
            ds = New DataSet
            ' The table is added as "Codes" and later looked up as "codes". DataSet table lookup
            ' ignores case when only one name matches, so both spellings find the same table.
            SqlCmd.Fill(ds, "Codes")
            GeneralTable = New DataTable
            GeneralTable.Columns.Add(ds.Tables("codes").Columns(0).ColumnName)
            GeneralTable.Columns.Add(ds.Tables("codes").Columns(1).ColumnName)
            GeneralTable.Columns.Add(ds.Tables("codes").Columns(2).ColumnName)
            NewRow = GeneralTable.NewRow
            ' valFrm picks the placeholder. "1" and "11" give AllN with value 0, "10" gives AllN
            ' with value -1, "2" and "13" give NoneN, "3" gives Items, and "4" and "12" give
            ' PleaseSelect. Any other value still adds a row with all columns empty.
            If valFrm = "1" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("AllN")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("AllN")
                End If
            ElseIf valFrm = "2" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("NoneN")
                ElseIf currentLanguage = "en-Us" Then
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("NoneN")
                End If
            ElseIf valFrm = "3" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("Items")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("Items")
                End If
            ElseIf valFrm = "10" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = -1
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("AllN")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("AllN")
                End If
            ElseIf valFrm = "4" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("PleaseSelect")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("PleaseSelect")
                End If
            ElseIf valFrm = "11" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("AllN")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("AllN")
                End If
            ElseIf valFrm = "12" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("PleaseSelect")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("PleaseSelect")
                End If
            ElseIf valFrm = "13" Then
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = 0
                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = GetMsg("NoneN")
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = GetMsg("NoneN")
                End If
            End If
            GeneralTable.Rows.Add(NewRow)
            For Each RowX In ds.Tables("Codes").Rows
                NewRow = GeneralTable.NewRow
                NewRow(ds.Tables("codes").Columns(0).ColumnName) = RowX(ds.Tables("codes").Columns(0).ColumnName)

                If currentLanguage = "ar-Sa" Then
                    NewRow(ds.Tables("codes").Columns(1).ColumnName) = RowX(ds.Tables("codes").Columns(1).ColumnName)
                Else
                    NewRow(ds.Tables("codes").Columns(2).ColumnName) = RowX(ds.Tables("codes").Columns(2).ColumnName)
                End If
                GeneralTable.Rows.Add(NewRow)
            Next
            With CobBox
                ' The two branches differ only in order. For 11, 12 and 13 the DataSource is bound
                ' before the display and value members are named. For every other value the
                ' members are named first and the DataSource is assigned last.
                If valFrm = "11" Or valFrm = "12" Or valFrm = "13" Then
                    .DataSource = GeneralTable
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = ds.Tables("codes").Columns(1).ColumnName
                    Else
                        .DisplayMember = ds.Tables("codes").Columns(2).ColumnName
                    End If
                    .ValueMember = ds.Tables("codes").Columns(0).ColumnName
                Else
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = ds.Tables("codes").Columns(1).ColumnName
                    Else
                        .DisplayMember = ds.Tables("codes").Columns(2).ColumnName
                    End If
                    .ValueMember = ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = GeneralTable
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the QuantityIn of the first matching Quantity row for item, warehouse and branch.
    ''' The result is "0" when nothing matches or an error occurs, because the default is assigned
    ''' before any database work.
    ''' </summary>
    Public Function GetQuantityOpen(ByVal ItemNo As String, ByVal WareNo As String, ByVal BraNo As String)
        Try

            GetQuantityOpen = "0"
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon
            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If
            Sqlcom.CommandText = "SELECT QuantityIn FROM  Quantity " &
            "WHERE ItemID = @ItemID And  WareHouseID = @WareHouseID  And BranchID= @BranchID"
            Sqlcom.Parameters.AddWithValue("@ItemID", ItemNo)
            Sqlcom.Parameters.AddWithValue("@WareHouseID", WareNo)
            Sqlcom.Parameters.AddWithValue("@BranchID", BraNo)
            Dim Sqlreader As SqlDataReader = Sqlcom.ExecuteReader
            If Sqlreader.Read Then
                GetQuantityOpen = Val(Sqlreader.Item(0).ToString)
            End If
            Sqlcom.Dispose()
            Sqlreader.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Formats with the ar-sa culture forced onto HijriCalendar. That is the arithmetic Hijri
    ''' calendar, not Um Al-Qura, so its output can differ by a day from GetDate in Hijri mode. On
    ''' any exception the result is Nothing.
    ''' </summary>
    Public Function ConvertDateCalendarH(ByVal dt As Date) As String
        Try
            Dim ci = New CultureInfo("ar-sa", False).DateTimeFormat
            ci.Calendar = New HijriCalendar()
            ci.ShortDatePattern = "yyyy/MM/dd"
            ConvertDateCalendarH = dt.Date.ToString("yyyy/MM/dd", ci)
            Return ConvertDateCalendarH
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' TypeCalendarNo 1 formats with en-US (Gregorian digits and calendar). Any other value formats
    ''' with ar-SA, whose default calendar in .NET is Um Al-Qura, so the same date prints as a Hijri
    ''' year.
    ''' </summary>
    Public Function ConvertDateCalendarG(ByVal dt As Date) As String
        Try
            Dim oDHG As New DateTime
            oDHG = CType(dt, Date)
            If Val(GetEnter2("SettingSystem", "TypeCalendarNo")) = 1 Then
                Dim ci = New CultureInfo("en-US")
                ConvertDateCalendarG = dt.ToString("yyyy/MM/dd", ci)
            Else
                Dim ci = New CultureInfo("ar-SA")
                ConvertDateCalendarG = dt.ToString("yyyy/MM/dd", ci)
            End If

            Return ConvertDateCalendarG
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Adds one attendance row with Done set to False and DayID from GetDayID. An insert failure is
    ''' swallowed by the inner Catch, and the function returns Nothing either way.
    ''' </summary>
    Public Function SAVERECORD(ByVal EmpID As String, ByVal DataIN As String, ByVal TimeIn As String, ByVal TypeAtt As Integer)
        Try
            Dim SqlCon As New SqlConnection
            SqlCon.ConnectionString = SqlConstring
            If SqlCon.State = ConnectionState.Closed Then
                SqlCon.Open()
            End If
            Dim SqlCommand2 As New SqlCommand
            SqlCommand2.Connection = SqlCon
            SqlCommand2.CommandType = CommandType.Text
            Try
                SqlCommand2.CommandText = "INSERT INTO [dbo].[AttendanceEmployessAutomated] ([EmployeeCode] ,[DateInsert],[TimeInsert],[Type],[Done],[DayID]) " &
                "VALUES(@EmployeeCode,@DateInsert,@TimeInsert,@Type,@Done,@DayID)"
                SqlCommand2.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                SqlCommand2.Parameters.Add("@DateInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                SqlCommand2.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                SqlCommand2.Parameters.Add("@Type", SqlDbType.Int).Direction = ParameterDirection.Input
                SqlCommand2.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
                SqlCommand2.Parameters.Add("@DayID", SqlDbType.Int).Direction = ParameterDirection.Input
                SqlCommand2.Parameters(0).Value = EmpID
                SqlCommand2.Parameters(1).Value = DataIN
                SqlCommand2.Parameters(2).Value = TimeIn
                SqlCommand2.Parameters(3).Value = TypeAtt
                SqlCommand2.Parameters(4).Value = False
                ' GetDayID opens its own second connection while this one is still open.
                SqlCommand2.Parameters(5).Value = GetDayID(DataIN)
                Dim i = SqlCommand2.ExecuteNonQuery()
                If i > 0 Then
                End If
            Catch ex As Exception
            End Try
            SqlCommand2.Dispose()
            SqlCon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the LeaveDays.DayValue equal to the weekday number of DT, or "0" when that weekday
    ''' is not listed. DT first goes through ConvertDateCalendar with "Gregorian" so SQL Server
    ''' receives a Gregorian date.
    ''' </summary>
    Public Function GetDayID(ByVal DT As String)
        Try
            GetDayID = "0"
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon
            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If

            ' The value of datepart(dw, ...) depends on the server's DATEFIRST setting, so
            ' DayValue entries must be numbered under the same setting.
            Sqlcom.CommandText = "Select  DayValue  from LeaveDays where  DayValue=" &
"(Select datepart (dw, (@DayDate)))"
            Sqlcom.Parameters.AddWithValue("@DayDate", ConvertDateCalendar(DT, "Gregorian", "ar-Sa"))
            Dim Sqlreader As SqlDataReader = Sqlcom.ExecuteReader
            If Sqlreader.Read Then
                GetDayID = Sqlreader.Item("DayValue")
            End If
            Sqlcom.Dispose()
            Sqlreader.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Attaches a single root node, titled with the ChartAccountsN message, to TrVw. BuildNodes is
    ''' then called with that root after it is already in the tree.
    ''' </summary>
    Public Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim root As New TreeNode
        root.Name = "Node0"
        root.Text = GetMsg("ChartAccountsN")
        root.Checked = False
        root.ForeColor = Color.Maroon
        TrVw.Nodes.Add(root)
        BuildNodes(root)
    End Sub

    ''' <summary>
    ''' Maps an AccountValue key to its AccountID in MainAccCompany, taking the first row returned.
    ''' The result is 0 when nothing matches or the query fails.
    ''' </summary>
    Public Function GetAccountPost(ByVal Filed1 As String)
        Try
            GetAccountPost = 0
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon

            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If
            Sqlcom.CommandText = "SELECT AccountID FROM MainAccCompany where AccountValue=@AccountValue "
            Sqlcom.Parameters.AddWithValue("@AccountValue", Filed1)
            Dim Sqlreader As SqlDataReader = Sqlcom.ExecuteReader
            If Sqlreader.Read Then
                GetAccountPost = Sqlreader.Item("AccountID").ToString
            End If


            Sqlcom.Dispose()
            Sqlreader.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as GetAccountPost, but against MainAccCompanyHR.
    ''' </summary>
    Public Function GetAccountPostHR(ByVal Filed1 As String)
        Try
            GetAccountPostHR = 0
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon

            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If
            Sqlcom.CommandText = "SELECT AccountID FROM MainAccCompanyHR where AccountValue=@AccountValue "
            Sqlcom.Parameters.AddWithValue("@AccountValue", Filed1)
            Dim Sqlreader As SqlDataReader = Sqlcom.ExecuteReader
            If Sqlreader.Read Then
                GetAccountPostHR = Sqlreader.Item("AccountID").ToString
            End If


            Sqlcom.Dispose()
            Sqlreader.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reads one caller-named price column from ViewSalesPriceItems for the item, unit, branch,
    ''' financial year, form value and customer. It takes the first row with no ORDER BY, and Val
    ''' turns it into a number, so a missing or non-numeric value gives 0.
    ''' </summary>
    Public Function GetLastPriceCustomer(ByVal TypeFiled As String, ByVal ItemNo As String, ByVal unitID As String, ByVal BraNo As String, ByVal custID As String, ByVal fy As String, ByVal Frm As String)
        Try
            GetLastPriceCustomer = 0
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon

            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If

            Dim SqlBuilder As New SqlCommandBuilder
            ' QuoteIdentifier wraps the column name in brackets and doubles any closing bracket,
            ' so TypeFiled "Price" becomes [Price]. A name that is not a column makes the query
            ' fail and the result stays 0.
            Sqlcom.CommandText = "Select " & SqlBuilder.QuoteIdentifier(TypeFiled) & "  FROM ViewSalesPriceItems " &
            "WHERE  ItemID = @ItemID AND UnitID = @UnitID AND BranchID =@BranchID  And  FinancialID= @FinancialID And FrmValue=@FrmValue AND PrCuID=@PrCuID"
            Sqlcom.Parameters.AddWithValue("@ItemID", ItemNo)
            Sqlcom.Parameters.AddWithValue("@UnitID", unitID)
            Sqlcom.Parameters.AddWithValue("@BranchID", BraNo)
            Sqlcom.Parameters.AddWithValue("@FinancialID", fy)
            Sqlcom.Parameters.AddWithValue("@FrmValue", Frm)
            Sqlcom.Parameters.AddWithValue("@PrCuID", custID)

            Dim Sqlreader As SqlDataReader = Sqlcom.ExecuteReader
            If Sqlreader.Read Then
                GetLastPriceCustomer = Val((Sqlreader.Item(0).ToString))
            End If

            Sqlcom.Dispose()
            Sqlreader.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns DiscountPriceValue for the customer when its DiscountPriceType equals Type,
    ''' otherwise 0. A NULL or non-numeric value also becomes 0 through Val.
    ''' </summary>
    Public Function DiscountCustomerPer(ByVal CustID As String, ByVal Type As String)
        Try
            DiscountCustomerPer = 0
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon

            If Sqlcon.State = ConnectionState.Closed Then
                Sqlcon.Open()
            End If

            Sqlcom.CommandText = "Select DiscountPriceValue from ProviderCustomers" &
            " where ProviderCustomerID= @ProviderCustomerID And DiscountPriceType=@DiscountPriceType"
            Sqlcom.Parameters.AddWithValue("@ProviderCustomerID", CustID)
            Sqlcom.Parameters.AddWithValue("@DiscountPriceType", Type)
            Dim Sqlreader As SqlDataReader = Sqlcom.ExecuteReader
            If Sqlreader.Read Then
                DiscountCustomerPer = Val((Sqlreader.Item("DiscountPriceValue").ToString))
            End If
            Sqlcom.Dispose()
            Sqlreader.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
End Class
