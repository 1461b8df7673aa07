' Loads lookup values from the SQL Server database named by SqlConstring and pushes them into
' callers' controls. The scalar functions each open a connection, read one column of one row, and
' return a numeric default when no row is found. The FILL* and FillDataSet* methods bind a query
' result to any object exposing DataSource, DisplayMember and ValueMember. BuildNodes grows a
' TreeView branch from TreeAccount recursively. SetAutoCompleteT fills autocomplete lists instead
' of binding data. Every member wraps its work in Try with an empty Catch, so a failure leaves the
' return value or control as it was at that point.
Imports System.Data.SqlClient

Partial Public Class ClsClasses


    ''' <summary>
    ''' Returns 1 when the customer has no row; otherwise returns Val of DiscountPriceType, so a
    ''' non-numeric value such as "x" yields 0. The result is Object, and any exception returns
    ''' whatever was assigned before it.
    ''' </summary>
    Public Function DiscountCustomerType(ByVal CustID As String)
        Try
            DiscountCustomerType = 1
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim da As New SqlClient.SqlCommand
            da.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            da.CommandText = "SELECT DiscountPriceType FROM ProviderCustomers WHERE ProviderCustomerID= @CustID "
            da.Parameters.AddWithValue("@CustID", CustID)
            Dim all As SqlClient.SqlDataReader = da.ExecuteReader
            If all.Read Then
                DiscountCustomerType = Val(all.Item("DiscountPriceType").ToString)
            End If
            da.Dispose() : all.Close() : cn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' type is a String compared with 0 and 1, so "0" selects DiscountCash and "1" selects
    ''' DiscountCredit. Any other value leaves CommandText empty, ExecuteReader throws, and the
    ''' caught exception leaves the String "0". A found row returns a Double from Val rather than a
    ''' String.
    ''' </summary>
    Public Function DiscountUser(ByVal UserID As String, ByVal BranID As String, ByVal type As String)
        Try
            DiscountUser = "0"
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim da As New SqlClient.SqlCommand
            da.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The same test on type runs again after the read, so the column read always matches
            ' the one selected here.
            If type = 0 Then
                da.CommandText = "SELECT DiscountCash FROM UsersData WHERE UserID= @UserID "
            ElseIf type = 1 Then
                da.CommandText = "SELECT DiscountCredit  FROM UsersData WHERE UserID= @UserID "
            End If
            da.Parameters.AddWithValue("@UserID", UserID)
            Dim all As SqlClient.SqlDataReader = da.ExecuteReader
            If all.Read Then
                If type = 0 Then
                    DiscountUser = Val(all.Item("DiscountCash").ToString())
                ElseIf type = 1 Then
                    DiscountUser = Val(all.Item("DiscountCredit").ToString())
                End If

            End If
            da.Dispose() : all.Close() : cn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the account's LevelAccount plus one, because the default of 1 is added to rather
    ''' than replaced. For example, a stored level of 3 returns 4, and an unknown AccID returns 1.
    ''' </summary>
    Public Function ShowLevelAccount(ByVal AccountNo As String)
        Try
            ShowLevelAccount = 1
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim da As New SqlClient.SqlCommand
            da.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()

            da.CommandText = "Select LevelAccount from TreeAccount where  AccID=@AccountNo"
            da.Parameters.AddWithValue("@AccountNo", AccountNo)
            Dim all As SqlClient.SqlDataReader = da.ExecuteReader
            If all.Read Then
                ShowLevelAccount += Val(all.Item("LevelAccount").ToString)
            End If
            da.Dispose() : all.Close() : cn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs "select * from TreeAccount where" followed by the caller's text and one appended single
    ''' quote. The caller's clause must therefore end inside an open string literal, for example
    ''' "AccID='12", which becomes AccID='12'. When the clause is empty or the query fails, the
    ''' caught exception leaves the function returning Nothing.
    ''' </summary>
    Public Function AllPermissionsList(ByVal where_clause As String) As DataSet
        Try

            If where_clause.Length > 0 Then
                where_clause = where_clause
            Else

            End If

            Dim strSQL As String =
    "select * from  TreeAccount " &
    "where " & where_clause & "'"

            Dim da As SqlDataAdapter = New SqlDataAdapter(strSQL, SqlConstring)
            Dim ds As DataSet = New DataSet
            da.Fill(ds)
            Return ds
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Adds one child node for each TreeAccount row whose MainAccountNo equals the parent's id,
    ''' then calls itself on that child. This builds the subtree depth first, with one query per
    ''' node. Recursion stops at accounts that no row names as MainAccountNo.
    ''' </summary>
    Sub BuildNodes(ByVal ParentNode As TreeNode)
        Try

            Dim ds As DataSet ' holds db result
            ds = New DataSet
            Dim da As SqlDataAdapter = New SqlDataAdapter("select * from  TreeAccount where MainAccountNo=@MainAccountNo", SqlConstring)
            ' Node names are "Node" plus AccID, so Mid from position 5 drops that four-character
            ' prefix. For example, "Node1201" gives "1201". The root node passed in must follow
            ' the same naming.
            da.SelectCommand.Parameters.AddWithValue("@MainAccountNo", Mid(ParentNode.Name, 5))
            da.Fill(ds)
            da.Dispose()
            For Each orow As DataRow In ds.Tables(0).Rows

                Dim smallNode As New TreeNode
                smallNode.Name = "Node" & orow.Item("AccID").ToString
                smallNode.Text = " " & orow.Item("AccID").ToString & " || " & orow.Item("AccName").ToString
                ' The string is compared with numbers, so "0", "1" and "2" select black, blue and
                ' maroon. Any other value keeps the node's default colour.
                If orow("MainFinalAccount").ToString = 0 Then
                    smallNode.ForeColor = Color.Black
                ElseIf orow("MainFinalAccount").ToString = 1 Then
                    smallNode.ForeColor = Color.Blue
                ElseIf orow("MainFinalAccount").ToString = 2 Then
                    smallNode.ForeColor = Color.Maroon
                End If
                smallNode.Checked = False
                ParentNode.Nodes.Add(smallNode)
                ' The child is attached before recursing, so a failure deeper down keeps the nodes
                ' already added. The empty Catch at each level means a failing child query ends
                ' only that level's loop.
                BuildNodes(smallNode)
            Next
            ds = Nothing
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds MainData names and codes with MFrmValue 2 whose code appears in the Items column named
    ''' by FIELD. FIELD is inserted as SQL text, so it must be a valid column name.
    ''' </summary>
    Public Sub FILLCOMBOBOXITEMSGROUP(ByVal FIELD As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT MName ,MDCode from MainData where MFrmValue=2 and MDCode in (select " & FIELD & " from Items)"
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = "MName"
            COMBO.ValueMember = "MDCode"
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds the two named TreeAccount columns, excluding the row whose AccID is '0', with FIELD
    ''' shown and FIELD1 as the value.
    ''' </summary>
    Public Sub FILLCOMBOBOXACC4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT " & FIELD & "," & FIELD1 & " FROM TreeAccount Where AccID <>'0'"
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds distinct FIELD/FIELD1 pairs from Items that have a Quantity row for branch FIELD2.
    ''' Only the branch id is sent as a parameter; the column names are spliced into the text.
    ''' </summary>
    Public Sub FILLCOMBOBOXNEW6(ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal COMBO As Object, ByVal COMBO1 As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM Items  where ItemID in (Select ItemID from Quantity where BranchID=@BranchID) "
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.SelectCommand.Parameters.AddWithValue("@BranchID", FIELD2)
            DB.Fill(DS, "TBL")
            ' DisplayMember and ValueMember are set before DataSource, so the control binds once
            ' with the intended columns.
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = DS.Tables("TBL")

            ' The second control shows and returns FIELD1. Both controls get the same DataTable,
            ' so in a shared WinForms binding context they move to the same row together.
            COMBO1.DisplayMember = FIELD1
            COMBO1.ValueMember = FIELD1
            COMBO1.DataSource = DS.Tables("TBL")
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Binds distinct FIELD/FIELD1 pairs from any table, with no filter. The table and column names
    ''' are taken as SQL text.
    ''' </summary>
    Public Sub FILLCOMBOBOX4(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Concatenates FIELD, a space and FIELD1 into a single column aliased as FIELD, filtered by
    ''' FIELD2 equal to the bound FIELD3. SQL's + concatenates only when both columns are character
    ''' types.
    ''' </summary>
    Public Sub FILLCOMBOBOXITEMS(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT DISTINCT " & FIELD & " + ' '  + " & FIELD1 & " AS " & FIELD & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value  "
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.SelectCommand.Parameters.AddWithValue("@Value", FIELD3)
            DB.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value  "
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.SelectCommand.Parameters.AddWithValue("@Value", FIELD3)
            DB.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This adds ORDER BY on FIELD1 to the filtered DISTINCT query. The query is valid because
    ''' FIELD1 is in the select list.
    ''' </summary>
    Public Sub FILLCOMBOBOXORDERBY6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet
            Dim SQLText As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value Order By " & FIELD1 & " "
            Dim DB As New SqlDataAdapter(SQLText, SqlConstring)
            DB.SelectCommand.Parameters.AddWithValue("@Value", FIELD3)
            DB.Fill(DS, "TBL")
            COMBO.DataSource = DS.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            DB.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' T selects the column layout: "0" gives ItemID, ItemName, ItemNameEng, and "1" gives the
    ''' language's name column followed by ItemID twice. Any other T, or an unmatched language,
    ''' leaves strSQL empty, so Fill throws and neither control is touched.
    ''' </summary>
    Public Sub FillDataSetItems(ByRef CobBox As Object, ByRef CobBox1 As Object, T As String)
        Try

            Dim strSQL As String = ""
            If T = "0" Then
                strSQL = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            ElseIf T = "1" Then
                If currentLanguage = "ar-Sa" Then
                    strSQL = "SELECT ItemName,ItemID,ItemID FROM Items"
                ElseIf currentLanguage = "en-Us" Then
                    strSQL = "SELECT ItemNameEng,ItemID,ItemID FROM Items"

                End If
            End If
            Dim SqlCon As SqlConnection = New SqlConnection(SqlConstring)
            Dim da As SqlDataAdapter = New SqlDataAdapter(strSQL, SqlCon)
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable = New DataTable
            ' The table is stored as "Codes" and later read as "codes". DataSet table lookup
            ' ignores case when only one table matches, so both names find it.
            da.Fill(ds, "Codes")
            ' Columns are added by name only, so the copy holds String columns whatever types the
            ' query returned. The rows are copied by position into this table.
            dt.Columns.Add(ds.Tables("codes").Columns(0).ColumnName)
            dt.Columns.Add(ds.Tables("codes").Columns(1).ColumnName)
            dt.Columns.Add(ds.Tables("codes").Columns(2).ColumnName)

            For Each MyBookRow As DataRow In ds.Tables("Codes").Rows
                Dim NewBookRow As DataRow = dt.NewRow
                NewBookRow(ds.Tables("codes").Columns(0).ColumnName) = MyBookRow(ds.Tables("codes").Columns(0).ColumnName)
                NewBookRow(ds.Tables("codes").Columns(1).ColumnName) = MyBookRow(ds.Tables("codes").Columns(1).ColumnName)
                NewBookRow(ds.Tables("codes").Columns(2).ColumnName) = MyBookRow(ds.Tables("codes").Columns(2).ColumnName)
                dt.Rows.Add(NewBookRow)
            Next
            If CobBox Is Nothing Then
            Else

                ' Under ar-Sa the display column is index 1, under en-Us index 2, and the value
                ' column is always index 0. Other languages leave DisplayMember unset.
                With CobBox
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .DisplayMember = ds.Tables("codes").Columns(2).ColumnName
                    End If
                    .ValueMember = ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = dt
                End With

            End If
            ' Both controls are bound to the same copied table dt.
            If CobBox1 Is Nothing Then
            Else
                With CobBox1
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .DisplayMember = ds.Tables("codes").Columns(2).ColumnName
                    End If

                    .ValueMember = ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = dt
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as FillDataSetItems with T "0", except the second control is reversed: it shows ItemID
    ''' and returns the item name in the current language.
    ''' </summary>
    Public Sub FillDataSetItems2(ByRef CobBox As Object, ByRef CobBox1 As Object)
        Try

            Dim strSQL As String = "SELECT ItemID,ItemName,ItemNameEng FROM Items"

            Dim SqlCon As SqlConnection = New SqlConnection(SqlConstring)
            Dim da As SqlDataAdapter = New SqlDataAdapter(strSQL, SqlCon)
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable = New DataTable
            da.Fill(ds, "Codes")
            dt.Columns.Add(ds.Tables("codes").Columns(0).ColumnName)
            dt.Columns.Add(ds.Tables("codes").Columns(1).ColumnName)
            dt.Columns.Add(ds.Tables("codes").Columns(2).ColumnName)

            For Each MyBookRow As DataRow In ds.Tables("Codes").Rows
                Dim NewBookRow As DataRow = dt.NewRow
                NewBookRow(ds.Tables("codes").Columns(0).ColumnName) = MyBookRow(ds.Tables("codes").Columns(0).ColumnName)
                NewBookRow(ds.Tables("codes").Columns(1).ColumnName) = MyBookRow(ds.Tables("codes").Columns(1).ColumnName)
                NewBookRow(ds.Tables("codes").Columns(2).ColumnName) = MyBookRow(ds.Tables("codes").Columns(2).ColumnName)
                dt.Rows.Add(NewBookRow)
            Next
            If CobBox Is Nothing Then
            Else

                With CobBox
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .DisplayMember = ds.Tables("codes").Columns(2).ColumnName
                    End If
                    .ValueMember = ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = dt
                End With

            End If
            If CobBox1 Is Nothing Then
            Else
                With CobBox1


                    .DisplayMember = ds.Tables("codes").Columns(0).ColumnName
                    If currentLanguage = "ar-Sa" Then
                        .ValueMember = ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .ValueMember = ds.Tables("codes").Columns(2).ColumnName
                    End If
                    .DataSource = dt
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetAutoCompleteT(ByRef CobBox As Object, ByRef CobBox1 As Object, ByVal Ty As String, ByVal BrID As String)
        Try
            Dim AutoCollect As AutoCompleteStringCollection = New AutoCompleteStringCollection
            Dim AutoCollectArName As AutoCompleteStringCollection = New AutoCompleteStringCollection
            Dim strSQL = ""
            Dim tyValues As String() = Ty.Split(","c)
            Dim tyParams(tyValues.Length - 1) As String
            For i As Integer = 0 To tyValues.Length - 1
                tyParams(i) = "@Ty" & i.ToString()
            Next
            Dim tyList As String = String.Join(",", tyParams)
            ' An empty BrID skips the Quantity filter, so items from every branch are included.
            If BrID = "" Then
                strSQL = "SELECT ItemID,ItemName,ItemNameEng FROM Items where TypeItems in  (" & tyList & ")"

            Else
                strSQL = "SELECT ItemID,ItemName,ItemNameEng FROM Items where TypeItems in  (" & tyList & ")" & " and ItemID In (Select ItemID from Quantity Where BranchID=@BranchID)"
            End If

            Dim SqlCon As SqlConnection = New SqlConnection(SqlConstring)
            Dim da As SqlDataAdapter = New SqlDataAdapter(strSQL, SqlCon)
            For i As Integer = 0 To tyValues.Length - 1
                da.SelectCommand.Parameters.AddWithValue(tyParams(i), tyValues(i).Trim().Trim("'"c))
            Next
            ' The branch parameter is added only when the SQL text references it, matching the
            ' branch chosen above.
            If BrID <> "" Then da.SelectCommand.Parameters.AddWithValue("@BranchID", BrID)
            Dim ds As DataSet = New DataSet
            da.Fill(ds)

            ' The first control suggests item ids from column 0. Each control gets its own new
            ' collection, so earlier suggestions are replaced rather than added to.
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                AutoCollect.Add(ds.Tables(0).Rows(i).Item(0).ToString)
            Next
            With CobBox
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = AutoCollect
            End With
            ' The second control suggests Arabic names under ar-Sa and English names under en-Us.
            ' Any other language leaves its list empty, although it is still assigned.
            If currentLanguage = "ar-Sa" Then
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    AutoCollectArName.Add(ds.Tables(0).Rows(i).Item(1).ToString)
                Next
            ElseIf currentLanguage = "en-Us" Then
                For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                    AutoCollectArName.Add(ds.Tables(0).Rows(i).Item(2).ToString)
                Next
            End If

            With CobBox1
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = AutoCollectArName
            End With
        Catch ex As Exception
        End Try
    End Sub


End Class
