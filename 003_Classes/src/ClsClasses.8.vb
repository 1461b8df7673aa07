' Writes audit and archive rows to SQL Server and finds where a row sits within a query's result.
' SaveDocmentArchvie reads a file from disk into bytes and stores it in DocumentArchive with its
' file name and the caller's metadata, deleting an earlier row first when an ID is given. The four
' SaveAllTransfer variants each insert one activity row into AllTransUser, stamped with the
' current date, time, user and machine name. The Doc variants add before and after amount, count
' and date values, and the Items variants add an AllBranch value; the two variants without Items
' also update UsersLogin when TypeFormR is -1. Each method opens its own connection from the
' class's SqlConstring and closes it on the normal path. The Save methods swallow every exception
' and return Nothing, while GetCount lets errors reach its caller.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.IO
Imports System.Management
Imports MessagingToolkit.QRCode
Imports MessagingToolkit.QRCode.Codec
Partial Public Class ClsClasses
    ''' <summary>
    ''' Archives the file at PathR as a DocumentArchive row. When IDR is not empty, the row with
    ''' that ID is deleted first, so the insert takes its place. Only the file name part of PathR is
    ''' stored as text, and the file's full contents go in ImageDoc. Failures at any step are
    ''' swallowed, and the function returns Nothing, so callers get no sign of success.
    ''' </summary>
    Public Function SaveDocmentArchvie(ByVal InvoiceNoR As String, ByVal TitleR As String, ByVal NotesR As String, _
                                       ByVal FrmR As String, ByVal PathR As String, ByVal IDR As String)
        ' Holds the String array from splitting PathR. Because it is typed Object, its Length and
        ' element access at the insert are resolved late-bound.
        Dim strlenth As Object
        Dim ImageData As Byte() = Nothing
        Try
            ' Opens the file read-only. A missing or locked file throws here, and the outer Catch
            ' then skips the whole save, including the delete and the insert.
            Dim fi As New System.IO.FileStream(PathR, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim br As New System.IO.BinaryReader(fi)
            ' A VB array declaration gives the upper bound, not the size, so Length - 1 yields
            ' exactly Length bytes; for example, a 2048-byte file gives indices 0 to 2047.
            ImageData = New Byte(fi.Length - 1) {}
            br.Read(ImageData, 0, fi.Length)

            ' Splitting on backslash makes the last element the bare file name; for example,
            ' C:\Scans\inv12.pdf stores inv12.pdf in PathDoc. A path with no backslash yields a
            ' one-element array holding the whole string.
            strlenth = PathR.Split("\")

            Dim conn As SqlConnection

            conn = New SqlConnection()
            conn.ConnectionString = SqlConstring
            ' The connection was created just above, so it is always Closed here and is always
            ' opened. A failure to connect throws to the outer Catch.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Dim comm As SqlCommand
            comm = New SqlCommand()
            comm.Connection = conn
            comm.CommandType = CommandType.Text

            ' This inner Try catches any failure in the SQL statements, so the Dispose and Close
            ' below still run.
            Try
                Dim i As Integer
                ' In VB, Nothing compares equal to an empty string, so both a null and an empty
                ' IDR skip the delete and the call only inserts.
                If IDR <> "" Then
                    comm.Parameters.Clear()
                    ' The delete and the insert share no transaction. If the insert then fails,
                    ' the old row stays deleted.
                    comm.CommandText = "Delete from DocumentArchive where ID=@ID"
                    comm.Parameters.AddWithValue("@ID", IDR)
                    i = comm.ExecuteNonQuery()
                End If


                ' Clearing removes the @ID parameter, so the insert's parameters start at index 0.
                ' The index-based assignments below depend on that.
                comm.Parameters.Clear()
                comm.CommandText = ("INSERT INTO [DocumentArchive]" _
                                        & "([BranchID],[FinancialID],[UserID],[FrmValue],[DocNo],[PathDoc],[ImageDoc],[Notes]" _
                                        & ",[TitelDoc],[DateInsert],[TimeInsert]) VALUES (@BranchID,@FinancialID,@UserID" _
                                        & ",@FrmValue,@DocNo,@PathDoc,@ImageDoc,@Notes,@TitelDoc,@DateInsert,@TimeInsert)")
                ' Parameters are added in the same order in which their values are later set, by
                ' index 0 to 10. Reordering either list shifts values into the wrong columns.
                comm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@PathDoc", SqlDbType.NText).Direction = ParameterDirection.Input
                comm.Parameters.Add("@ImageDoc", SqlDbType.Binary).Direction = ParameterDirection.Input
                comm.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TitelDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@DateInsert", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                ' BranchID, FinancialID and UserLoginID come from the class instance, not from the
                ' arguments.
                comm.Parameters(0).Value = BranchID
                comm.Parameters(1).Value = FinancialID
                comm.Parameters(2).Value = UserLoginID
                ' FrmR and InvoiceNoR are strings bound to Int parameters, so they must hold
                ' integer text; a non-numeric value fails when the command executes, and that
                ' failure is swallowed.
                comm.Parameters(3).Value = FrmR
                comm.Parameters(4).Value = InvoiceNoR
                ' Takes the last split element, which is the file name.
                comm.Parameters(5).Value = strlenth(strlenth.length - 1)
                comm.Parameters(6).Value = ImageData
                comm.Parameters(7).Value = NotesR
                comm.Parameters(8).Value = TitleR
                ' Date and time are stored as formatted text, not as datetime. hh with tt gives a
                ' 12-hour clock with an AM/PM designator; for example, 14:05:09 becomes 02:05:09
                ' PM.
                comm.Parameters(9).Value = Format(Now, "yyyy/MM/dd")
                comm.Parameters(10).Value = Format(Now, "hh:mm:ss tt")

                i = comm.ExecuteNonQuery()

            Catch ex As Exception
            End Try

            ' Reached after the inner Try whether or not the statements succeeded.
            comm.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Logs one user action as an AllTransUser row. When TypeFormR is -1, it also records a login
    ''' or logout in UsersLogin: NameButtonR 0 marks the current user as logged in on this machine,
    ''' and 2 marks them as logged out. Other NameButtonR values only write the log row. BrID goes
    ''' into the log row, while UsersLogin uses the class's BranchID.
    ''' </summary>
    Public Function SaveAllTransfer(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer, ByVal InvoiceNo As String, ByVal BrID As String)
        Try
            Dim conn As SqlConnection
            Dim comm As SqlCommand

            conn = New SqlConnection()
            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            comm = New SqlCommand()
            comm.Connection = conn
            comm.CommandType = CommandType.Text

            Try
                Dim i As Integer
                comm.Parameters.Clear()
                ' Ten columns, matched by position to parameters 0 to 9 below.
                comm.CommandText = ("INSERT INTO [AllTransUser]" _
                         & "([DateCreate],[TimeCreate],[UserID],[DisForm]" _
                         & ",[TypeForm],[NameButton],[BranchID],[Status],[No]" _
                         & ",[PcName]) VALUES (@DateCreate,@TimeCreate" _
                         & ",@UserID,@DisForm,@TypeForm,@NameButton" _
                         & ",@BranchID,@Status,@No,@PcName)")
                comm.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                ' The Bit parameter is later given the strings True or False, which ADO.NET
                ' converts to 1 or 0.
                comm.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                comm.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                comm.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                comm.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                comm.Parameters(2).Value = UserLoginID
                comm.Parameters(3).Value = DisFormR
                comm.Parameters(4).Value = TypeFormR
                comm.Parameters(5).Value = NameButtonR
                ' BrID is a string bound to an Int parameter, so it must be integer text.
                comm.Parameters(6).Value = BrID

                ' TypeFormR is an Integer compared with the text -1. VB converts between the two,
                ' so this is true only for -1, the same value that gates the UsersLogin step
                ' below.
                If TypeFormR = "-1" Then
                    comm.Parameters(7).Value = "True"
                Else
                    comm.Parameters(7).Value = "False"
                End If
                comm.Parameters(8).Value = InvoiceNo
                ' The local machine name is recorded as PcName. The UsersLogin step below also
                ' records it as ServerName.
                comm.Parameters(9).Value = My.Computer.Name


                i = comm.ExecuteNonQuery()
                ' Runs only after the log insert has returned. If the insert throws, control jumps
                ' to the Catch further down, and UsersLogin is left untouched.
                If TypeFormR = "-1" Then
                    ' This Try has its own Catch, so a UsersLogin failure leaves the already
                    ' inserted log row in place.
                    Try
                        comm.Parameters.Clear()
                        ' A login refreshes the existing UsersLogin row: status 1, the current
                        ' branch, this machine, and the current date and time.
                        If NameButtonR = 0 Then
                            comm.CommandText = "Update UsersLogin set StatsUser=1,BranchID=@BranchID,ServerName=@ServerName ,DateLogin=@DateLogin,TimeLogin=@TimeLogin where UserID=@UserID"
                            comm.Parameters.AddWithValue("@BranchID", BranchID)
                            comm.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                            comm.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                            comm.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                            comm.Parameters.AddWithValue("@UserID", UserLoginID)
                            i = comm.ExecuteNonQuery()
                        ElseIf NameButtonR = 2 Then
                            ' A logout only resets the status flag and leaves the other columns as
                            ' they were.
                            comm.CommandText = "Update UsersLogin set StatsUser=0 where UserID=@UserID"
                            comm.Parameters.AddWithValue("@UserID", UserLoginID)
                            i = comm.ExecuteNonQuery()
                        End If

                        ' i holds the row count of whichever statement ran last, and 0 means the
                        ' update matched no user. For NameButtonR values other than 0 or 2, i
                        ' still holds the log insert's count, normally 1, so no row is created.
                        ' Example: on the first login of a user with no UsersLogin row, the update
                        ' returns 0 and the row is inserted with StatsUser 1.
                        If i = 0 Then
                            comm.Parameters.Clear()
                            ' Only a login creates a row; a logout for a user who has no row does
                            ' nothing.
                            If NameButtonR = 0 Then
                                comm.CommandText = "Insert Into UsersLogin ([UserID],[BranchID],[ServerName],[StatsUser],[DateLogin],[TimeLogin]) VALUES (@UserID,@BranchID,@ServerName,1,@DateLogin,@TimeLogin)"
                                comm.Parameters.AddWithValue("@UserID", UserLoginID)
                                comm.Parameters.AddWithValue("@BranchID", BranchID)
                                comm.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                                comm.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                                comm.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                                i = comm.ExecuteNonQuery()
                            End If

                        End If
                    Catch ex As Exception
                    End Try

                End If
            Catch ex As Exception
            End Try

            ' Runs on the normal path, after both inner Try blocks.
            comm.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Works like SaveAllTransfer, including the UsersLogin step for TypeFormR -1. The log row also
    ''' carries before and after values for a document's amount, count and date.
    ''' </summary>
    Public Function SaveAllTransferDoc(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer, ByVal InvoiceNo As String, ByVal BrID As String, ByVal AmountBefer As String, ByVal AmountAfter As String, ByVal CountReBefer As String, ByVal CountReAfter As String, ByVal DateBefer As String, ByVal DateAfter As String)
        Try
            Dim conn As SqlConnection
            Dim comm As SqlCommand

            conn = New SqlConnection()
            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            comm = New SqlCommand()
            comm.Connection = conn
            comm.CommandType = CommandType.Text

            Try
                Dim i As Integer
                comm.Parameters.Clear()
                ' Sixteen columns. Parameters 0 to 9 match SaveAllTransfer, and 10 to 15 hold the
                ' before and after values.
                comm.CommandText = ("INSERT INTO [AllTransUser]" _
                         & "([DateCreate],[TimeCreate],[UserID],[DisForm]" _
                         & ",[TypeForm],[NameButton],[BranchID],[Status],[No]" _
                         & ",[PcName],[BeforAmountDoc],[BeforCountReDoc],[BeforDateDoc],[AfterAmountDoc],[AfterCountReDoc],[AfterDateDoc]) VALUES (@DateCreate,@TimeCreate" _
                         & ",@UserID,@DisForm,@TypeForm,@NameButton" _
                         & ",@BranchID,@Status,@No,@PcName,@BeforAmountDoc,@BeforCountReDoc,@BeforDateDoc,@AfterAmountDoc,@AfterCountReDoc,@AfterDateDoc)")
                comm.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                comm.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' Amounts arrive as strings and are bound to Float, so they must be numeric text.
                comm.Parameters.Add("@BeforAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BeforCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BeforDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AfterAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AfterCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AfterDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                comm.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                comm.Parameters(2).Value = UserLoginID
                comm.Parameters(3).Value = DisFormR
                comm.Parameters(4).Value = TypeFormR
                comm.Parameters(5).Value = NameButtonR
                comm.Parameters(6).Value = BrID

                If TypeFormR = "-1" Then
                    comm.Parameters(7).Value = "True"
                Else
                    comm.Parameters(7).Value = "False"
                End If
                comm.Parameters(8).Value = InvoiceNo
                comm.Parameters(9).Value = My.Computer.Name
                comm.Parameters(10).Value = AmountBefer
                ' Val returns 0 for empty or non-numeric text, so a blank, zero or unparsable
                ' count is stored as NULL rather than 0. For example, 3 is stored as 3, while an
                ' empty string or 0 becomes NULL.
                If Val(CountReBefer) = 0 Then
                    comm.Parameters(11).Value = DBNull.Value
                Else
                    comm.Parameters(11).Value = CountReBefer
                End If
                ' Dates are passed through unchanged as text.
                comm.Parameters(12).Value = DateBefer
                comm.Parameters(13).Value = AmountAfter
                If Val(CountReAfter) = 0 Then
                    comm.Parameters(14).Value = DBNull.Value
                Else
                    comm.Parameters(14).Value = CountReAfter
                End If
                comm.Parameters(15).Value = DateAfter
                i = comm.ExecuteNonQuery()
                ' Same -1 gate and UsersLogin handling as in SaveAllTransfer.
                If TypeFormR = "-1" Then
                    Try
                        comm.Parameters.Clear()
                        If NameButtonR = 0 Then
                            comm.CommandText = "Update UsersLogin set StatsUser=1,BranchID=@BranchID,ServerName=@ServerName ,DateLogin=@DateLogin,TimeLogin=@TimeLogin where UserID=@UserID"
                            comm.Parameters.AddWithValue("@BranchID", BranchID)
                            comm.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                            comm.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                            comm.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                            comm.Parameters.AddWithValue("@UserID", UserLoginID)
                            i = comm.ExecuteNonQuery()
                        ElseIf NameButtonR = 2 Then
                            comm.CommandText = "Update UsersLogin set StatsUser=0 where UserID=@UserID"
                            comm.Parameters.AddWithValue("@UserID", UserLoginID)
                            i = comm.ExecuteNonQuery()
                        End If

                        ' Zero rows from the login update means no row exists yet for this user,
                        ' so one is inserted. A logout that matches nothing inserts nothing.
                        If i = 0 Then
                            comm.Parameters.Clear()
                            If NameButtonR = 0 Then
                                comm.CommandText = "Insert Into UsersLogin ([UserID],[BranchID],[ServerName],[StatsUser],[DateLogin],[TimeLogin]) VALUES (@UserID,@BranchID,@ServerName,1,@DateLogin,@TimeLogin)"
                                comm.Parameters.AddWithValue("@UserID", UserLoginID)
                                comm.Parameters.AddWithValue("@BranchID", BranchID)
                                comm.Parameters.AddWithValue("@ServerName", My.Computer.Name)
                                comm.Parameters.AddWithValue("@DateLogin", Format(Now, "yyyy/MM/dd"))
                                comm.Parameters.AddWithValue("@TimeLogin", Format(Now, "hh:mm:ss tt"))
                                i = comm.ExecuteNonQuery()
                            End If

                        End If
                    Catch ex As Exception
                    End Try

                End If
            Catch ex As Exception
            End Try

            comm.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Logs one AllTransUser row with Status always False and SpareNo stored in AllBranch. It never
    ''' touches UsersLogin, whatever TypeFormR is.
    ''' </summary>
    Public Function SaveAllTransferItems(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer, ByVal InvoiceNo As String, ByVal BrID As String, ByVal SpareNo As String)
        Try
            Dim conn As SqlConnection
            Dim comm As SqlCommand

            conn = New SqlConnection()
            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            comm = New SqlCommand()
            comm.Connection = conn
            comm.CommandType = CommandType.Text

            Try
                Dim i As Integer
                comm.Parameters.Clear()
                comm.CommandText = ("INSERT INTO [AllTransUser]" _
                         & "([DateCreate],[TimeCreate],[UserID],[DisForm]" _
                         & ",[TypeForm],[NameButton],[BranchID],[Status],[No]" _
                         & ",[AllBranch],[PcName]) VALUES (@DateCreate,@TimeCreate" _
                         & ",@UserID,@DisForm,@TypeForm,@NameButton" _
                         & ",@BranchID,@Status,@No,@AllBranch,@PcName)")
                comm.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                comm.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' AllBranch takes position 9, which moves PcName to index 10.
                comm.Parameters.Add("@AllBranch", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                comm.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                comm.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                comm.Parameters(2).Value = UserLoginID
                comm.Parameters(3).Value = DisFormR
                comm.Parameters(4).Value = TypeFormR
                comm.Parameters(5).Value = NameButtonR
                comm.Parameters(6).Value = BrID

                ' Status is fixed to False here. Unlike SaveAllTransfer, it does not depend on
                ' TypeFormR.
                comm.Parameters(7).Value = "False"
                comm.Parameters(8).Value = InvoiceNo
                comm.Parameters(9).Value = SpareNo
                comm.Parameters(10).Value = My.Computer.Name

                i = comm.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            comm.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Combines the AllBranch column of SaveAllTransferItems with the before and after columns of
    ''' SaveAllTransferDoc. Because AllBranch takes index 9, every later index is one higher than in
    ''' SaveAllTransferDoc; for example, the counts sit at 12 and 15 instead of 11 and 14. It never
    ''' updates UsersLogin.
    ''' </summary>
    Public Function SaveAllTransferItemsDoc(ByVal DisFormR As String, ByVal TypeFormR As Integer, ByVal NameButtonR As Integer, ByVal InvoiceNo As String, ByVal BrID As String, ByVal SpareNo As String, ByVal AmountBefer As String, ByVal AmountAfter As String, ByVal CountReBefer As String, ByVal CountReAfter As String, ByVal DateBefer As String, ByVal DateAfter As String)
        Try
            Dim conn As SqlConnection
            Dim comm As SqlCommand

            conn = New SqlConnection()
            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            comm = New SqlCommand()
            comm.Connection = conn
            comm.CommandType = CommandType.Text

            Try
                Dim i As Integer
                comm.Parameters.Clear()
                comm.CommandText = ("INSERT INTO [AllTransUser]" _
                         & "([DateCreate],[TimeCreate],[UserID],[DisForm]" _
                         & ",[TypeForm],[NameButton],[BranchID],[Status],[No]" _
                         & ",[AllBranch],[PcName],[BeforAmountDoc],[BeforCountReDoc],[BeforDateDoc],[AfterAmountDoc],[AfterCountReDoc],[AfterDateDoc]) VALUES (@DateCreate,@TimeCreate" _
                         & ",@UserID,@DisForm,@TypeForm,@NameButton" _
                         & ",@BranchID,@Status,@No,@AllBranch,@PcName,@BeforAmountDoc,@BeforCountReDoc,@BeforDateDoc,@AfterAmountDoc,@AfterCountReDoc,@AfterDateDoc)")
                comm.Parameters.Add("@DateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TimeCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@DisForm", SqlDbType.NText).Direction = ParameterDirection.Input
                comm.Parameters.Add("@TypeForm", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@NameButton", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
                comm.Parameters.Add("@No", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AllBranch", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@PcName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BeforAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BeforCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@BeforDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AfterAmountDoc", SqlDbType.Float).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AfterCountReDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                comm.Parameters.Add("@AfterDateDoc", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                comm.Parameters(0).Value = Format(Now, "yyyy/MM/dd")
                comm.Parameters(1).Value = Format(Now, "hh:mm:ss tt")
                comm.Parameters(2).Value = UserLoginID
                comm.Parameters(3).Value = DisFormR
                comm.Parameters(4).Value = TypeFormR
                comm.Parameters(5).Value = NameButtonR
                comm.Parameters(6).Value = BrID

                comm.Parameters(7).Value = "False"
                comm.Parameters(8).Value = InvoiceNo
                comm.Parameters(9).Value = SpareNo
                comm.Parameters(10).Value = My.Computer.Name
                comm.Parameters(11).Value = AmountBefer
                ' Same Val rule: an empty, zero or non-numeric count is stored as NULL.
                If Val(CountReBefer) = 0 Then
                    comm.Parameters(12).Value = DBNull.Value
                Else
                    comm.Parameters(12).Value = CountReBefer
                End If
                comm.Parameters(13).Value = DateBefer
                comm.Parameters(14).Value = AmountAfter
                If Val(CountReAfter) = 0 Then
                    comm.Parameters(15).Value = DBNull.Value
                Else
                    comm.Parameters(15).Value = CountReAfter
                End If
                comm.Parameters(16).Value = DateAfter
                ' Any failure of this single insert is swallowed, and no UsersLogin step follows.
                i = comm.ExecuteNonQuery()
            Catch ex As Exception

            End Try

            comm.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the zero-based position of the first row whose Filed1 equals IdNo in the query that
    ''' Value selects, or the total row count when no row matches. Tabl, Filed1 and Filed2 are
    ''' placed into the SQL text as identifiers, so they must be valid table and column names. Only
    ''' BranchID, FinancialID and Filed3 are sent as parameters.
    ''' </summary>
    Public Function GetCount(ByVal IdNo As Integer, ByVal Tabl As String, ByVal Filed1 As String, ByVal Filed2 As String, ByVal Filed3 As String, ByVal Value As String) As Integer
        Dim conn As SqlConnection = New SqlConnection()
        conn.ConnectionString = SqlConstring
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If

        Dim comm As SqlCommand = New SqlCommand()
        comm.Connection = conn
        ' The counter is a Short, so passing more than 32767 rows before a match overflows and
        ' throws. The result is widened to Integer on return.
        Dim obj As Short = 0
        ' Value 0 reads the whole table, ordered by Filed1.
        If Value = "0" Then
            comm.CommandText = " select * from " & Tabl & " order By " & Filed1 & ""
        ElseIf Value = "1" Then
            ' Value 1 filters by the class's BranchID and FinancialID and has no ORDER BY, so the
            ' position depends on the order in which the server returns rows.
            comm.CommandText = " select * from " & Tabl & " where BranchID=@BranchID and FinancialID=@FinancialID"
            comm.Parameters.AddWithValue("@BranchID", BranchID)
            comm.Parameters.AddWithValue("@FinancialID", FinancialID)
        ElseIf Value = "2" Then
            ' Value 2 adds Filed2 = Filed3 to the filter and orders by Filed1. Any other Value
            ' leaves CommandText empty, so ExecuteReader throws; there is no Try here, so the
            ' exception reaches the caller.
            comm.CommandText = " select * from " & Tabl & " where BranchID=@BranchID and FinancialID=@FinancialID and  " & Filed2 & "=@Filed3 order By " & Filed1 & ""
            comm.Parameters.AddWithValue("@BranchID", BranchID)
            comm.Parameters.AddWithValue("@FinancialID", FinancialID)
            comm.Parameters.AddWithValue("@Filed3", Filed3)
        End If

        Dim read As SqlDataReader = comm.ExecuteReader()
        While read.Read()
            ' The comparison is on text, so a stored value that prints differently, such as 8.00
            ' against 8, never matches. Example: with Filed1 values 5, 8 and 12 and IdNo 8, the
            ' first row raises obj to 1 and the second matches and exits, so the function returns
            ' 1; IdNo 99 matches nothing and returns 3.
            If read(Filed1 & "").ToString() = IdNo.ToString() Then
                Exit While
            End If
            obj += 1
        End While

        ' Cleanup runs only when the reader loop finishes without an exception.
        comm.Dispose()
        read.Close()
        conn.Close()

        Return obj
    End Function
End Class
