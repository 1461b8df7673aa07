' Reads single values and settings rows from SQL Server, and spells amounts out as English or
' Arabic words. Each query method makes its own connection from SqlConstring, opens it, runs one
' command, and reads at most the first row. It then disposes the command and closes the reader and
' connection. Any exception is caught, and the function returns whatever it had assigned before
' the failure. tafketEng and tafketArb split an amount into nine whole-number digits and two
' hundredths digits, then build millions, thousands and units groups from the NoToEng and NoToArb
' word tables.
Imports System.Data.SqlClient


Partial Public Class ClsClasses

    ''' <summary>
    ''' Returns the FIELD column of the first TABLE row whose FIELD1 column equals FIELD2. The
    ''' result is "" when no row matches or anything throws, because "" is assigned before any
    ''' database work.
    ''' </summary>
    Public Function GetEnter4(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String)
        Try
            GetEnter4 = ""
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            ' Only the compared value is a parameter; the table and both column names are placed
            ' into the SQL text as given.
            sqlCommand.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " WHERE  " & FIELD1 & "=@Value "
            ' A Nothing FIELD2 is sent as an empty string, so it is compared against ''.
            sqlCommand.Parameters.AddWithValue("@Value", If(FIELD2, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                ' The value is read back by the same name used in the SELECT, so FIELD must name
                ' the result column exactly. Otherwise the lookup throws and the caught result
                ' stays "". The raw object is returned, not its text, so a NULL column comes back
                ' as DBNull.
                GetEnter4 = reader(If(FIELD Is Nothing, "", FIELD))
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the FIELD column of the first row of TABLE, with no filter. The returned value is ""
    ''' when the table is empty and "2" when anything throws.
    ''' </summary>
    Public Function GetEnter2(TABLE As String, FIELD As String)
        Try
            GetEnter2 = ""
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            ' With no WHERE or ORDER BY, the value comes from whichever row the server returns
            ' first.
            sqlCommand.CommandText = "SELECT " + FIELD + " FROM " + TABLE + " "
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                GetEnter2 = reader(If(FIELD Is Nothing, "", FIELD))
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
            ' "2" lets a caller tell a failure apart from an empty table, which gives "".
            GetEnter2 = "2"
        End Try
    End Function

    ''' <summary>
    ''' Looks up the QrCode stored for one invoice code and returns it in a one-element array.
    ''' Element 0 holds "" when no invoice matches, and the function returns Nothing if an exception
    ''' occurs.
    ''' </summary>
    Public Function GetQrCodeIn(ID As String)
        Try
            ' Untyped, so this is an Object array with the single index 0.
            Dim Ret(0)
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            sqlCommand.CommandText = "Select QrCode from AllInvoices Where InvoiceCode=@ID"
            sqlCommand.Parameters.AddWithValue("@ID", If(ID, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                ' Stored as the raw column value, so a NULL QrCode arrives as DBNull rather than
                ' "".
                Ret(0) = reader("QrCode")
            Else
                Ret(0) = ""
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()
            Return Ret

        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Reads the first SettingEmailInvoice row into a three-element array with a fixed order: 0 is
    ''' BGImage, 1 is DetailArb and 2 is DetailEng. All three are "" when the table is empty, and
    ''' the result is Nothing on an exception.
    ''' </summary>
    Public Function GetEmailTritle()
        Try
            Dim Ret(2)
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            sqlCommand.CommandText = "Select * from SettingEmailInvoice"
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                ' BGImage is kept as the raw column object, unlike the two text columns converted
                ' with ToString below.
                Ret(0) = reader("BGImage")
                Ret(1) = reader("DetailArb").ToString
                Ret(2) = reader("DetailEng").ToString
            Else
                Ret(0) = ""
                Ret(1) = ""
                Ret(2) = ""
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()
            Return Ret

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reads the first EmailSettings row into a five-element array. The order is SenderName,
    ''' UserName, the decrypted Password, ClientId and ClientSecret, and callers index by these
    ''' positions. Every element is "" when there is no row, and the whole result is Nothing on an
    ''' exception.
    ''' </summary>
    Public Function GetEmailData()
        Try
            Dim Ret(4)
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            sqlCommand.CommandText = "Select * from EmailSettings"
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                Ret(0) = reader("SenderName").ToString
                Ret(1) = reader("UserName").ToString
                ' The stored Password text goes through ClsEncr_Descr.Decrypt before being
                ' returned.
                Ret(2) = ClsEncr_Descr.Decrypt(reader("Password").ToString)
                Ret(3) = reader("ClientId").ToString
                Ret(4) = reader("ClientSecret").ToString
            Else
                Ret(0) = ""
                Ret(1) = ""
                Ret(2) = ""
                Ret(3) = ""
                Ret(4) = ""
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()
            Return Ret

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the MoveCode of the first ViewMovementsEntry row that matches branch, financial
    ''' period, document number and GaneralType. The result is "0" when nothing matches or the query
    ''' fails.
    ''' </summary>
    Public Function DocmentPost(Br As String, Fin As String, DoNo As String, FrmType As String)
        Try
            DocmentPost = "0"
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            ' Parameters are bound by name, so the order in which they are added below need not
            ' follow their order in the SQL.
            sqlCommand.CommandText = "SELECT MoveCode FROM ViewMovementsEntry where FinancialID=@Fin and BranchID=@Br and DocNo=@DoNo And GaneralType=@FrmType "
            sqlCommand.Parameters.AddWithValue("@Fin", If(Fin, ""))
            sqlCommand.Parameters.AddWithValue("@Br", If(Br, ""))
            sqlCommand.Parameters.AddWithValue("@DoNo", If(DoNo, ""))
            sqlCommand.Parameters.AddWithValue("@FrmType", If(FrmType, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                DocmentPost = reader("MoveCode").ToString
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Returns the total Quantity in SalesmanQuantity for one item, branch and salesman.
    ''' </summary>
    Public Function TestQuantitySalesman(ItemNo As String, BraNo As String, SaleID As String)
        Try
            TestQuantitySalesman = "0"
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            ' SUM over no matching rows yields a single NULL row, not an empty result, so Read
            ' still succeeds.
            sqlCommand.CommandText = "SELECT sum(Quantity) as Qty FROM SalesmanQuantity WHERE ItemID =@ItemID  And BranchID= @BranchID and SalesmanID=@SalesmanID"
            sqlCommand.Parameters.AddWithValue("@ItemID", If(ItemNo, ""))
            sqlCommand.Parameters.AddWithValue("@BranchID", If(BraNo, ""))
            sqlCommand.Parameters.AddWithValue("@SalesmanID", If(SaleID, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                ' Val turns the DBNull text "" into 0, so no matches gives 0. Two matching rows
                ' with quantities 5 and 3 give 8. The result is numeric here but the string "0" on
                ' failure.
                TestQuantitySalesman = Val(reader(0).ToString)
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the net balance of one account across AccountBalance rows for the current BranchID
    ''' and FinancialID members.
    ''' </summary>
    Public Function GetBalanceCurrent(AccID As String)
        Try
            GetBalanceCurrent = "0"
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            ' Each row contributes StartDebit minus StartCredit plus BalanceDebit minus
            ' BalanceCredit, with NULLs counted as 0. For example, 100 - 0 + 50 - 30 gives 120.
            ' BranchID and FinancialID are placed into the text; only AccID is a parameter.
            sqlCommand.CommandText = "SELECT Sum(isnull(StartDebit,0)-isnull(StartCredit,0)+isnull(BalanceDebit,0)-isnull(BalanceCredit,0)) as Bala FROM AccountBalance WHERE AccID =@AccID  And BranchID= " & BranchID & " and FinancialID=" & FinancialID & "  "
            sqlCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                ' No matching rows makes SUM return NULL, which Val turns into 0.
                GetBalanceCurrent = Val(reader(0).ToString)
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the HisWarhouse text for a salesman in a branch, but only when that flag equals 1.
    ''' The function result has no default, so it is Nothing when no row matches or an error occurs.
    ''' </summary>
    Public Function GetSalesmanHisGoods(SaleNo As String, BraID As String)
        Try
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            sqlCommand.CommandText = "Select HisWarhouse from SalesManInfo where SalesManCode= @SaleNo and BranchID=@BraID and HisWarhouse=1"
            sqlCommand.Parameters.AddWithValue("@SaleNo", If(SaleNo, ""))
            sqlCommand.Parameters.AddWithValue("@BraID", If(BraID, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                GetSalesmanHisGoods = reader(0).ToString
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Spells a positive amount in English, for example 1234.5 with "Dollars" and "Cents". The
    ''' result is " One Thousand Two Hundred Thirty Four Dollars Fifty Cents", leading space
    ''' included.
    ''' </summary>
    Public Function tafketEng(No As Double, Cur As String, PartC As String) As String
        Dim x(9) As Long
        Dim y(2) As Long
        Dim z As Long
        Dim l As String
        Dim IntPart, DecPart, c, i As Long

        ' Zero and negative amounts return an empty string.
        If No <= 0 Then
            tafketEng = ""
            Exit Function
        End If
        IntPart = Int(No)
        ' Hundredths are taken from the fraction, and storing into a Long rounds. So 10.29 gives
        ' 29 even though the Double product is slightly below it.
        DecPart = (No - IntPart) * 100
        l = ""
        c = IntPart
        ' Fills x so that x(1) is units, x(2) tens and x(3) hundreds, x(4..6) the thousands group
        ' and x(7..9) the millions group. For 1234, x(4)=1, x(3)=2, x(2)=3 and x(1)=4. For a whole
        ' part of a billion or more, x(9) exceeds 9 and NoToEng100 yields "" for it.
        For i = 9 To 1 Step -1
            x(i) = c \ (10 ^ (i - 1))
            c = c Mod (10 ^ (i - 1))
        Next
        c = DecPart
        ' y(2) is tenths and y(1) hundredths. A fraction that rounds to 100 gives y(2)=10, for
        ' which NoToEng10 returns "", so no fractional words appear.
        For i = 2 To 1 Step -1
            y(i) = c \ (10 ^ (i - 1))
            c = c Mod (10 ^ (i - 1))
        Next

        Dim p, S As String
        p = NoToEng100(x(9))
        S = ""
        ' Tens and units in a group become one word from NoToEng11 when the tens digit is 1 and
        ' units are nonzero. Otherwise they are joined tens then units, so 34 gives "Thirty Four"
        ' and 10 gives "Ten".
        If x(8) <> 0 Or x(7) <> 0 Then
            S = NoToEng10(x(8))
            If x(7) <> 0 Then
                If x(8) = 1 Then
                    S = NoToEng11(x(7))
                Else
                    If S <> "" Then S = S & " "
                    S = S & NoToEng1(x(7))
                End If
            End If
        End If
        If S <> "" Then
            If p <> "" Then p = p & " "
            p = p & S
        End If
        If p <> "" Then
            z = x(8) * 10 + x(7)
            ' The plural scale word is used when the group's last two digits are 3 through 10. Any
            ' other value gets the singular.
            If z < 11 And z > 2 Then
                p = p & " Millions"
            Else
                p = p & " Million"
            End If
            ' A group of exactly one or two is rewritten as a whole phrase, replacing the text
            ' built above.
            If x(9) = 0 And x(8) = 0 And x(7) < 3 Then
                If x(7) = 1 Then
                    p = "One Million"
                Else
                    p = "Two Million"
                End If
            End If
        End If
        ' The millions text starts the result; each later group is appended to l.
        l = p
        p = NoToEng100(x(6))
        S = ""
        If x(5) <> 0 Or x(4) <> 0 Then
            S = NoToEng10(x(5))
            If x(4) <> 0 Then
                If x(5) = 1 Then
                    S = NoToEng11(x(4))
                Else
                    If S <> "" Then S = S & " "
                    S = S & NoToEng1(x(4))
                End If
            End If
        End If
        If S <> "" Then
            If p <> "" Then p = p & " "
            p = p & S
        End If
        If p <> "" Then
            z = x(5) * 10 + x(4)
            If z < 11 And z > 2 Then
                p = p & " Thousands"
            Else
                p = p & " Thousand"
            End If
            ' The thousands rewrite for one or two starts with a space. For 1234 this is why the
            ' result begins with " One Thousand".
            If x(6) = 0 And x(5) = 0 And x(4) < 3 Then
                If x(4) = 1 Then
                    p = " One Thousand"
                Else
                    p = " Two Thousand"
                End If
            End If
            ' Adds one space between millions and thousands, or two when the millions group's last
            ' two digits exceed 10.
            If l <> "" Then
                z = x(8) * 10 + x(7)
                If z > 10 Then l = l & " "
                l = l & " "
            End If
            l = l & p
        End If

        p = NoToEng100(x(3))
        S = ""
        If x(2) <> 0 Or x(1) <> 0 Then
            S = NoToEng10(x(2))
            If x(1) <> 0 Then
                If x(2) = 1 Then
                    S = NoToEng11(x(1))
                Else
                    If S <> "" Then S = S & " "
                    S = S & NoToEng1(x(1))
                End If
            End If
        End If
        If S <> "" Then
            If p <> "" Then p = p & " "
            p = p & S
        End If
        ' Both branches append the same currency name, so the units group always ends with Cur.
        If p <> "" Then
            z = x(2) * 10 + x(1)
            If z < 11 And z > 1 Then
                p = p & " " & Cur
            Else
                p = p & " " & Cur
            End If
            ' A units group of exactly 1 collapses to just the currency name. So tafketEng(1,
            ' "Dollars", "Cents") returns " Dollars".
            If x(3) = 0 And x(2) = 0 And x(1) < 2 Then
                If x(1) = 1 Then
                    p = " " & Cur
                Else
                    p = " " & Cur
                End If
            End If
            If l <> "" Then
                ' The spacing check looks at the thousands group's last two digits, or at the
                ' millions group's when the thousands group is all zero.
                If x(6) = 0 And x(5) = 0 And x(4) = 0 Then
                    z = x(8) * 10 + x(7)
                Else
                    z = x(5) * 10 + x(4)
                End If
                If z > 10 Then l = l & " "
                l = l & " "
            End If
            l = l & p
        Else
            ' When the units group is zero, such as 2000, Cur is still appended after the higher
            ' groups. That gives " Two Thousand Dollars".
            If l <> "" Then l = l & " " & Cur
        End If

        S = ""
        If y(2) <> 0 Or y(1) <> 0 Then
            S = NoToEng10(y(2))
            If y(1) <> 0 Then
                If y(2) = 1 Then
                    S = NoToEng11(y(1))
                Else
                    If S <> "" Then S = S & " "
                    S = S & NoToEng1(y(1))
                End If
            End If
        End If
        ' The fraction follows the same pattern with PartC. Exactly one hundredth becomes just " "
        ' & PartC, as in 0.01.
        If S <> "" Then
            z = y(2) * 10 + y(1)
            If z < 11 And z > 1 Then
                S = S & " " & PartC
            Else
                S = S & " " & PartC
            End If
            If z < 2 Then
                S = " " & PartC
            End If
            ' Appending l to itself changes nothing, so a single space always separates the
            ' currency from the fraction words.
            If l <> "" Then
                z = x(2) * 10 + x(1)
                If z > 10 Then l = l
                l = l & " "
            End If
            l = l & S
        End If
        ' An amount under 1, such as 0.5, produces only the fraction words: "Fifty Cents".
        tafketEng = l
    End Function
    ''' <summary>
    ''' Maps a units digit 1 to 9 to its English word. Zero or any other value gives "", which is
    ''' how zero digits drop out of tafketEng.
    ''' </summary>
    Public Function NoToEng1(No As Integer) As String
        NoToEng1 = ""
        Select Case No
            Case 1
                NoToEng1 = "One"
            Case 2
                NoToEng1 = "Two"
            Case 3
                NoToEng1 = "Three"
            Case 4
                NoToEng1 = "Four"
            Case 5
                NoToEng1 = "Five"
            Case 6
                NoToEng1 = "Six"
            Case 7
                NoToEng1 = "Seven"
            Case 8
                NoToEng1 = "Eight"
            Case 9
                NoToEng1 = "Nine"
        End Select
    End Function

    ''' <summary>
    ''' Maps a tens digit to its English tens word. Digit 1 gives "Ten", used for 10 itself, and any
    ''' value outside 1 to 9 gives "".
    ''' </summary>
    Public Function NoToEng10(No As Integer) As String
        NoToEng10 = ""
        Select Case No
            Case 1
                NoToEng10 = "Ten"
            Case 2
                NoToEng10 = "Twenty"
            Case 3
                NoToEng10 = "Thirty"
            Case 4
                NoToEng10 = "Forty"
            Case 5
                NoToEng10 = "Fifty"
            Case 6
                NoToEng10 = "Sixty"
            Case 7
                NoToEng10 = "Seventy"
            Case 8
                NoToEng10 = "Eighty"
            Case 9
                NoToEng10 = "Ninety"
        End Select
    End Function

    ''' <summary>
    ''' Maps the units digit of 11 to 19 to the teen word. tafketEng calls it only when the tens
    ''' digit is 1 and the units digit is nonzero.
    ''' </summary>
    Public Function NoToEng11(No As Integer) As String
        NoToEng11 = ""
        Select Case No
            Case 1
                NoToEng11 = "Eleven"
            Case 2
                NoToEng11 = "Twelve"
            Case 3
                NoToEng11 = "Thirteen"
            Case 4
                NoToEng11 = "Fourteen"
            Case 5
                NoToEng11 = "Fifteen"
            Case 6
                NoToEng11 = "Sixteen"
            Case 7
                NoToEng11 = "Seventeen"
            Case 8
                NoToEng11 = "Eighteen"
            Case 9
                NoToEng11 = "Nineteen"
        End Select
    End Function

    ''' <summary>
    ''' Maps a hundreds digit to its "N Hundred" phrase. Zero or anything above 9 returns "".
    ''' </summary>
    Public Function NoToEng100(No As Integer) As String
        NoToEng100 = ""
        Select Case No
            Case 1
                NoToEng100 = "One Hundred"
            Case 2
                NoToEng100 = "Two Hundred"
            Case 3
                NoToEng100 = "Three Hundred"
            Case 4
                NoToEng100 = "Four Hundred"
            Case 5
                NoToEng100 = "Five Hundred"
            Case 6
                NoToEng100 = "Six Hundred"
            Case 7
                NoToEng100 = "Seven Hundred"
            Case 8
                NoToEng100 = "Eight Hundred"
            Case 9
                NoToEng100 = "Nine Hundred"
        End Select
    End Function


    ''' <summary>
    ''' Arabic counterpart of tafketEng, with the same digit split, grouping and currency and
    ''' fraction rules. Units words precede tens, joined by " و", and hundreds, groups and the
    ''' fraction are also joined with " و".
    ''' </summary>
    Public Function tafketArb(No As Double, Cur As String, PartC As String) As String
        Dim x(9) As Long
        Dim y(2) As Long
        Dim z As Long
        Dim l As String
        Dim IntPart, DecPart, c, i As Long

        If No <= 0 Then
            tafketArb = ""
            Exit Function
        End If
        IntPart = Int(No)
        DecPart = (No - IntPart) * 100
        l = ""
        c = IntPart
        For i = 9 To 1 Step -1
            x(i) = c \ (10 ^ (i - 1))
            c = c Mod (10 ^ (i - 1))
        Next
        c = DecPart
        For i = 2 To 1 Step -1
            y(i) = c \ (10 ^ (i - 1))
            c = c Mod (10 ^ (i - 1))
        Next

        Dim p, S As String
        p = NoToArb100(x(9))
        S = ""
        If x(8) <> 0 Or x(7) <> 0 Then
            S = NoToArb10(x(8))
            If x(7) <> 0 Then
                If x(8) = 1 Then
                    S = NoToArb11(x(7))
                Else
                    ' For 25 this builds NoToArb1(5) & " و" & NoToArb10(2): the units word first,
                    ' then the joined tens word.
                    If S <> "" Then S = " و" & S
                    S = NoToArb1(x(7)) & S
                End If
            End If
        End If
        If S <> "" Then
            If p <> "" Then p = p & " و"
            p = p & S
        End If
        If p <> "" Then
            z = x(8) * 10 + x(7)
            If z < 11 And z > 2 Then
                p = p & " ملايين"
            Else
                p = p & " مليون"
            End If
            ' A millions group of exactly one or two is replaced by a single stored word, with no
            ' separate scale word.
            If x(9) = 0 And x(8) = 0 And x(7) < 3 Then
                If x(7) = 1 Then
                    p = "مليون"
                Else
                    p = "مليونان"
                End If
            End If
        End If
        l = p
        p = NoToArb100(x(6))
        S = ""
        If x(5) <> 0 Or x(4) <> 0 Then
            S = NoToArb10(x(5))
            If x(4) <> 0 Then
                If x(5) = 1 Then
                    S = NoToArb11(x(4))
                Else
                    If S <> "" Then S = " و" & S
                    S = NoToArb1(x(4)) & S
                End If
            End If
        End If
        If S <> "" Then
            If p <> "" Then p = p & " و"
            p = p & S
        End If
        If p <> "" Then
            z = x(5) * 10 + x(4)
            If z < 11 And z > 2 Then
                p = p & " آلاف"
            Else
                p = p & " ألف"
            End If
            ' Unlike tafketEng, the thousands rewrite for one or two has no leading space.
            If x(6) = 0 And x(5) = 0 And x(4) < 3 Then
                If x(4) = 1 Then
                    p = "ألف"
                Else
                    p = "ألفان"
                End If
            End If
            If l <> "" Then
                z = x(8) * 10 + x(7)
                If z > 10 Then l = l & ""
                l = l & " و"
            End If
            l = l & p
        End If

        p = NoToArb100(x(3))
        S = ""
        If x(2) <> 0 Or x(1) <> 0 Then
            S = NoToArb10(x(2))
            If x(1) <> 0 Then
                If x(2) = 1 Then
                    S = NoToArb11(x(1))
                Else
                    If S <> "" Then S = " و" & S
                    S = NoToArb1(x(1)) & S
                End If
            End If
        End If
        If S <> "" Then
            If p <> "" Then p = p & " و"
            p = p & S
        End If
        If p <> "" Then
            z = x(2) * 10 + x(1)
            If z < 11 And z > 1 Then
                p = p & " " & Cur
            Else
                p = p & " " & Cur
            End If
            ' As in English, a units group of exactly 1 reduces to the currency name alone.
            If x(3) = 0 And x(2) = 0 And x(1) < 2 Then
                If x(1) = 1 Then
                    p = " " & Cur
                Else
                    p = " " & Cur
                End If
            End If
            If l <> "" Then
                If x(6) = 0 And x(5) = 0 And x(4) = 0 Then
                    z = x(8) * 10 + x(7)
                Else
                    z = x(5) * 10 + x(4)
                End If
                If z > 10 Then l = l & ""
                l = l & " و"
            End If
            l = l & p
        Else
            If l <> "" Then l = l & " " & Cur
        End If
        S = ""
        If y(2) <> 0 Or y(1) <> 0 Then
            S = NoToArb10(y(2))
            If y(1) <> 0 Then
                If y(2) = 1 Then
                    S = NoToArb11(y(1))
                Else
                    If S <> "" Then S = " و" & S
                    S = NoToArb1(y(1)) & S
                End If
            End If
        End If
        If S <> "" Then
            z = y(2) * 10 + y(1)
            If z < 11 And z > 1 Then
                S = S & " " & PartC
            Else
                S = S & " " & PartC
            End If
            ' A fraction of exactly one hundredth reduces to the fraction name alone.
            If z < 2 Then
                S = " " & PartC
            End If
            If l <> "" Then
                z = x(2) * 10 + x(1)
                If z > 10 Then l = l
                l = l & " و"
            End If
            l = l & S

        End If
        tafketArb = l
    End Function
    ''' <summary>
    ''' Arabic units words for digits 1 to 9, used by tafketArb; any other value yields "".
    ''' </summary>
    Public Function NoToArb1(No As Integer) As String
        NoToArb1 = ""
        Select Case No
            Case 1
                NoToArb1 = "واحد"
            Case 2
                NoToArb1 = "اثنان"
            Case 3
                NoToArb1 = "ثلاثة"
            Case 4
                NoToArb1 = "أربعة"
            Case 5
                NoToArb1 = "خمسة"
            Case 6
                NoToArb1 = "ستة"
            Case 7
                NoToArb1 = "سبعة"
            Case 8
                NoToArb1 = "ثمانية"
            Case 9
                NoToArb1 = "تسعة"
        End Select
    End Function

    ''' <summary>
    ''' Arabic tens words for digits 1 to 9, where 1 covers ten itself; any other value yields "".
    ''' </summary>
    Public Function NoToArb10(No As Integer) As String
        NoToArb10 = ""
        Select Case No
            Case 1
                NoToArb10 = "عشرة"
            Case 2
                NoToArb10 = "عشرون"
            Case 3
                NoToArb10 = "ثلاثون"
            Case 4
                NoToArb10 = "أربعون"
            Case 5
                NoToArb10 = "خمسون"
            Case 6
                NoToArb10 = "ستون"
            Case 7
                NoToArb10 = "سبعون"
            Case 8
                NoToArb10 = "ثمانون"
            Case 9
                NoToArb10 = "تسعون"
        End Select
    End Function

    ''' <summary>
    ''' Arabic words for 11 to 19, indexed by the units digit, used when the tens digit is 1.
    ''' </summary>
    Public Function NoToArb11(No As Integer) As String
        NoToArb11 = ""
        Select Case No
            Case 1
                NoToArb11 = "أحد عشر"
            Case 2
                NoToArb11 = "اثنا عشر"
            Case 3
                NoToArb11 = "ثلاثة عشر"
            Case 4
                NoToArb11 = "أربعة عشر"
            Case 5
                NoToArb11 = "خمسة عشر"
            Case 6
                NoToArb11 = "ستة عشر"
            Case 7
                NoToArb11 = "سبعة عشر"
            Case 8
                NoToArb11 = "ثمانية عشر"
            Case 9
                NoToArb11 = "تسعة عشر"
        End Select
    End Function

    ''' <summary>
    ''' Arabic hundreds words for digits 1 to 9; zero or anything above 9 yields "".
    ''' </summary>
    Public Function NoToArb100(No As Integer) As String
        NoToArb100 = ""
        Select Case No
            Case 1
                NoToArb100 = "مائة"
            Case 2
                NoToArb100 = "مائتان"
            Case 3
                NoToArb100 = "ثلاثمائة"
            Case 4
                NoToArb100 = "أربعمائة"
            Case 5
                NoToArb100 = "خمسمائة"
            Case 6
                NoToArb100 = "ستمائة"
            Case 7
                NoToArb100 = "سبعمائة"
            Case 8
                NoToArb100 = "ثمانمائة"
            Case 9
                NoToArb100 = "تسعمائة"
        End Select
    End Function

    ''' <summary>
    ''' Names a single digit in English after converting the argument with Val. So "7" and 7 both
    ''' give "Seven", while 0, non-numeric text or values outside 1 to 9 give "".
    ''' </summary>
    Private Function ConvertDigit(ByVal MyDigit) As Object
        Select Case Val(MyDigit)
            Case 1
                Return "One"
            Case 2
                Return "Two"
            Case 3
                Return "Three"
            Case 4
                Return "Four"
            Case 5
                Return "Five"
            Case 6
                Return "Six"
            Case 7
                Return "Seven"
            Case 8
                Return "Eight"
            Case 9
                Return "Nine"
            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' Returns the numeric value of a caller-chosen AccountBalance column for one account and
    ''' branch in the current FinancialID.
    ''' </summary>
    Public Function GetBalance(AccID As String, Filed1 As String, BraID As String)
        Try
            GetBalance = 0
            Dim sqlConnection = New SqlConnection
            sqlConnection.ConnectionString = SqlConstring
            Dim sqlCommand = New SqlCommand
            sqlCommand.Connection = sqlConnection

            If sqlConnection.State = ConnectionState.Closed Then sqlConnection.Open()
            ' Filed1 is placed into the SQL text as the selected column, so it can be a column
            ' name or an expression.
            sqlCommand.CommandText = "SELECT " & Filed1 & " FROM AccountBalance Where AccID=@AccID  and BranchID=@BraID and FinancialID=" & FinancialID & ""
            sqlCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            sqlCommand.Parameters.AddWithValue("@BraID", If(BraID, ""))
            Dim reader = sqlCommand.ExecuteReader
            If reader.Read Then
                ' Only the first matching row is read, and Val turns a NULL into 0. The result
                ' stays 0 when no row matches or the query fails.
                GetBalance = Val(reader(0).ToString)
            End If

            sqlCommand.Dispose()
            reader.Close()
            sqlConnection.Close()

        Catch ex As Exception
        End Try
    End Function

End Class
