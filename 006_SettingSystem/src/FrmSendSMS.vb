' Lets the user write a text message and send it either to one typed number or to mobile numbers
' read from the customer, provider, points-customer or employee tables, optionally narrowed to one
' record, one customer group or one department. Load fills the selection combos. Each radio
' button's CheckedChanged handler enables its own combo and resets it to 0, which the SelectAll…
' query builders read as "no extra filter". A send goes from BtnSend or F5 to BTNSENDSMS, then
' Validations, then SENDSMS, which joins the numbers with commas and passes them to
' Clsmain.SendMobile. SENDSMS then refreshes the balance label and stores the message text so
' BtnLoad can restore it.
Imports System.Data.SqlClient
Imports System.Net
Imports System.Text
Public Class FrmSendSMS
    ''' <summary>
    ''' Helper instance shared by every method here; filldataset, ConnectToInternet, GetMsg,
    ''' CheckMobileCustomer, SendMobile and the last-letter get/set calls all go through it.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' BalanceSMS calls GetDataSMS on this instance and then reads TypeID, UserName and Password
    ''' from it.
    ''' </summary>
    Dim ClsSMS As New Classes.ClsSMS

    ''' <summary>
    ''' Fills the combos before checking RBSendMobile, so every combo already has its data before a
    ''' CheckedChanged handler resets a SelectedValue to 0. Checking RBSendMobile fires its handler,
    ''' which enables and clears TxtWork, when it was not already checked.
    ''' </summary>
    Private Sub FrmSendSMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComBox()
        RBSendMobile.Checked = True
    End Sub

    ''' <summary>
    ''' Binds each recipient combo to its own query through Clsmain.filldataset, all sharing one
    ''' DataSet, and sets SelectedValue to 0 after each one. Every query selects a key column
    ''' followed by two name columns. The table filters here must match the ones in the SelectAll…
    ''' builders so that the listed records are the ones a send reads. One exception ends the whole
    ''' Try, so a failing query leaves the combos after it unfilled.
    ''' </summary>
    Public Sub FillComBox()
        Try

            Dim SQL As String
            Dim MyDset As DataSet
            MyDset = New DataSet()
            ' Customers are the rows with FrmValueCust=0 and a non-empty Mobile; SelectAllCustomer
            ' applies the same two conditions.
            SQL = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and Mobile<>''"
            Clsmain.filldataset(CmbCustomer, MyDset, SQL, "1")
            CmbCustomer.SelectedValue = 0

            ' Providers are the rows with FrmValueCust=1, matching the filter in
            ' SelectAllProvidser.
            SQL = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1 and Mobile<>''"
            Clsmain.filldataset(CmbProvider, MyDset, SQL, "1")
            CmbProvider.SelectedValue = 0

            ' CustomersPoints supplies one name column, so it is selected twice to fill both name
            ' positions; neither this query nor SelectAllCustomerQtafi filters by branch.
            SQL = "SELECT PoCustomerNo,PoCustomerName,PoCustomerName FROM CustomersPoints where PoCustomerType=0 and PoCustomerMobile<>''"
            Clsmain.filldataset(CmbCustomerQutfi, MyDset, SQL, "1")
            CmbCustomerQutfi.SelectedValue = 0

            ' Employees are limited to the current branch and to a non-empty Mobile, the same
            ' conditions SelectAllEmployee uses.
            SQL = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM EmployeesDetails where BranchID=" & BranchID & " and Mobile<>''"
            Clsmain.filldataset(CmbEmployeeData, MyDset, SQL, "1")
            CmbEmployeeData.SelectedValue = 0

            ' Customer groups are MainData rows with MFrmValue=7; SelectAllCustomer matches the
            ' chosen MDCode against ProviderCustomers.GroupNo.
            SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
            Clsmain.filldataset(CmbGroupCustomer, MyDset, SQL, "1")
            CmbGroupCustomer.SelectedValue = 0

            ' Departments are listed for every branch, but SelectAllEmployee still limits the
            ' employees it reads to the current branch.
            SQL = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
            Clsmain.filldataset(CmbDepEmplyee, MyDset, SQL, "1")
            CmbDepEmplyee.SelectedValue = 0

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Blanks the Text of each TextBox and ComboBox that sits directly on the form or one container
    ''' level below it; controls nested deeper are not visited.
    ''' </summary>
    Private Sub CLEARDATA()

        Dim _Control As Object
        For Each _Control In Me.Controls
            Dim SubControl As Control
            If ((TypeOf _Control Is TextBox) Or (TypeOf _Control Is ComboBox)) Then
                _Control.Text = ""
            End If
            For Each SubControl In _Control.Controls
                If ((TypeOf SubControl Is TextBox) Or (TypeOf SubControl Is ComboBox)) Then
                    SubControl.Text = ""
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shared entry point for BtnSend and F5. Sending happens only when Validations returns True
    ''' and Clsmain.ConnectToInternet is True; otherwise a message is shown and nothing is sent.
    ''' </summary>
    Private Sub BTNSENDSMS()
        If Validations() Then
            If Clsmain.ConnectToInternet Then
                SENDSMS()
            Else
                MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True unless a check fails. Each failed check shows a prompt, sets False and exits,
    ''' so only the first problem is reported. The recipient checks run the same SelectAll… query
    ''' that SENDSMS runs again later, so an empty result here, from no matching number or from a
    ''' failed query, blocks the send.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True


        If RBSendMobile.Checked = True Then
            If TxtWork.Text.Trim = "" Then
                MessageBox.Show("الرجاء إدخال رقم الجوال", "إرسال SMS")
                TxtWork.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf RbSendCustomer.Checked = True Then

            ' SelectAllCustomer reads CmbCustomer and CmbGroupCustomer together. Unchecking an
            ' option disables its combo but keeps its value, so a value still held by the other
            ' combo narrows this query as well.
            If SelectAllCustomer() = "" Then
                MessageBox.Show("الرجاء إدخال على الاقل رقم جوال واحد للعملاء", "إرسال SMS")
                Validations = False
                Exit Function
            End If
        ElseIf RbsensOwner.Checked = True Then
            If SelectAllProvidser() = "" Then
                MessageBox.Show("الرجاء إدخال على الاقل رقم جوال واحد للموردين", "إرسال SMS")
                Validations = False
                Exit Function
            End If
        ElseIf RbSendEmployessData.Checked = True Then
            ' SelectAllEmployee likewise reads CmbEmployeeData and CmbDepEmplyee together, so a
            ' department left selected still applies here.
            If SelectAllEmployee() = "" Then
                MessageBox.Show("الرجاء إدخال على الاقل رقم جوال واحد للموظفين", "إرسال SMS")
                Validations = False
                Exit Function
            End If
        ElseIf RbGroupCustomer.Checked = True Then
            If SelectAllCustomer() = "" Then
                MessageBox.Show("الرجاء إدخال على الاقل رقم جوال واحد للعملاء", "إرسال SMS")
                Validations = False
                Exit Function
            End If
        ElseIf RbGroupEmployee.Checked = True Then
            If SelectAllEmployee() = "" Then
                MessageBox.Show("الرجاء إدخال على الاقل رقم جوال واحد للموظفين", "إرسال SMS")
                Validations = False
                Exit Function
            End If
        End If
        ' Unlike TxtWork, this text is not trimmed, so text made only of spaces counts as entered.
        If TxtNotes.Text = "" Then
            MessageBox.Show("الرجاء إدخال نص الرساله", "إرسال SMS")
            TxtNotes.Focus()
            Validations = False
            Exit Function

        Else

        End If
    End Function

    ''' <summary>
    ''' Handles three keys before the focused control gets them: Enter becomes Tab to move focus, F5
    ''' sends while BtnSend is enabled, and Escape closes the form while BtnExit is enabled. No
    ''' return value is ever assigned, so the function returns False and reports every key as
    ''' unhandled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F5 Then
            If BtnSend.Enabled = True Then
                BTNSENDSMS()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds the comma-separated recipient list from CustomersPoints. With CmbCustomerQutfi at 0
    ''' it reads every row of PoCustomerType 0 that has a mobile; otherwise it reads only the chosen
    ''' PoCustomerNo. Each mobile is trimmed, passed through Clsmain.CheckMobileCustomer and
    ''' appended, so two rows giving A and B produce "A,B". An exception stops the loop and returns
    ''' whatever was joined so far, or "" if nothing was.
    ''' </summary>
    Public Function SelectAllCustomerQtafi() As String

        Try

            SelectAllCustomerQtafi = ""
            Dim conString As New SqlConnection
            conString.ConnectionString = SqlConstring
            Dim sqlComm As New SqlCommand
            sqlComm.Connection = conString
            conString.Open()

            Dim SelectCondation As String = ""

            ' 0 is the unselected state set by FillComBox and by this option's CheckedChanged
            ' handler, so it means no extra filter.
            If CmbCustomerQutfi.SelectedValue <> 0 Then
                SelectCondation = " and PoCustomerNo=@PoCustomerNo "
                sqlComm.Parameters.AddWithValue("@PoCustomerNo", CmbCustomerQutfi.SelectedValue)
            End If


            sqlComm.CommandText = "SELECT PoCustomerMobile from CustomersPoints where " & _
                  " PoCustomerType=0 " & SelectCondation & " and PoCustomerMobile<>''"
            Dim reader As SqlDataReader
            reader = sqlComm.ExecuteReader()
            While reader.Read()
                ' Testing for an empty result instead of counting rows keeps the leading comma
                ' off. If the first CheckMobileCustomer result is itself empty, the next number is
                ' also written without a comma.
                If SelectAllCustomerQtafi = "" Then
                    SelectAllCustomerQtafi = Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                Else
                    SelectAllCustomerQtafi += "," + Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                End If
            End While
            reader.Close()
            conString.Close()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same join as SelectAllCustomerQtafi, over ProviderCustomers rows of the current branch with
    ''' FrmValueCust 0. CmbCustomer adds a ProviderCustomerID filter and CmbGroupCustomer adds a
    ''' GroupNo filter.
    ''' </summary>
    Public Function SelectAllCustomer() As String

        Try

            SelectAllCustomer = ""
            Dim conString As New SqlConnection
            conString.ConnectionString = SqlConstring
            Dim sqlComm As New SqlCommand
            sqlComm.Connection = conString
            conString.Open()

            Dim SelectCondation As String = ""

            If CmbCustomer.SelectedValue <> 0 Then
                SelectCondation = " and ProviderCustomerID=@ProviderCustomerID "
                sqlComm.Parameters.AddWithValue("@ProviderCustomerID", CmbCustomer.SelectedValue)
            End If

            ' When both combos are nonzero, this assignment replaces the customer clause, so only
            ' the group filter applies; the @ProviderCustomerID parameter stays on the command,
            ' but nothing in the text refers to it.
            If CmbGroupCustomer.SelectedValue <> 0 Then
                SelectCondation = " and GroupNo=@GroupNo "
                sqlComm.Parameters.AddWithValue("@GroupNo", CmbGroupCustomer.SelectedValue)
            End If


            sqlComm.CommandText = "SELECT Mobile from ProviderCustomers where " & _
                  "BranchID=@BranchID and FrmValueCust=0 " & SelectCondation & " and Mobile<>''"
            ' Added after CommandText is set; SqlCommand binds parameters by name when it
            ' executes, so the order in which they are added does not matter.
            sqlComm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlDataReader
            reader = sqlComm.ExecuteReader()
            While reader.Read()
                If SelectAllCustomer = "" Then
                    SelectAllCustomer = Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                Else
                    SelectAllCustomer += "," + Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                End If
            End While
            reader.Close()
            conString.Close()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same join over EmployeesDetails rows of the current branch. CmbEmployeeData adds an
    ''' EmployeeCode filter and CmbDepEmplyee adds a DepartmentID filter.
    ''' </summary>
    Public Function SelectAllEmployee() As String

        Try

            SelectAllEmployee = ""
            Dim conString As New SqlConnection
            conString.ConnectionString = SqlConstring
            Dim sqlComm As New SqlCommand
            sqlComm.Connection = conString
            conString.Open()

            Dim SelectCondation As String = ""

            If CmbEmployeeData.SelectedValue <> 0 Then
                SelectCondation = " and EmployeeCode=@EmployeeCode "
                sqlComm.Parameters.AddWithValue("@EmployeeCode", CmbEmployeeData.SelectedValue)
            End If

            ' As in SelectAllCustomer, a nonzero department replaces the employee clause, so the
            ' department filter wins when both are set.
            If CmbDepEmplyee.SelectedValue <> 0 Then
                SelectCondation = " and DepartmentID=@DepartmentID "
                sqlComm.Parameters.AddWithValue("@DepartmentID", CmbDepEmplyee.SelectedValue)
            End If

            sqlComm.CommandText = "SELECT Mobile from EmployeesDetails where " & _
                  "BranchID=@BranchID " & SelectCondation & " and Mobile<>''"
            sqlComm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlDataReader
            reader = sqlComm.ExecuteReader()
            While reader.Read()
                If SelectAllEmployee = "" Then
                    SelectAllEmployee = Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                Else
                    SelectAllEmployee += "," + Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                End If
            End While
            reader.Close()
            conString.Close()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Same join over ProviderCustomers rows of the current branch with FrmValueCust 1; CmbProvider
    ''' is the only optional filter.
    ''' </summary>
    Public Function SelectAllProvidser() As String

        Try

            SelectAllProvidser = ""
            Dim conString As New SqlConnection
            conString.ConnectionString = SqlConstring
            Dim sqlComm As New SqlCommand
            sqlComm.Connection = conString
            conString.Open()

            Dim SelectCondation As String = ""

            If CmbProvider.SelectedValue <> 0 Then
                SelectCondation = " and ProviderCustomerID=@ProviderCustomerID "
                sqlComm.Parameters.AddWithValue("@ProviderCustomerID", CmbProvider.SelectedValue)
            End If
            sqlComm.CommandText = "SELECT Mobile from ProviderCustomers where " & _
                  "BranchID=@BranchID and FrmValueCust=1 " & SelectCondation & " and Mobile<>''"
            sqlComm.Parameters.AddWithValue("@BranchID", BranchID)


            Dim reader As SqlDataReader
            reader = sqlComm.ExecuteReader()
            While reader.Read()
                If SelectAllProvidser = "" Then
                    SelectAllProvidser = Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)

                Else
                    SelectAllProvidser += "," + Clsmain.CheckMobileCustomer(reader(0).ToString.Trim)


                End If
            End While
            reader.Close()
            conString.Close()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Asks for confirmation, then sends TxtNotes.Text through Clsmain.SendMobile, with "S" as the
    ''' third argument, to the recipients of each checked option. The single-number option sends
    ''' TxtWork's text as typed; every other option sends the matching SelectAll… result, queried
    ''' again at this point. Answering No exits before anything is sent, and an exception skips both
    ''' the balance refresh and the save.
    ''' </summary>
    Private Sub SENDSMS()
        Try
            Dim response As String = MessageBox.Show("هل انت متأكد من إرسال الرسائل للبنود المحدده", "إرسال الرسائل القصيره", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Dim Value As String = TxtNotes.Text

            ' MessageBox.Show returns a DialogResult, and DialogResult.Yes is 6, so only Yes
            ' continues.
            If response = 6 Then
                ' The checks are separate Ifs, not ElseIf, so one SendMobile call is made for each
                ' option that is checked.
                If RBSendMobile.Checked = True Then
                    Clsmain.SendMobile(TxtWork.Text, Value, "S")

                End If
                If RbSendCustomer.Checked = True Then

                    Clsmain.SendMobile(SelectAllCustomer(), Value, "S")


                End If

                If RbsensOwner.Checked = True Then

                    Clsmain.SendMobile(SelectAllProvidser(), Value, "S")

                End If
                ' The only send path that uses SelectAllCustomerQtafi; Validations has no branch
                ' for this option, so only the message-text check applies to it.
                If RbSendCustomerQutafi.Checked = True Then

                    Clsmain.SendMobile(SelectAllCustomerQtafi(), Value, "S")

                End If

                If RbSendEmployessData.Checked = True Then

                    Clsmain.SendMobile(SelectAllEmployee(), Value, "S")

                End If

                If RbGroupCustomer.Checked = True Then

                    Clsmain.SendMobile(SelectAllCustomer(), Value, "S")


                End If
                If RbGroupEmployee.Checked = True Then

                    Clsmain.SendMobile(SelectAllEmployee(), Value, "S")


                End If
            Else
                Exit Sub
            End If
            ' Reached only after a Yes answer and send calls that raised no exception.
            BalanceSMS()
            SaveLetterSMS()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current message under the application name and the "LastLetter" key, the same
    ''' pair BtnLoad_Click reads back with GetRegValue.
    ''' </summary>
    Public Sub SaveLetterSMS()
        Dim AppName As String = Clsmain.GetApplicationName
        Clsmain.SetCommCurrentUserVar(AppName, "LastLetter", TxtNotes.Text)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches the input language to the keyboard layout of the given culture name; the
    ''' CultureInfo constructor throws for a culture name .NET does not recognise.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        'set the local to the language 
        Dim ci As New System.Globalization.CultureInfo(culName)

        'get the keyboard layout
        Dim InLanguage As InputLanguage = InputLanguage.FromCulture(ci)

        'SET THE CURRENT INPUT TO THE LANGUAGE
        InputLanguage.CurrentInputLanguage = InLanguage
    End Sub

    ''' <summary>
    ''' Lets only digits (codes 48 to 57), comma (44) and backspace (8) into TxtWork, so several
    ''' numbers can be typed separated by commas; typing "a" (97) sets Handled and the key is
    ''' dropped. The empty digit branch and the early Return both leave Handled False.
    ''' </summary>
    Private Sub TxtAccNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtWork.KeyPress

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8) Then
            Return
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Focus is set in Shown because the form is visible by then.
    ''' </summary>
    Private Sub FrmSendSMS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TxtWork.Focus()
    End Sub

    ''' <summary>
    ''' Enables TxtWork only for the single-number option and clears it each time that option is
    ''' picked. The other option handlers follow the same pattern, resetting their combo to 0, which
    ''' means no filter.
    ''' </summary>
    Private Sub RBSendMobile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBSendMobile.CheckedChanged
        If RBSendMobile.Checked = True Then
            TxtWork.Enabled = True
            TxtWork.Focus()
            TxtWork.Text = ""
        Else
            TxtWork.Enabled = False
        End If
    End Sub

    Private Sub RbSendCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbSendCustomer.CheckedChanged
        If RbSendCustomer.Checked = True Then
            CmbCustomer.Enabled = True
            CmbCustomer.Focus()
            CmbCustomer.SelectedValue = 0
        Else
            CmbCustomer.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Shows the character count of the message; for example, "Hello" shows 5.
    ''' </summary>
    Private Sub TxtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNotes.TextChanged
        Try
            LblLetter.Text = Len(TxtNotes.Text)
        Catch ex As Exception

        End Try


    End Sub

    Private Sub BtnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSend.Click
        BTNSENDSMS()
    End Sub

    Private Sub BtnBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBalance.Click

        BalanceSMS()


    End Sub

    ''' <summary>
    ''' Calls GetDataSMS, then picks the balance request by TypeID: "0", "2", "3" and "4" go to the
    ''' local request methods below, and "5" goes to ClsSMS's own balance method, whose
    ''' total_balance is shown. Any other code leaves LblBalance unchanged, and so does any
    ''' exception, such as a failed request or an unexpected reply, because the Catch discards it.
    ''' </summary>
    Public Sub BalanceSMS()
        Try
            If Clsmain.ConnectToInternet Then

                ClsSMS.GetDataSMS()
                Dim Value As String = ""

                If ClsSMS.TypeID = "0" Then
                    GetBalanceMobily(ClsSMS.UserName, ClsSMS.Password)
                ElseIf ClsSMS.TypeID = "2" Then
                    GetBalanceResalty(ClsSMS.UserName, ClsSMS.Password)
                ElseIf ClsSMS.TypeID = "3" Then
                    GetBalance4Jawaly(ClsSMS.UserName, ClsSMS.Password)
                ElseIf ClsSMS.TypeID = "4" Then
                    GetBalanceMshastra(ClsSMS.UserName, ClsSMS.Password)
                ElseIf ClsSMS.TypeID = "5" Then
                    Dim Result As Classes.Balance = ClsSMS.GetBalance4jawaly(ClsSMS.UserName, ClsSMS.Password)
                    LblBalance.Text = Result.total_balance
                End If

            Else
                MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' POSTs form-encoded user and pwd fields, reads the whole reply and shows the numeric value
    ''' after its first "=". A reply "x=42 y" splits into "x" and "42 y", and Val gives 42. A reply
    ''' without "=" has no element 1, and the resulting exception ends up in BalanceSMS's Catch.
    ''' </summary>
    Private Sub GetBalanceMshastra(ByVal username As String, ByVal password As String)
        Dim MyFlag As Integer = 0
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create("https://mshastra.com/balance.aspx?"), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        Dim postData As String = "user=" + username + "&pwd=" + password
        ' ContentLength is the character count, which equals the byte count because the ASCII
        ' writer writes one byte per character.
        request.ContentLength = postData.Length
        Dim stOut As New System.IO.StreamWriter(request.GetRequestStream, System.Text.Encoding.ASCII)
        stOut.Write(postData)
        ' Closing the writer completes the request body before GetResponse is called.
        stOut.Close()
        ' Do the request to get the response
        Dim response As String
        Dim stIn As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
        response = stIn.ReadToEnd()
        stIn.Close()
        Dim arr_name As Array
        arr_name = Split(response, "=")
        LblBalance.Text = Val(arr_name(1))
    End Sub

    ''' <summary>
    ''' Sends the credentials as query-string parameters of a GET request and shows the reply text
    ''' exactly as received.
    ''' </summary>
    Private Sub GetBalance4Jawaly(ByVal username As String, ByVal password As String)
        Dim objReader As System.IO.StreamReader
        Dim result As String = ""
        Dim myString As String = "https://www.4jawaly.net/api/getbalance.php?username=" & username & "&password=" & password

        Dim myrequest As System.Net.WebRequest = System.Net.WebRequest.Create(myString)
        Dim myResponse As WebResponse = myrequest.GetResponse()
        objReader = New System.IO.StreamReader(myResponse.GetResponseStream())
        result = objReader.ReadToEnd()
        LblBalance.Text = result

    End Sub

    ''' <summary>
    ''' Same POST form as above, with mobile and password fields. The label shows the text between
    ''' the first and second "/", so "a/150/x" shows "150".
    ''' </summary>
    Private Sub GetBalanceMobily(ByVal username As String, ByVal password As String)
        Dim MyFlag As Integer = 0
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create("https://www.mobily.ws/api/balance.php"), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        Dim postData As String = "mobile=" + username + "&password=" + password
        request.ContentLength = postData.Length
        Dim stOut As New System.IO.StreamWriter(request.GetRequestStream, System.Text.Encoding.ASCII)
        stOut.Write(postData)
        stOut.Close()
        ' Do the request to get the response
        Dim response As String
        Dim stIn As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
        response = stIn.ReadToEnd()
        stIn.Close()
        Dim arr_name() As String
        arr_name = Split(response, "/")
        LblBalance.Text = arr_name(1)
    End Sub

    ''' <summary>
    ''' Same POST form, with userid wrapped in single quotes; the whole reply is shown without
    ''' parsing.
    ''' </summary>
    Private Sub GetBalanceResalty(ByVal username As String, ByVal password As String)
        Dim MyFlag As Integer = 0
        Dim request As HttpWebRequest = DirectCast(WebRequest.Create("https://www.resalty.net/api/getBalance.php"), HttpWebRequest)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        Dim postData As String = "userid='" + username + "'&password=" + password
        request.ContentLength = postData.Length
        Dim stOut As New System.IO.StreamWriter(request.GetRequestStream, System.Text.Encoding.ASCII)
        stOut.Write(postData)
        stOut.Close()
        ' Do the request to get the response
        Dim response As String
        Dim stIn As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
        response = stIn.ReadToEnd()
        stIn.Close()
        LblBalance.Text = response
    End Sub

    Private Sub RbsensOwner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbsensOwner.CheckedChanged
        If RbsensOwner.Checked = True Then
            CmbProvider.Enabled = True
            CmbProvider.Focus()
            CmbProvider.SelectedValue = 0
        Else
            CmbProvider.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When TxtWork holds trimmed text shorter than 12 characters, focus is pulled back to it;
    ''' "05012" (5 characters) keeps focus there, while an empty box can be left.
    ''' </summary>
    Private Sub TxtWork_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtWork.Leave
        If TxtWork.Text.Trim = "" Then
        Else
            If Len(TxtWork.Text.Trim) < 12 Then
                TxtWork.Focus()
            End If
        End If
    End Sub

    Private Sub TxtWork_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtWork.TextChanged

    End Sub

    Private Sub RbSendCustomerQutafi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbSendCustomerQutafi.CheckedChanged
        If RbSendCustomerQutafi.Checked = True Then
            CmbCustomerQutfi.Enabled = True
            CmbCustomerQutfi.Focus()
            CmbCustomerQutfi.SelectedValue = 0
        Else
            CmbCustomerQutfi.Enabled = False
        End If
    End Sub

    Private Sub RbSendEmployessData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbSendEmployessData.CheckedChanged
        If RbSendEmployessData.Checked = True Then
            CmbEmployeeData.Enabled = True
            CmbEmployeeData.Focus()
            CmbEmployeeData.SelectedValue = 0

        Else
            CmbEmployeeData.Enabled = False
        End If
    End Sub

    Private Sub RbGroupCustomer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbGroupCustomer.CheckedChanged
        If RbGroupCustomer.Checked = True Then
            CmbGroupCustomer.Enabled = True
            CmbGroupCustomer.Focus()
            CmbGroupCustomer.SelectedValue = 0

        Else
            CmbGroupCustomer.Enabled = False

        End If
    End Sub

    Private Sub RbGroupEmployee_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbGroupEmployee.CheckedChanged
        If RbGroupEmployee.Checked = True Then
            CmbDepEmplyee.Enabled = True
            CmbDepEmplyee.Focus()
            CmbDepEmplyee.SelectedValue = 0

        Else
            CmbDepEmplyee.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' Restores the message saved by SaveLetterSMS, replacing whatever TxtNotes holds.
    ''' </summary>
    Private Sub BtnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoad.Click
        TxtNotes.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "LastLetter")
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens F modally with F.Frm set to "9". When F.NOR is not "0", it becomes the
    ''' combo's SelectedValue. On Error Resume Next lets any failure pass without a message.
    ''' </summary>
    Private Sub CmbEmployeeData_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmployeeData.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim F As BasicData.FrmSearchData
                F = New BasicData.FrmSearchData
                F.Frm = "9"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbEmployeeData.SelectedValue = F.NOR
                End If

            Case Else
        End Select
    End Sub

    Private Sub CmbEmployeeData_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmployeeData.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Same Ctrl lookup as CmbEmployeeData_KeyUp, with F.Frm "17", filling CmbDepEmplyee.
    ''' </summary>
    Private Sub CmbDepEmplyee_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbDepEmplyee.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim F As BasicData.FrmSearchData
                F = New BasicData.FrmSearchData
                F.Frm = "17"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbDepEmplyee.SelectedValue = F.NOR
                End If

            Case Else
        End Select
    End Sub

    Private Sub CmbDepEmplyee_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDepEmplyee.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same Ctrl lookup, with F.Frm "19", filling CmbGroupCustomer.
    ''' </summary>
    Private Sub CmbGroupCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroupCustomer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim F As BasicData.FrmSearchData
                F = New BasicData.FrmSearchData
                F.Frm = "19"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbGroupCustomer.SelectedValue = F.NOR
                End If

            Case Else
        End Select
    End Sub

    Private Sub CmbGroupCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGroupCustomer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same Ctrl lookup, with F.Frm "20", filling CmbCustomer.
    ''' </summary>
    Private Sub CmbCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim F As BasicData.FrmSearchData
                F = New BasicData.FrmSearchData
                F.Frm = "20"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbCustomer.SelectedValue = F.NOR
                End If

            Case Else
        End Select
    End Sub

    Private Sub CmbCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same Ctrl lookup, with F.Frm "21", filling CmbProvider.
    ''' </summary>
    Private Sub CmbProvider_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim F As BasicData.FrmSearchData
                F = New BasicData.FrmSearchData
                F.Frm = "21"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbProvider.SelectedValue = F.NOR
                End If

            Case Else
        End Select
    End Sub

    Private Sub CmbProvider_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbProvider.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same Ctrl lookup, with F.Frm "22", filling CmbCustomerQutfi.
    ''' </summary>
    Private Sub CmbCustomerQutfi_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerQutfi.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey
                Dim F As BasicData.FrmSearchData
                F = New BasicData.FrmSearchData
                F.Frm = "22"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbCustomerQutfi.SelectedValue = F.NOR
                End If

            Case Else
        End Select
    End Sub

    Private Sub CmbCustomerQutfi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomerQutfi.SelectedIndexChanged

    End Sub


End Class
