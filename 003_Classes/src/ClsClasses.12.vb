' Gives ClsClasses a set of database helpers that each open their own SqlConnection from
' SqlConstring, run one query and close it again. They cover a stored voucher hash lookup,
' next-number generation, row counts over caller-named tables and columns, stock quantity reads,
' tree-account flag updates, and filling a bound list control from a LIKE search. Values are sent
' as parameters, with Nothing turned into an empty string, while table and column names are joined
' into the SQL text exactly as passed. Every method runs inside a Try with an empty Catch, so a
' method that returns a value falls back to its starting default when anything fails.
' UpadteMainAccNo is the only method that calls another one here: it uses SelectPerent to choose
' each flag it writes.
Imports System.Data.SqlClient

Partial Public Class ClsClasses

    ''' <summary>
    ''' Returns InvHashXml from the AllVouchers row for the same branch, FrmValueVoucher and tax
    ''' invoice type that has the latest ClearanceDate among the other vouchers. For example, if
    ''' voucher A cleared on d1, B on a later d2, and InvoiceID is C, the subquery yields d2 and B's
    ''' hash comes back. If no other voucher matches, or the query fails, the result is an empty
    ''' string.
    ''' </summary>
    Public Function GetHashVouchers(ByVal BranchID As String, ByVal FrmValue As String, ByVal InvoiceID As String, ByVal TypeInvoice As String)
        Dim H As Object = ""
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            ' The connection was just created, so it is always Closed here and Open always runs;
            ' every method in this file repeats this pattern.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' The subquery excludes InvoiceID only when it picks the latest date. The outer query
            ' matches any row with that date, including the current voucher if it shares the same
            ' ClearanceDate. When no row is left, Max is NULL, the equality matches nothing and
            ' Read returns False.
            cmd.CommandText = "Select InvHashXml from AllVouchers where BranchID=@BranchID and FrmValueVoucher=@FrmValue and InvoiceTypeTax=@TypeInvoice and ClearanceDate=(Select Max(ClearanceDate) from AllVouchers Where BranchID=@BranchID and FrmValueVoucher=@FrmValue and InvoiceTypeTax=@TypeInvoice and VoucherCode<>@InvoiceID)"
            cmd.Parameters.AddWithValue("@TypeInvoice", If(TypeInvoice, ""))
            cmd.Parameters.AddWithValue("@BranchID", If(BranchID, ""))
            cmd.Parameters.AddWithValue("@FrmValue", If(FrmValue, ""))
            cmd.Parameters.AddWithValue("@InvoiceID", If(InvoiceID, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            ' Only the first row is read, so when several vouchers share the latest date, the
            ' server's row order decides which hash is returned.
            If dr1.Read Then
                H = dr1("InvHashXml").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return H
    End Function
    ''' <summary>
    ''' Computes the next number as max(Filed1) + 1 over the Filed1 column of table Tab, restricted
    ''' by four column/value pairs. Filed2, Filed4, Filed6 and Filed8 are column names placed in the
    ''' SQL text. Filed3, Filed5, Filed7 and Filed9 are their parameter values.
    ''' </summary>
    Public Function MaxRecord10(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal Filed7 As String, ByVal Filed8 As String, ByVal Filed9 As String)
        ' Starts at 1, so a query error yields 1, the same result as an empty match.
        Dim maxRec As Object = 1
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "select max(" & Filed1 & ") As Max from " & Tab & " where " & Filed2 & "=@Filed3 and " & Filed4 & "=@Filed5 and " & Filed6 & "=@Filed7 and " & Filed8 & "=@Filed9"
            cmd.Parameters.AddWithValue("@Filed3", If(Filed3, ""))
            cmd.Parameters.AddWithValue("@Filed5", If(Filed5, ""))
            cmd.Parameters.AddWithValue("@Filed7", If(Filed7, ""))
            cmd.Parameters.AddWithValue("@Filed9", If(Filed9, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                ' With no matching rows, MAX is NULL, ToString gives an empty string, Val returns
                ' 0 and the result is 1. With a max of 41 the result is 42. Val reads only the
                ' leading numeric part, so a value like "12A" counts as 12.
                maxRec = Val(dr1(0).ToString()) + 1
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return maxRec
    End Function

    ''' <summary>
    ''' Counts ItemsJoin rows for the given item and unit, but only for items whose Items.TypeItems
    ''' is not 5. On success the count is returned as a string such as "3". On failure it is the
    ''' Integer 0, so callers see two result types.
    ''' </summary>
    Public Function GetItemJoin(ByVal ItemID As String, ByVal UnitID As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM  ItemsJoin WHERE  JoinItem=@ItemID And JoinUnitID=@UnitID And JoinItem in (Select ItemID from items where TypeItems<>5)"
            cmd.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            cmd.Parameters.AddWithValue("@UnitID", If(UnitID, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Counts rows of TABLE whose column FIELD1 equals the value FIELD2. The count is returned as a
    ''' string, or 0 if the query fails.
    ''' </summary>
    Public Function GetCount3(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Returns 1 when AccNo exists in TreeAccount and also appears as some row's MainAccountNo,
    ''' meaning at least one account lists it as its main account. Otherwise, or on error, it
    ''' returns 0.
    ''' </summary>
    Public Function SelectPerent(AccNo As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "Select AccID from TreeAccount where AccID =@AccNo AND AccID  in (select MainAccountNo from TreeAccount)"
            cmd.Parameters.AddWithValue("@AccNo", If(AccNo, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = 1
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function

    ''' <summary>
    ''' Rewrites MainOrSub for AccNo, then for MainAcco, from whether each account has child
    ''' accounts. MainOrSub is 1 when SelectPerent finds no children and 0 when it finds some. Each
    ''' SelectPerent call opens its own separate connection. For example, after account 120 is
    ''' placed under 100, 120 with no children gets 1 and 100 gets 0. The function returns no value.
    ''' </summary>
    Public Function UpadteMainAccNo(ByVal AccNo As String, ByVal MainAcco As String)

        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.Text
            ' The command is new, so this Clear has nothing to remove; the first update only needs
            ' @AccNo.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AccNo", If(AccNo, ""))
            If SelectPerent(AccNo) = 0 Then
                cmd.CommandText = "Update TreeAccount set MainOrSub=1 where AccID =@AccNo "
            Else
                cmd.CommandText = "Update TreeAccount set MainOrSub=0 where AccID =@AccNo "
            End If
            cmd.ExecuteNonQuery()
            ' The parameters are rebuilt so that both @AccNo and @MainAcco exist, whichever update
            ' text ends up in CommandText below.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@AccNo", If(AccNo, ""))
            cmd.Parameters.AddWithValue("@MainAcco", If(MainAcco, ""))
            ' CDbl raises an error for a non-numeric MainAcco. The empty Catch then ends the
            ' method after AccNo's update has already been saved, so MainAcco's flag is left
            ' unchanged.
            If Not CDbl(MainAcco) = 0 Then
                If SelectPerent(MainAcco) = 0 Then
                    cmd.CommandText = "Update TreeAccount set MainOrSub=1 where AccID =@MainAcco "
                Else
                    cmd.CommandText = "Update TreeAccount set MainOrSub=0 where AccID =@MainAcco "
                End If
            End If
            ' When MainAcco is 0, CommandText still holds the AccNo update, so that update runs a
            ' second time with the same result.
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            con.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Counts Items rows with this ItemID whose TypeItems is 1 or 6. The result is "0" or "1" for a
    ''' unique ItemID, or 0 on error.
    ''' </summary>
    Public Function GetCountTypeItems(ByVal FIELD1 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM Items WHERE  ItemID=@FIELD1 And TypeItems In (1,6)"
            cmd.Parameters.AddWithValue("@FIELD1", If(FIELD1, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Counts rows of TABLE where column FIELD1 equals FIELD2 and column FIELD3 equals FIELD4.
    ''' Odd-numbered arguments are column names and even-numbered ones are values.
    ''' </summary>
    Public Function GetCount5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4 "
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Counts rows of TABLE that match three column/value pairs: FIELD1/FIELD2, FIELD3/FIELD4 and
    ''' FIELD5/FIELD6.
    ''' </summary>
    Public Function GetCount7(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD5 & "=@FIELD6"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Like GetCount7, but the third pair is an inequality: rows must match FIELD1=FIELD2 and
    ''' FIELD3=FIELD4, with FIELD5 different from FIELD6. Under SQL rules, rows whose FIELD5 is NULL
    ''' fail the &lt;&gt; test and are not counted.
    ''' </summary>
    Public Function GetCountNot7(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD5 & " <> @FIELD6"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function

    ''' <summary>
    ''' Counts ViewMovementsEntry rows that share MoveID, BranchID and FinancialID with the
    ''' arguments but belong to a different document, meaning the DocNo or the GaneralType differs.
    ''' For example, if move 7 exists only for document 15 of type 2, checking document 15 type 2
    ''' gives 0, while checking document 16 gives 1.
    ''' </summary>
    Public Function GetCountGaid(ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM ViewMovementsEntry WHERE  MoveID=@FIELD1 And  BranchID=@FIELD2  And  FinancialID=@FIELD3 And  (DocNo <> @FIELD4 Or GaneralType<>@FIELD5)"
            cmd.Parameters.AddWithValue("@FIELD1", If(FIELD1, ""))
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD3", If(FIELD3, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            cmd.Parameters.AddWithValue("@FIELD5", If(FIELD5, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' The arguments are not in clause order: FIELD15/FIELD16 come between FIELD3/FIELD4 and
    ''' FIELD5/FIELD6. The query matches three equality pairs and then FIELD5 &lt;&gt; FIELD6, with
    ''' the same NULL rule as GetCountNot7.
    ''' </summary>
    Public Function GetCountNot9(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD15 As String, ByVal FIELD16 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD15 & "=@FIELD16 And  " & FIELD5 & " <> @FIELD6"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            cmd.Parameters.AddWithValue("@FIELD16", If(FIELD16, ""))
            cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Four equality pairs are built in the order FIELD1/2, FIELD3/4, FIELD15/16 and FIELD17/18,
    ''' followed by FIELD5 &lt;&gt; FIELD6. Callers must pass arguments in the declared parameter
    ''' order, which differs from the clause order.
    ''' </summary>
    Public Function GetCountNot11(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD15 As String, ByVal FIELD16 As String, ByVal FIELD17 As String, ByVal FIELD18 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD15 & "=@FIELD16 And  " & FIELD17 & "=@FIELD18 And  " & FIELD5 & " <> @FIELD6"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            cmd.Parameters.AddWithValue("@FIELD16", If(FIELD16, ""))
            cmd.Parameters.AddWithValue("@FIELD18", If(FIELD18, ""))
            cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Counts rows of TABLE where column FIELD1 equals FIELD2 and column FIELD5 differs from
    ''' FIELD6. Rows with NULL in FIELD5 are not counted.
    ''' </summary>
    Public Function GetCountNot5(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2  And  " & FIELD5 & " <> @FIELD6"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Counts rows of TABLE that match four column/value equality pairs. The count is returned as a
    ''' string, or 0 on error.
    ''' </summary>
    Public Function GetCount9(ByVal TABLE As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal FIELD8 As String)
        Dim C As Object = 0
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT Count(*) as C FROM " & TABLE & " WHERE  " & FIELD1 & "=@FIELD2 And  " & FIELD3 & "=@FIELD4  And  " & FIELD5 & "=@FIELD6 And  " & FIELD7 & "=@FIELD8"
            cmd.Parameters.AddWithValue("@FIELD2", If(FIELD2, ""))
            cmd.Parameters.AddWithValue("@FIELD4", If(FIELD4, ""))
            cmd.Parameters.AddWithValue("@FIELD6", If(FIELD6, ""))
            cmd.Parameters.AddWithValue("@FIELD8", If(FIELD8, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                C = dr1("C").ToString
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return C
    End Function
    ''' <summary>
    ''' Loads Filed1 and Filed2 from TableName for rows whose Filed3 starts with Filed4, then binds
    ''' the result to COMBO. Filed1 is shown and Filed2 is the value. COMBO is typed Object, so the
    ''' DataSource, DisplayMember and ValueMember properties are resolved at run time. The function
    ''' returns Nothing, and on any error COMBO is left as it was.
    ''' </summary>
    Public Function SearchTabNo6(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            ' Constraints are turned off while Fill loads the rows and back on afterwards, once
            ' the table is already bound.
            ds.EnforceConstraints = False
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Dim sSql As String = ""
            sSql = "Select " & Filed1 & "," & Filed2 & " from " & TableName _
         & " where  " & Filed3 & " like @Filed4 + N'%'"
            Dim da As New SqlDataAdapter(sSql, con)
            da.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
            ds.Clear()
            da.Fill(ds, "Tab")
            ' Tables(0) is the "Tab" table just filled, because the DataSet is new and holds only
            ' that table.
            COMBO.DataSource = ds.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = Filed2
            ds.EnforceConstraints = True
            da.Dispose()
            con.Close()
            Exit Function
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Same binding as SearchTabNo6, but Filed3 matches when it contains Filed4 anywhere, and the
    ''' rows must also have column Filed5 equal to Filed6.
    ''' </summary>
    Public Function SearchTabNo8(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            ds.EnforceConstraints = False
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Dim sSql As String = ""
            sSql = "Select " & Filed1 & "," & Filed2 & " from " & TableName _
         & " where  " & Filed3 & " like N'%' + @Filed4 + N'%' and " & Filed5 & "=@Filed6"
            Dim da As New SqlDataAdapter(sSql, con)
            da.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed6", If(Filed6, ""))
            ds.Clear()
            da.Fill(ds, "Tab")
            COMBO.DataSource = ds.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = Filed2
            ds.EnforceConstraints = True
            da.Dispose()
            con.Close()
            Exit Function
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Contains-search on Filed3, plus two equality filters: Filed5=Filed6 and Filed7=Filed8.
    ''' Filed9 "1" adds PcStatus='True' and "2" adds PcStatus='False'. Any other value adds no
    ''' status filter, and in the "1" and "2" cases TableName must have a PcStatus column.
    ''' </summary>
    Public Function SearchTabNo10(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal COMBO As Object, ByVal Filed7 As String, ByVal Filed8 As String, ByVal Filed9 As String)
        Try
            Dim St As String = ""
            If Filed9 = "1" Then
                St = " And PcStatus='True'"
            ElseIf Filed9 = "2" Then
                St = " And PcStatus='False'"
            End If
            Dim ds As New DataSet
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            ds.EnforceConstraints = False
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Dim sSql As String = ""
            sSql = "Select " & Filed1 & "," & Filed2 & " from " & TableName _
         & " where  " & Filed3 & " like N'%' + @Filed4 + N'%' and " & Filed5 & "=@Filed6  and " & Filed7 & "=@Filed8" & St & " "
            Dim da As New SqlDataAdapter(sSql, con)
            da.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed6", If(Filed6, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed8", If(Filed8, ""))
            ds.Clear()
            da.Fill(ds, "Tab")
            COMBO.DataSource = ds.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = Filed2
            ds.EnforceConstraints = True
            da.Dispose()
            con.Close()
            Exit Function
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Overload without the status argument: the same contains-search and two equality filters,
    ''' with no PcStatus clause. St stays empty and is never used in the query.
    ''' </summary>
    Public Function SearchTabNo10(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal COMBO As Object, ByVal Filed7 As String, ByVal Filed8 As String)
        Try
            Dim St As String = ""

            Dim ds As New DataSet
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            ds.EnforceConstraints = False
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Dim sSql As String = ""
            sSql = "Select " & Filed1 & "," & Filed2 & " from " & TableName _
         & " where  " & Filed3 & " like N'%' + @Filed4 + N'%' and " & Filed5 & "=@Filed6  and " & Filed7 & "=@Filed8 "
            Dim da As New SqlDataAdapter(sSql, con)
            da.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed6", If(Filed6, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed8", If(Filed8, ""))
            ds.Clear()
            da.Fill(ds, "Tab")
            COMBO.DataSource = ds.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = Filed2
            ds.EnforceConstraints = True
            da.Dispose()
            con.Close()
            Exit Function
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The text search runs on SalesManInfo rather than on TableName. Rows of TableName are kept
    ''' when their SalemanID is the SalesManCode of a salesman whose Filed3 contains Filed4. The
    ''' Filed5/Filed6 and Filed7/Filed8 equalities, and the Filed9 PcStatus rule from SearchTabNo10,
    ''' then apply to TableName.
    ''' </summary>
    Public Function SearchCustomerSalesman(ByVal TableName As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal COMBO As Object, ByVal Filed7 As String, ByVal Filed8 As String, ByVal Filed9 As String)
        Try
            Dim St As String = ""
            If Filed9 = "1" Then
                St = " And PcStatus='True'"
            ElseIf Filed9 = "2" Then
                St = " And PcStatus='False'"
            End If
            Dim ds As New DataSet
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            ds.EnforceConstraints = False
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            Dim sSql As String = ""
            sSql = "Select " & Filed1 & "," & Filed2 & " from " & TableName _
         & " where  SalemanID in (Select SalesManCode from SalesManInfo Where  " & Filed3 & " like N'%' + @Filed4 + N'%') And " & Filed5 & "=@Filed6  and " & Filed7 & "=@Filed8" & St & " "
            Dim da As New SqlDataAdapter(sSql, con)
            da.SelectCommand.Parameters.AddWithValue("@Filed4", If(Filed4, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed6", If(Filed6, ""))
            da.SelectCommand.Parameters.AddWithValue("@Filed8", If(Filed8, ""))
            ds.Clear()
            da.Fill(ds, "Tab")
            COMBO.DataSource = ds.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = Filed2
            ds.EnforceConstraints = True
            da.Dispose()
            con.Close()
            Exit Function
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reads one quantity column, whose name is passed in Qty, for an item in a branch. An empty
    ''' wareID reads QuantityStocks; otherwise QuantityStocks1 is read, filtered to that warehouse.
    ''' The result is the Double from Val, or the string "0" when no row is found or an error
    ''' occurs.
    ''' </summary>
    Public Function QuantityStocksBranch(ByVal ItemNo As String, ByVal BraNo As String, ByVal Qty As String, ByVal wareID As String)
        Dim Count As Object
        Try
            Count = "0"
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            ' In Visual Basic a Nothing string compares equal to "", so a Nothing wareID also
            ' takes the branch-wide query.
            If wareID = "" Then
                cmd.CommandText = "SELECT " & Qty & " FROM QuantityStocks WHERE ItemID = @ItemNo And BranchID= @BraNo "
            Else
                cmd.CommandText = "SELECT " & Qty & " FROM QuantityStocks1 WHERE ItemID = @ItemNo And BranchID= @BraNo and WareHouseID=@wareID "
                ' This parameter is added only in this branch, because only the warehouse query
                ' refers to @wareID.
                cmd.Parameters.AddWithValue("@wareID", wareID)

            End If
            cmd.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd.Parameters.AddWithValue("@BraNo", If(BraNo, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                ' Val gives 0 for a NULL column, so a row with no quantity returns numeric 0
                ' rather than the string "0". For example, "12.5" becomes 12.5.
                Count = Val(dr1(0).ToString())
            End If
            cmd.Dispose()
            dr1.Close()
            con.Close()
        Catch ex As Exception
        End Try
        Return Count
    End Function
    ''' <summary>
    ''' Reads the Qty column from QuantityStocks for the item without any branch filter. If the item
    ''' has several rows, the first one the server returns supplies the value. The result is "0"
    ''' when no row is found or the query fails.
    ''' </summary>
    Public Function QuantityStocks(ByVal ItemNo As String, ByVal Qty As String)
        Dim Count As Object
        Try
            Count = "0"
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
            cmd.CommandText = "SELECT " & Qty & " FROM QuantityStocks WHERE ItemID = @ItemNo  "
            cmd.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            Dim dr1 As SqlDataReader = cmd.ExecuteReader()
            If dr1.Read Then
                Count = Val(dr1(0).ToString())
            End If
            dr1.Close()
            cmd.Dispose()
            con.Close()
        Catch ex As Exception
        End Try
        Return Count
    End Function

End Class
