' Shared helpers for the partial class: combo binding and invoice-line price lookups through
' SqlClient against SqlConstring, a recursive walk that gathers an account and all its descendants
' into a quoted, comma-separated ID list, registry and settings storage, resource-string lookup,
' and SMS sending over HTTP. Each database helper opens and closes its own connection per call,
' except the account walk, which shares the class fields Ad1, cmd1 and Tb1. LoadTreeDate must fill
' Tb1 before AddParrentNode, PopulateTreeView and GetChilds query it. Many methods catch every
' exception and return their default value instead.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Windows.Forms
Partial Public Class ClsClasses
    ''' <summary>
    ''' Binds COMBO late-bound, so any object with DisplayMember, ValueMember and DataSource works.
    ''' It binds to distinct FIELD/FIELD1 pairs from TABLE where FIELD2 equals FIELD3 and FIELD4
    ''' equals FIELD5. Column and table names are concatenated into the SQL, while the two values go
    ''' in as parameters. On any error COMBO keeps its previous binding.
    ''' </summary>
    Public Sub FILLCOMBOBOXVOUVHAERS8(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, FIELD4 As String, FIELD5 As String, ByVal COMBO As Object)
        Try
            Dim ds As New DataSet
            ' The correlated count names AllVouchers, so TABLE must be or expose that name. It
            ' keeps vouchers with zero or one detail row, so a voucher with two rows in
            ' AllVouchersDetails is left out.
            Dim sqlstr As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= @Field5 and (select COUNT(*) from AllVouchersDetails where AllVouchersDetails.VoucherID=AllVouchers.VoucherID)<=1 order by " & FIELD1 & " "
            Dim sqladp As New SqlDataAdapter(sqlstr, SqlConstring)
            ' A Nothing FIELD3 is sent as an empty string, so it matches rows whose FIELD2 is
            ' empty. FIELD5 gets no such substitution.
            sqladp.SelectCommand.Parameters.AddWithValue("@Field3", If(FIELD3, ""))
            sqladp.SelectCommand.Parameters.AddWithValue("@Field5", FIELD5)
            sqladp.Fill(ds, "TBL")
            ' Both members are set before DataSource so the binding uses them as soon as the table
            ' is attached.
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = ds.Tables("TBL")
            sqladp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Maps a price-type code from 0 to 4 to the name of a unit price column; for example "2" gives
    ''' "UnitPriceAverage". Any other number leaves the result Nothing. The string is compared with
    ''' numbers through implicit numeric conversion.
    ''' </summary>
    Function GetPrice(ByVal Ty As String)
        If Ty = 0 Then
            GetPrice = "UnitSalesPrice"
        ElseIf Ty = 1 Then
            GetPrice = "UnitPriceCost"
        ElseIf Ty = 2 Then
            GetPrice = "UnitPriceAverage"
        ElseIf Ty = 3 Then
            GetPrice = "UnitMinSalesPrice"
        ElseIf Ty = 4 Then
            GetPrice = "UnitWholePrice"
        End If

    End Function
    ''' <summary>
    ''' Reads one figure for an item line of one invoice, chosen by T: P is the unit price, D the
    ''' discount as a percent, V the per-item tax, and DR and PR are aggregates over the matching
    ''' lines whose OfferItem differs from ItemID. The result is "0" when no row is read, and also
    ''' on any error.
    ''' </summary>
    Function GetPriceReturn(ItemNo As String, UnitID As String, WareNo As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, T As String)
        Try
            ' This default is set first, so it stays as the result on an error. An unknown T
            ' leaves CommandText empty, ExecuteReader then fails, and the caught error returns
            ' "0".
            GetPriceReturn = "0"
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim com As New SqlCommand
            com.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            If T = "P" Then
                com.CommandText = "SELECT Price FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID And  WareHouseID = @WareNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo"
            ElseIf T = "D" Then
                ' Example: a discount of 15 on 3 units at 50 gives 15*100/150 = 10. NULLIF makes a
                ' zero amount NULL instead of dividing by zero.
                com.CommandText = "SELECT (DiscountDetails*100)/NULLIF((Quantity*Price),0) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID And  WareHouseID = @WareNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo"
            ElseIf T = "V" Then
                com.CommandText = "SELECT TaxPerItem FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID And  WareHouseID = @WareNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo"
            ElseIf T = "DR" Then
                ' Sums across all matching lines: discounts 10 and 20 over totals 100 and 200 give
                ' 30*100/300 = 10. An aggregate always yields one row, and ISNULL makes an empty
                ' or zero-total set 0.
                com.CommandText = "SELECT ISNULL((Sum(DiscountDetails)*100)/NULLIF(Sum(TotalDetails),0),0) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID And  WareHouseID = @WareNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo and OfferItem<>ItemID"
            ElseIf T = "PR" Then
                ' Average unit price from totals: 100 and 200 over quantities 2 and 4 give 300/6 =
                ' 50.
                com.CommandText = "SELECT ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID And  WareHouseID = @WareNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo and OfferItem<>ItemID"
            End If
            com.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            com.Parameters.AddWithValue("@UnitID", UnitID)
            com.Parameters.AddWithValue("@WareNo", WareNo)
            com.Parameters.AddWithValue("@BraNo", BraNo)
            com.Parameters.AddWithValue("@Fy", Fy)
            com.Parameters.AddWithValue("@Frm", Frm)
            com.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Dim dr As SqlDataReader = com.ExecuteReader
            If dr.Read Then
                ' A DBNull reads as an empty string, which Val turns into 0. Otherwise Val keeps
                ' the leading numeric part as a Double.
                GetPriceReturn = Val(dr.Item(0).ToString)
            End If
            com.Dispose()
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Loads every account's AccID and parent MainAccountNo into Tb1. Rows are limited to
    ''' LevelAccount up to LevelNo unless LevelNo equals the localized "all" text from GetMsg. It
    ''' then builds in Childs the list of AccRID and its descendants, suitable for an SQL IN clause.
    ''' On error it returns Nothing.
    ''' </summary>
    Function LoadTreeDate(LevelNo As String, AccRID As String, ByRef Childs As String)
        Try
            If LevelNo = GetMsg("AllN") Then
                Ad1 = New SqlDataAdapter("Select AccID,MainAccountNo from TreeAccount where AccID<>'0'", SqlConstring)
            Else
                Ad1 = New SqlDataAdapter("Select AccID,MainAccountNo from TreeAccount where AccID<>'0' and LevelAccount<=@LevelNo", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@LevelNo", LevelNo)
            End If
            cmd1 = New SqlCommandBuilder(Ad1)
            ' Fill appends to existing rows, so clearing first stops a previous call's accounts
            ' from being listed twice.
            Tb1.Clear()
            Ad1.Fill(Tb1)
            AddParrentNode(AccRID, Childs)

            Return Childs
        Catch ex As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Replaces whatever Childs held with the quoted root. It walks on only when some loaded row
    ''' names AccRID as its parent.
    ''' </summary>
    Private Sub AddParrentNode(ByVal AccRID As String, ByRef Childs As String)
        Try
            Childs = "'" & AccRID & "'"
            Dim node As String = "MainAccountNo='" & AccRID & "'"
            Dim rows As DataRow() = Tb1.[Select](node)
            ' With no child row the list is the root alone, for example 'A1'.
            If rows.Length > 0 Then
                Childs = Childs & ",'" & rows(0)("AccID").ToString.Trim & "'"
            Else
                Exit Sub
            End If
            PopulateTreeView(AccRID, Childs)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Depth-first: each child is appended and then its own subtree, before the next sibling. Root
    ''' R with children A and B, where A has child C, appends ,'A','C','B'. Parent links must form a
    ''' tree, as there is no visited check to stop a cycle.
    ''' </summary>
    Private Sub PopulateTreeView(ByVal ParrentID As String, ByRef Childs As String)
        Dim childRows As DataRow() = GetChilds(ParrentID)
        For Each childRow As DataRow In childRows
            Childs = Childs & ",'" & childRow("AccID").ToString.Trim & "'"
            PopulateTreeView(childRow("AccID").ToString.Trim, Childs)
        Next
    End Sub

    ''' <summary>
    ''' Filters the in-memory Tb1, so only accounts within the level limit LoadTreeDate loaded can
    ''' be found. It returns an empty array when none match.
    ''' </summary>
    Private Function GetChilds(ByVal ParrentID As String) As DataRow()
        Dim node As String = "MainAccountNo='" & ParrentID & "'"
        Dim rows As DataRow() = Tb1.[Select](node)
        Return rows
    End Function
    ''' <summary>
    ''' Stores Va in the TF setting when Ty is "F" and in TT for anything else, then saves at once
    ''' so the value survives a restart.
    ''' </summary>
    Function GetTimeSave(Ty As String, Va As String)
        If Ty = "F" Then
            My.Settings.TF = Va
        Else
            My.Settings.TT = Va
        End If
        My.Settings.Save()
    End Function
    ''' <summary>
    ''' Turns the blank mask text, four spaces then slashes, into an empty string. Any filled value
    ''' is returned unchanged.
    ''' </summary>
    Function GETEXPIRDATE(ByVal Dt As String) As String
        If Dt = "    /  /" Then Dt = ""
        GETEXPIRDATE = Dt
    End Function
    ''' <summary>
    ''' Resolves a unit barcode for the current BranchID from the first matching UnitsItems row. T
    ''' "I" gives the ItemID, and "U" gives the unit's Qty as a number. An empty barcode, no match,
    ''' any other T or an error gives "".
    ''' </summary>
    Function GetUnitBarcode(ItemNo As String, T As String)
        Try
            GetUnitBarcode = ""
            If ItemNo = "" Then
                GetUnitBarcode = ""
                Return GetUnitBarcode
            End If
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim com As New SqlCommand
            com.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            com.CommandText = "SELECT ItemID,Qty FROM UnitsItems WHERE  UnitBarcode=@ItemNo and BranchID=@BranchID"
            com.Parameters.AddWithValue("@ItemNo", ItemNo)
            com.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader = com.ExecuteReader
            If dr.Read Then
                If T = "I" Then
                    GetUnitBarcode = dr.Item("ItemID").ToString
                ElseIf T = "U" Then
                    GetUnitBarcode = Val(dr.Item("Qty").ToString)
                End If
            End If
            com.Dispose()
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Resolves a batch number for the current BranchID to the ItemID of the first matching
    ''' Quantity row. An empty input, no match or an error gives "".
    ''' </summary>
    Function GetBatchBarcode(ItemNo As String)
        Try
            GetBatchBarcode = ""
            If ItemNo = "" Then
                GetBatchBarcode = ""
                Return GetBatchBarcode
            End If
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim com As New SqlCommand
            com.Connection = cn
            If cn.State = ConnectionState.Closed Then cn.Open()
            com.CommandText = "SELECT ItemID FROM Quantity WHERE  BatchNo=@ItemNo and BranchID=@BranchID"
            com.Parameters.AddWithValue("@ItemNo", ItemNo)
            com.Parameters.AddWithValue("@BranchID", BranchID)
            Dim dr As SqlDataReader = com.ExecuteReader
            If dr.Read Then
                GetBatchBarcode = dr.Item("ItemID").ToString
            End If
            com.Dispose()
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' True only when VarName exists under HKCU\DataBasePath\RegKey with a non-empty value. A
    ''' missing key leaves regKey2 Nothing, the call then throws, and the result is False. Or
    ''' evaluates both sides, so the value is read twice.
    ''' </summary>
    Function CheckVarValueValidiation(ByVal RegKey As String, ByVal VarName As String) As Boolean
        Try
            Dim Path As String = DataBasePath + "\" + RegKey
            Dim regKey2 As Microsoft.Win32.RegistryKey
            regKey2 = My.Computer.Registry.CurrentUser.OpenSubKey(Path)
            If IsNothing(regKey2.GetValue(VarName)) Or (regKey2.GetValue(VarName, "") = "") Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads under HKCU\SOFTWARE\RegKey instead of DataBasePath. A missing value with an existing
    ''' key gives Nothing, and a missing key gives "" through the caught error.
    ''' </summary>
    Function GetRegValueDemo(ByVal RegKey As String, ByVal VarName As String)
        Try
            Dim Path As String = "SOFTWARE" & "\" & RegKey
            Dim regKey2 As Microsoft.Win32.RegistryKey
            regKey2 = My.Computer.Registry.CurrentUser.OpenSubKey(Path)
            Return regKey2.GetValue(VarName)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' CreateSubKey makes the key if absent and leaves an existing one alone. The key is then
    ''' reopened writable and datapath stored as a string. Errors are ignored.
    ''' </summary>
    Sub SetCommCurrentUserVarDemo(ByVal RegKey As String, ByVal VarName As String, ByVal datapath As String)
        Try
            Dim Path As String = "SOFTWARE" & "\" & RegKey
            My.Computer.Registry.CurrentUser.CreateSubKey(Path)
            Dim regKey2 As Microsoft.Win32.RegistryKey
            regKey2 = My.Computer.Registry.CurrentUser.OpenSubKey(Path, True)
            regKey2.SetValue(VarName, datapath)
        Catch ex As Exception

        End Try
    End Sub
    Function GetApplicationName() As String
        GetApplicationName = "ApplicationInventoryAccounting"
        GetApplicationName = GetApplicationName
    End Function
    ''' <summary>
    ''' Only makes sure the key under DataBasePath exists; no value is written.
    ''' </summary>
    Sub SetCommCurrentUserFolder(ByVal RegKey As String, ByVal VarName As String)
        Try
            Dim Path = DataBasePath + "\" + RegKey
            My.Computer.Registry.CurrentUser.CreateSubKey(Path)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as GetRegValueDemo but under DataBasePath: Nothing for a missing value, "" for a
    ''' missing key.
    ''' </summary>
    Function GetRegValue(ByVal RegKey As String, ByVal VarName As String)
        Try
            Dim Path As String = DataBasePath + "\" + RegKey
            Dim regKey2 As Microsoft.Win32.RegistryKey
            regKey2 = My.Computer.Registry.CurrentUser.OpenSubKey(Path)
            Return regKey2.GetValue(VarName)
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Unlike the demo variant there is no Try, so registry errors reach the caller.
    ''' </summary>
    Sub SetCommCurrentUserVar(ByVal RegKey As String, ByVal VarName As String, ByVal datapath As String)
        Dim Path = DataBasePath + "\" + RegKey
        My.Computer.Registry.CurrentUser.CreateSubKey(Path)
        Dim regKey2 As Microsoft.Win32.RegistryKey
        regKey2 = My.Computer.Registry.CurrentUser.OpenSubKey(Path, True)
        regKey2.SetValue(VarName, datapath)
    End Sub

    ''' <summary>
    ''' Loads Classes.dll from the application folder on each call and reads the Msgs resource by
    ''' key. ResourceManager resolves the current UI culture itself. A missing key or a load failure
    ''' gives Nothing.
    ''' </summary>
    Function GetMsg(ByVal Msg As String) As String
        Try

            Dim strCulture As String = Globalization.CultureInfo.CurrentUICulture.Name
            Dim obj As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(My.Application.Info.DirectoryPath & "\Classes.dll")
            Dim rm As New System.Resources.ResourceManager("Classes.Msgs", obj)
            Return rm.GetString(Msg)
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Hands a GET URL carrying the credentials and message to Process.Start, which opens it in the
    ''' default browser. The gateway's reply is never seen, and the function returns nothing.
    ''' </summary>
    Function SendMessageResalty(ByVal username As String, ByVal password As String, ByVal msg As String, ByVal sender As String, ByVal numbers As String) As String

        Process.Start("http://www.resalty.net/api/sendSMS.php?userid=" & EncodeQueryValue(username) & "&password=" & EncodeQueryValue(password) & "&router=2&to=" & EncodeQueryValue(numbers) & "&msg=" & EncodeQueryValue(msg) & "&sender=" & EncodeQueryValue(sender) & "&encoding=utf-8")

    End Function
    ''' <summary>
    ''' Percent-encodes reserved characters, so "a b&amp;c" becomes "a%20b%26c". Nothing becomes "".
    ''' </summary>
    Private Function EncodeQueryValue(ByVal value As String) As String
        Return Uri.EscapeDataString(If(value, ""))
    End Function
    ''' <summary>
    ''' Sends the message through a GET request and reads the whole reply. With T "C" the reply text
    ''' is returned. Otherwise it goes to ShowResult4jawaly and the function returns Nothing, as it
    ''' also does on any error.
    ''' </summary>
    Function GetBalance4Jawaly(ByVal username As String, ByVal password As String, ByVal msg As String, ByVal sender As String, ByVal numbers As String, ByVal T As String) As String
        Try

            Dim htmlDoc As String = ""
            Dim strURI As String = "http://www.4jawaly.net/api/sendsms.php?username=" & EncodeQueryValue(username) & "&password=" & EncodeQueryValue(password) & "&message=" & EncodeQueryValue(msg) & "&numbers=" & EncodeQueryValue(numbers) & "&sender=" & EncodeQueryValue(sender) & "&unicode=e"
            Dim objRequest As System.Net.WebRequest = System.Net.WebRequest.Create(strURI)
            Dim objResponse As System.Net.WebResponse = objRequest.GetResponse()
            Dim objStream As New System.IO.StreamReader(objResponse.GetResponseStream)
            htmlDoc = objStream.ReadToEnd
            If T = "C" Then
                GetBalance4Jawaly = htmlDoc
            Else
                ShowResult4jawaly(htmlDoc)
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' POSTs the form-encoded fields, with username sent as the mobile field. The reply is always
    ''' returned and is shown through ShowResult unless T is "C". There is no Try, so network errors
    ''' reach the caller.
    ''' </summary>
    Function SendMessageMobiley(ByVal username As String, ByVal password As String, ByVal msg As String, ByVal sender As String, ByVal numbers As String, ByVal T As String) As String
        Dim errCode As Integer = 0
        ' Create the web request  
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create("http://www.mobily.ws/api/msgSend.php"), HttpWebRequest)

        ' Set type to POST  
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"

        Dim strPost As String = "mobile=" & EncodeQueryValue(username) & "&password=" & EncodeQueryValue(password) & "&numbers=" & EncodeQueryValue(numbers) & "&sender=" & EncodeQueryValue(sender) & "&msg=" & EncodeQueryValue(msg) & "&applicationType=24"

        ' ContentLength counts characters but the body is written as ASCII. This matches because
        ' every field passes through EncodeQueryValue, whose output is all ASCII, one byte per
        ' character.
        request.ContentLength = strPost.Length
        Dim writeStream As New IO.StreamWriter(request.GetRequestStream(), System.Text.Encoding.ASCII)

        writeStream.Write(strPost)
        ' Closing the writer completes the request body; this must happen before GetResponse.
        writeStream.Close()

        Dim responseResult As String
        Dim readStream As New IO.StreamReader(request.GetResponse().GetResponseStream)
        responseResult = readStream.ReadToEnd
        readStream.Close()


        If T = "C" Then

        Else
            ShowResult(responseResult)
        End If
        Return responseResult
    End Function

    ''' <summary>
    ''' Shows one fixed message box per known gateway status code, all under the same caption. Any
    ''' other reply, including an empty one, falls to Case Else and gets the generic message.
    ''' </summary>
    Function ShowResult(ByVal res As String)
        Select Case res

            Case "1"
                MessageBox.Show("لقد تمت العملية بنجاح", "إرسال الرسائل القصيره")
            Case "2"
                MessageBox.Show("إن رصيدك لدى موبايلي قد إنتهى ولم يعد به أي رسائل. (لحل المشكلة قم بشحن رصيدك من الرسائل لدى موبايلي. لشحن رصيدك إتبع تعليمات شحن الرصيد)", "إرسال الرسائل القصيره")
            Case "3"
                MessageBox.Show("إن رصيدك الحالي لا يكفي لإتمام عملية الإرسال. (لحل المشكلة قم بشحن رصيدك من الرسائل لدى موبايلي. لشحن رصيدك إتبع تعليمات شحن الرصيد", "إرسال الرسائل القصيره")
            Case "4"
                MessageBox.Show("إن إسم المستخدم الذي إستخدمته للدخول إلى حساب الرسائل غير صحيح (تأكد من أن إسم المستخدم الذي إستخدمته هو نفسه الذي تستخدمه عند دخولك إلى موقع موبايلي).", "إرسال الرسائل القصيره")
            Case "5"
                MessageBox.Show("هناك خطأ في كلمة المرور (تأكد من أن كلمة المرور التي تم إستخدامها هي نفسها التي تستخدمها عند دخولك موقع موبايلي,إذا نسيت كلمة المرور إضغط على رابط نسيت كلمة المرور لتصلك رسالة على جوالك برقم المرور الخاص بك)", "إرسال الرسائل القصيره")
            Case "6"
                MessageBox.Show("إن صفحة الإرسال لاتجيب في الوقت الحالي (قد يكون هناك طلب كبير على الصفحة أو توقف مؤقت للصفحة فقط حاول مرة أخرى أو تواصل مع الدعم الفني إذا إستمر الخطأ)", "إرسال الرسائل القصيره")
            Case "12"
                MessageBox.Show("إن حسابك بحاجة إلى تحديث يرجى مراجعة الدعم الفني", "إرسال الرسائل القصيره")
            Case "13"
                MessageBox.Show("إن إسم المرسل الذي إستخدمته في هذه الرسالة لم يتم قبوله. (يرجى إرسال الرسالة بإسم مرسل آخر أو تعريف إسم المرسل لدى موبايلي)", "إرسال الرسائل القصيره")
            Case "14"
                MessageBox.Show("إن إسم المرسل الذي إستخدمته غير معرف لدى موبايلي. (يمكنك تعريف إسم المرسل من خلال صفحة إضافة إسم مرسل)", "إرسال الرسائل القصيره")
            Case "15"
                MessageBox.Show("يوجد رقم جوال خاطئ في الأرقام التي قمت بالإرسال لها. (تأكد من صحة الأرقام التي تريد الإرسال لها وأنها بالصيغة الدولية)", "إرسال الرسائل القصيره")
            Case "16"
                MessageBox.Show("الرسالة التي قمت بإرسالها لا تحتوي على إسم مرسل. (أدخل إسم مرسل عند إرسالك الرسالة)", "إرسال الرسائل القصيره")
            Case "17"
                MessageBox.Show("لم يتم ارسال نص الرسالة. الرجاء التأكد من ارسال نص الرسالة والتأكد من تحويل الرسالة الى يوني كود (الرجاء التأكد من استخدام الدالة()", "إرسال الرسائل القصيره")
            Case "-1"
                MessageBox.Show("لم يتم التواصل مع خادم (Server) الإرسال موبايلي بنجاح. (قد يكون هناك محاولات إرسال كثيرة تمت معا , أو قد يكون هناك عطل مؤقت طرأ على الخادم إذا إستمرت المشكلة يرجى التواصل مع الدعم الفني)", "إرسال الرسائل القصيره")
            Case "-2"
                MessageBox.Show("لم يتم الربط مع قاعدة البيانات (Database) التي تحتوي على حسابك وبياناتك لدى موبايلي. (قد يكون هناك محاولات إرسال كثيرة تمت معا , أو قد يكون هناك عطل مؤقت طرأ على الخادم إذا إستمرت المشكلة يرجى التواصل مع الدعم الفني)", "إرسال الرسائل القصيره")
            Case Else
                MessageBox.Show("البيانات المدخلة غير مكتملة", "إرسال الرسائل القصيره")


        End Select
    End Function

End Class
