' Loads item names, lookup lists, single values, next sequence numbers and a stored invoice hash
' from SQL Server for Windows Forms screens. Every method works on its own connection built from
' SqlConstring and runs one SELECT. Part of that SELECT is caller-supplied table, column and
' clause text, and part is SqlParameters. The result either goes into a control passed as Object
' (through late-bound AutoComplete or DataSource/DisplayMember/ValueMember properties) or comes
' back as a return value. No state is kept between calls, and each method has an empty Catch, so
' on failure the control stays as it was or the caller gets the method's starting default (empty
' string or 1).
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class ClsClasses

    ''' <summary>
    ''' Fills two AutoComplete lists from one query. CobBox gets the item IDs (column 0). CobBox1
    ''' gets names from column 1 or 2, chosen by CurrentLanguage.
    ''' </summary>
    Public Sub SetAutoComplete(ByRef CobBox As Object, ByRef CobBox1 As Object, BrID As String)
        Try
            Dim source1 As New AutoCompleteStringCollection()
            Dim source2 As New AutoCompleteStringCollection()
            Dim strsql As String
            ' In VB a Nothing string compares equal to "", so both Nothing and "" select the
            ' unfiltered query over all Items. Any other value limits the list to items that have
            ' a Quantity row for that branch.
            If BrID = "" Then
                strsql = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            Else
                strsql = "SELECT ItemID,ItemName,ItemNameEng FROM Items Where ItemID In (Select ItemID from Quantity Where BranchID=@BrID)"
            End If
            Dim cm As New SqlConnection(sqlconstring)
            Dim adapter As New SqlDataAdapter(strsql, cm)
            ' The parameter is added even when the query has no @BrID; SQL Server just ignores it
            ' then. If(BrID, "") turns Nothing into an empty string.
            adapter.SelectCommand.Parameters.AddWithValue("@BrID", If(BrID, ""))
            Dim dsbooks As New DataSet
            adapter.Fill(dsbooks)
            ' The query runs before this check, so passing Nothing for CobBox still costs a round
            ' trip but leaves both controls untouched.
            If CobBox Is Nothing Then Exit Sub
            For i As Integer = 0 To dsbooks.Tables(0).Rows.Count - 1
                source1.Add(dsbooks.Tables(0).Rows(i)(0).ToString)
            Next
            CobBox.AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            CobBox.AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            CobBox.AutoCompleteCustomSource = source1
            ' Only the exact strings "ar-Sa" and "en-Us" fill source2. For any other
            ' CurrentLanguage, CobBox1 still gets the custom source, but the list is empty.
            If CurrentLanguage = "ar-Sa" Then
                For i As Integer = 0 To dsbooks.Tables(0).Rows.Count - 1
                    source2.Add(dsbooks.Tables(0).Rows(i)(1).ToString)
                Next
            ElseIf CurrentLanguage = "en-Us" Then
                For i As Integer = 0 To dsbooks.Tables(0).Rows.Count - 1
                    source2.Add(dsbooks.Tables(0).Rows(i)(2).ToString)
                Next
            End If
            CobBox1.AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            CobBox1.AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            CobBox1.AutoCompleteCustomSource = source2
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same query and filter as the two-box overload, but the ID list is shared by CobBox and
    ''' CobBox1, and the name list goes to CobBox2. This overload has no Nothing check, so a Nothing
    ''' control raises an error that the Catch absorbs.
    ''' </summary>
    Public Sub SetAutoComplete(ByRef CobBox As Object, ByRef CobBox1 As Object, ByRef CobBox2 As Object, BrID As String)
        Try
            Dim source1 As New AutoCompleteStringCollection()
            Dim source2 As New AutoCompleteStringCollection()
            Dim strsql As String
            If BrID = "" Then
                strsql = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            Else
                strsql = "SELECT ItemID,ItemName,ItemNameEng FROM Items Where ItemID In (Select ItemID from Quantity Where BranchID=@BrID)"
            End If

            Dim cm As New SqlConnection(sqlconstring)
            Dim adapter As New SqlDataAdapter(strsql, cm)
            adapter.SelectCommand.Parameters.AddWithValue("@BrID", If(BrID, ""))
            Dim dsbooks As New DataSet
            adapter.Fill(dsbooks)
            For i As Integer = 0 To dsbooks.Tables(0).Rows.Count - 1
                source1.Add(dsbooks.Tables(0).Rows(i)(0).ToString)
            Next
            CobBox.AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            CobBox.AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            CobBox.AutoCompleteCustomSource = source1
            ' CobBox1 receives the same collection instance as CobBox, not a copy. Only its custom
            ' source is assigned here, so its AutoCompleteMode and AutoCompleteSource must already
            ' be set elsewhere for suggestions to appear.
            CobBox1.AutoCompleteCustomSource = source1

            If CurrentLanguage = "ar-Sa" Then
                For i As Integer = 0 To dsbooks.Tables(0).Rows.Count - 1
                    source2.Add(dsbooks.Tables(0).Rows(i)(1).ToString)
                Next
            ElseIf CurrentLanguage = "en-Us" Then
                For i As Integer = 0 To dsbooks.Tables(0).Rows.Count - 1
                    source2.Add(dsbooks.Tables(0).Rows(i)(2).ToString)
                Next
            End If
            CobBox2.AutoCompleteMode = Windows.Forms.AutoCompleteMode.SuggestAppend
            CobBox2.AutoCompleteSource = Windows.Forms.AutoCompleteSource.CustomSource
            CobBox2.AutoCompleteCustomSource = source2
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds COMBO to distinct (FIELD, FIELD1) pairs from TABLE where FIELD2 equals FIELD3. FIELD
    ''' is shown and FIELD1 is the value.
    ''' </summary>
    Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal Ord As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            ' TABLE, the column names and Ord are pasted into the SQL as text, so Ord must be a
            ' complete SQL tail such as "Order By X" or an empty string. Only FIELD3 travels as a
            ' parameter.
            Dim strsql1 As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & _
                                " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value  " & Ord & "  "
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@Value", If(FIELD3, ""))
            dp.Fill(ds, "TBL")
            ' The table is bound before DisplayMember and ValueMember are set. Each name must
            ' match a result column, which means FIELD and FIELD1 should be plain column names
            ' rather than expressions.
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' FIELDNOT is the whole WHERE condition as raw SQL text, for example "Active = 1". The rows
    ''' are always ordered by FIELD1, the value column.
    ''' </summary>
    Sub FILLCOMBOBOX66(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELDNOT As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim strsql1 As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & _
                                " FROM " & TABLE & " WHERE  " & FIELDNOT & " Order By " & FIELD1 & "  "
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds a second condition, FIELD4 = FIELD5, to the parameterised FIELD2 filter, and always
    ''' orders by FIELD1.
    ''' </summary>
    Sub FILLCOMBOBOX8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            ' FIELD5 is inserted as literal SQL, not as a parameter. Callers must pass it already
            ' in SQL form: a number like 3, a quoted string like 'A', or another column name.
            Dim strsql1 As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & _
                                " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value and " & FIELD4 & "= " & FIELD5 & " " & _
                                " Order By  " & FIELD1 & " "
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@Value", If(FIELD3, ""))
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Lists the distinct batch numbers held in Quantity for one item in one branch and warehouse.
    ''' Each batch number is both the displayed text and the value.
    ''' </summary>
    Sub GetBatchNo(ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim strsql1 As String = "SELECT DISTINCT BatchNo" & _
                                " FROM Quantity WHERE  ItemID=@ItemID and BranchID= @BranchID and WareHouseID=@WareHouseID"
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@ItemID", If(FIELD1, ""))
            dp.SelectCommand.Parameters.AddWithValue("@BranchID", If(FIELD2, ""))
            dp.SelectCommand.Parameters.AddWithValue("@WareHouseID", If(FIELD3, ""))
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = "BatchNo"
            COMBO.ValueMember = "BatchNo"
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same as the warehouse overload, but without the WareHouseID condition. A batch stored in
    ''' several warehouses of the branch therefore appears only once, because of DISTINCT.
    ''' </summary>
    Sub GetBatchNo(ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim strsql1 As String = "SELECT DISTINCT BatchNo" & _
                                " FROM Quantity WHERE  ItemID=@ItemID and BranchID= @BranchID"
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@ItemID", If(FIELD1, ""))
            dp.SelectCommand.Parameters.AddWithValue("@BranchID", If(FIELD2, ""))
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = "BatchNo"
            COMBO.ValueMember = "BatchNo"
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Overload of the two-filter fill that takes the ordering from the caller. Ord is appended
    ''' verbatim after the FIELD4 = FIELD5 condition, so "" gives an unordered result.
    ''' </summary>
    Sub FILLCOMBOBOX8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal Ord As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim strsql1 As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & _
                                " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value and " & FIELD4 & "= " & FIELD5 & " " & Ord & " "
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@Value", If(FIELD3, ""))
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Unit list with the same two filters as FILLCOMBOBOX8. Qty is added to the select list so the
    ''' rows can be ordered by it.
    ''' </summary>
    Sub FILLCOMBOBOXUNIT8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal Ord As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            Dim strsql1 As String = ""
            ' Ord works only as a switch here; its text is never put into the SQL. An empty value
            ' orders by Qty ascending. Any non-empty value, for example "1", also selects
            ' UnitDefaut and sorts on it descending first, so the higher UnitDefaut rows head the
            ' list before the Qty order applies.
            If Ord = "" Then
                strsql1 = "SELECT DISTINCT " & FIELD & "," & FIELD1 & ",Qty" & _
                                       " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value and " & FIELD4 & "= " & FIELD5 & " Order By Qty"
            Else
                strsql1 = "SELECT DISTINCT " & FIELD & "," & FIELD1 & ",Qty,UnitDefaut" & _
                                       " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value and " & FIELD4 & "= " & FIELD5 & " Order By UnitDefaut DESC,Qty"
            End If
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@Value", If(FIELD3, ""))
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds the pairs whose FIELD2 matches FIELD3 or is 0, and that also satisfy FIELD4 = FIELD5.
    ''' With FIELD3 = "5", rows with FIELD2 5 and rows with FIELD2 0 are both listed.
    ''' </summary>
    Sub FILLCOMBOBOXCostCenter(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            ' The brackets keep the OR inside its own group. Without them, "a or b and c" would
            ' apply the FIELD4 condition only to the FIELD2 = 0 branch.
            Dim strsql1 As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & _
                                " FROM " & TABLE & " WHERE  (" & FIELD2 & "=@Value or " & FIELD2 & "= 0) and " & FIELD4 & "= " & FIELD5 & ""
            Dim dp As New SqlDataAdapter(strsql1, SqlConstring)
            dp.SelectCommand.Parameters.AddWithValue("@Value", If(FIELD3, ""))
            dp.Fill(ds, "TBL")
            COMBO.DataSource = ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            dp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns FIELD from the first row where FIELD1 equals FIELD2 and FIELD3 = FIELD4. FIELD4 is
    ''' raw SQL text. The function has no As clause, so it returns Object: "" when no row matches,
    ''' otherwise the raw column value, which may be DBNull.
    ''' </summary>
    Public Function GetEnter6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String)
        Try
            GetEnter6 = ""
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "SELECT " & FIELD & " FROM " & TABLE & " WHERE  " & FIELD1 & "=@Value and " & FIELD3 & "=" & FIELD4 & ""
            cmd.Parameters.AddWithValue("@Value", If(FIELD2, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' The column is read by name, so FIELD must be a result column name. An expression
                ' without that name makes the reader lookup throw, and the function then returns
                ' "".
                GetEnter6 = dr(If(FIELD, ""))
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Like GetEnter6, with one more raw-text equality, FIELD5 = FIELD6. Both right-hand sides are
    ''' inserted into the SQL unquoted.
    ''' </summary>
    Public Function GetEnter8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String)
        Try
            GetEnter8 = ""
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "SELECT " & FIELD & " FROM " & TABLE & " WHERE  " & FIELD1 & "=@Value and " & FIELD3 & "=" & FIELD4 & " and " & FIELD5 & "=" & FIELD6 & " "
            cmd.Parameters.AddWithValue("@Value", If(FIELD2, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                GetEnter8 = dr(If(FIELD, ""))
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Three raw-text equalities are added to the parameterised FIELD1 filter.
    ''' </summary>
    Public Function GetEnter10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal FIELD8 As String)
        Try
            GetEnter10 = ""
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "SELECT " & FIELD & " FROM " & TABLE & " WHERE  " & FIELD1 & "=@Value and " & FIELD3 & "=" & FIELD4 & " and " & FIELD5 & "=" & FIELD6 & " and " & FIELD7 & "=" & FIELD8 & " "
            cmd.Parameters.AddWithValue("@Value", If(FIELD2, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' This reads the first column by position and converts it with ToString, so FIELD
                ' may be an expression, and a NULL comes back as "" rather than DBNull.
                GetEnter10 = dr(0).ToString
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the next integer after the highest value of Filed1 in Tab. The column is cast to Int
    ''' first, so text columns holding digits compare numerically.
    ''' </summary>
    Function MaxRecordC2(ByVal Tab As String, ByVal Filed1 As String)
        Try
            Dim conn As New SqlConnection
            MaxRecordC2 = 1
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            ' The cast changes the result for text columns. For stored values "9" and "10", MAX on
            ' the text is "9", while MAX on the cast values is 10, so this function returns 11. A
            ' value that cannot be cast makes the query fail, and the function returns 1.
            cmd.CommandText = "select max(Cast(" & Filed1 & " as Int)) As Max from " & Tab & " "
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                ' MAX over no rows gives NULL. NULL.ToString is "" and Val("") is 0, so an empty
                ' table yields 1; a maximum of 57 yields 58.
                MaxRecordC2 = Val(dr(0).ToString) + 1
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Next value after MAX(Filed1) with no cast. It suits numeric columns; on a text column it
    ''' follows the text ordering shown in MaxRecordC2.
    ''' </summary>
    Function MaxRecord2(ByVal Tab As String, ByVal Filed1 As String)
        Try
            Dim conn As New SqlConnection
            MaxRecord2 = 1
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "select max(" & Filed1 & ") As Max from " & Tab & " "
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                MaxRecord2 = Val(dr(0).ToString) + 1
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Next value after MAX(Filed1), counted only among rows whose Filed2 equals Filed3. Each group
    ''' gets its own sequence, and a group with no rows starts at 1.
    ''' </summary>
    Function MaxRecord4(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String)
        Try
            Dim conn As New SqlConnection
            MaxRecord4 = 1
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "select max(" & Filed1 & ") As Max from " & Tab & " where " & Filed2 & "=@Value1"
            cmd.Parameters.AddWithValue("@Value1", If(Filed3, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                MaxRecord4 = Val(dr(0).ToString) + 1
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Same as MaxRecord4, but the group is defined by two parameterised equalities, Filed2 =
    ''' Filed3 and Filed4 = Filed5.
    ''' </summary>
    Function MaxRecord6(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String)
        Try
            Dim conn As New SqlConnection
            MaxRecord6 = 1
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "select max(" & Filed1 & ") As Max from " & Tab & " where " & Filed2 & "=@Value1 and " & Filed4 & "=@Value2"
            cmd.Parameters.AddWithValue("@Value1", If(Filed3, ""))
            cmd.Parameters.AddWithValue("@Value2", If(Filed5, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                MaxRecord6 = Val(dr(0).ToString) + 1
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Groups by three parameterised equalities (Filed2/Filed3, Filed4/Filed5, Filed6/Filed7) and
    ''' returns the group's maximum Filed1 plus 1, or 1 for a new group.
    ''' </summary>
    Function MaxRecord8(ByVal Tab As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Filed4 As String, ByVal Filed5 As String, ByVal Filed6 As String, ByVal Filed7 As String)
        Try
            Dim conn As New SqlConnection
            MaxRecord8 = 1
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.CommandText = "select max(" & Filed1 & ") As Max from " & Tab & " where " & Filed2 & "=@Value1 and " & Filed4 & "=@Value2 and " & Filed6 & "=@Value3 "
            cmd.Parameters.AddWithValue("@Value1", If(Filed3, ""))
            cmd.Parameters.AddWithValue("@Value2", If(Filed5, ""))
            cmd.Parameters.AddWithValue("@Value3", If(Filed7, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                MaxRecord8 = Val(dr(0).ToString) + 1
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns the InvHashXml stored on the most recently cleared invoice of the same branch,
    ''' FrmValue and tax type, leaving InvoiceID out when the latest date is found. It returns ""
    ''' when there is no such invoice.
    ''' </summary>
    Public Function GetHashInvoice(ByVal BranchID As String, ByVal FrmValue As String, ByVal InvoiceID As String, ByVal TypeInvoice As String)
        Try
            GetHashInvoice = ""
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            ' The subquery finds the latest ClearanceDate among the other invoices, and the outer
            ' query fetches the rows carrying that date. With no other invoices the subquery
            ' yields NULL, "ClearanceDate = NULL" matches nothing, and the result stays "".
            cmd.CommandText = "Select InvHashXml from AllInvoices where BranchID=@BranchID and FrmValue=@FrmValue and InvoiceTypeTax=@TypeInvoice and ClearanceDate=" & _
                                                                                                "(Select Max(ClearanceDate) from AllInvoices Where BranchID=@BranchID and FrmValue=@FrmValue and InvoiceTypeTax=@TypeInvoice and InvoiceID<>@InvoiceID)"
            cmd.Parameters.AddWithValue("@BranchID", If(BranchID, ""))
            cmd.Parameters.AddWithValue("@FrmValue", If(FrmValue, ""))
            cmd.Parameters.AddWithValue("@TypeInvoice", If(TypeInvoice, ""))
            cmd.Parameters.AddWithValue("@InvoiceID", If(InvoiceID, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            ' Only the first returned row is read, so when several invoices share the latest
            ' ClearanceDate, the hash comes from whichever row the server returns first.
            If dr.Read Then
                GetHashInvoice = dr("InvHashXml").ToString
            End If
            cmd.Dispose()
            dr.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function

End Class
