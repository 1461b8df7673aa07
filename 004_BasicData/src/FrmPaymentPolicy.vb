' Maintains payment policies: one header row in PaymentPolicy plus numbered installment rows in
' PaymentPolicyDetails, which DataGridView2 shows through the shared DataSet Tb. On load the form
' fills the search list, reads the user's permissions and shows the selected policy through
' ShowBranches, which fills the header fields and then calls LoadDisplayData for the details. New
' and Edit put the form into editing mode and set X to False or True. Save validates and then
' UPDATERECORD writes the header and details in one transaction. Undo, a successful save and the
' load path all return to browse mode through BTNENABLEDTRUE.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes.ClsClasses
Public Class FrmPaymentPolicy
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Save mode flag read by UPDATERECORD: True deletes the existing header before reinserting it
    ''' and logs an edit, False inserts only and logs an add. It starts as True and is set by
    ''' BTNADDRECORD and BTNUPDATERECORD.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds the "PaymentPolicyDetails" table that LoadDisplayData fills from the database and
    ''' FillGridInsta regenerates; DataGridView2 is bound to it.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every LoadDisplayData call, together with the command builder below. UPDATERECORD
    ''' and DELETEDRECORD declare a local cmd that hides this field.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmPaymentPolicy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Arabic layout is used as designed; English mirrors the group-box contents through
        ' flipflop.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        ' Index 1 searches by name, index 0 by PolicyNo (see TxtSearch_TextChanged).
        CmbSearch.SelectedIndex = 1
        CmbTypePay.SelectedIndex = 0
        FillCom()
        ' PermissionString must be read before SetThisFormPermissions, which tests it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The order matters: BTNENABLEDTRUE turns every button on, SetThisFormPermissions then
        ' narrows New/Edit/Delete, and ArchiveFiles disables editing last. Running them in another
        ' order would re-enable buttons that should stay off.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Called directly so the record selected in the freshly filled list is shown at startup.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    Sub flipflop()
        ' move the controls from left to right and vice versa
        ' so you have a form that is right to left instead of left to right

        ' loop through all the controls on the form
        For Each c As Control In Me.Controls

            ' is it a group box?
            If TypeOf c Is GroupBox Then

                ' if so, loop through all items in the group box
                For Each subc As Control In c.Controls

                    ' move the item on the X axis to its new position
                    With subc
                        ' Mirrors each child horizontally inside its group box: new left = box
                        ' width − (left + width). For example, in a 400-wide box a control at left
                        ' 20 with width 100 moves to left 280. Controls placed directly on the
                        ' form are not moved.
                        .Location = New Point(Val(c.Width - (subc.Left + subc.Width)), subc.Top)
                    End With

                Next subc

            End If

        Next c
    End Sub
    Sub ArchiveFiles()
        ' When FYear is True every editing button is turned off, so the form becomes browse-only.
        ' It runs after the permission checks so nothing turns them back on.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button is enabled only when HasPermission returns True for its code in
        ' PermissionString.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 844)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 845)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 846)

    End Sub
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' Fills LisBSearch with the names in the UI language, keyed by PolicyNo. ShowBranches
            ' later uses the list's SelectedValue as the PolicyNo.
            Clsmain.FILLCOMBOBOX4("PaymentPolicy", "PolicyNameArb", "PolicyNo", LisBSearch)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("PaymentPolicy", "PolicyNameEng", "PolicyNo", LisBSearch)
        End If
    End Sub
    Private Sub CLEARDATA()
        ' Clears TextBox and ComboBox text on the form itself and one container level down, such
        ' as controls inside group boxes. Controls nested deeper are not reached.
        For Each ctr In Me.Controls
            Dim currentCtr As Control = ctr
            If TypeOf currentCtr Is TextBox Or TypeOf currentCtr Is ComboBox Then
                currentCtr.Text = ""

            End If
            For Each ctrs As Control In ctr.Controls
                Dim currTextBox As Control = ctrs
                If TypeOf currTextBox Is TextBox Or TypeOf currTextBox Is ComboBox Then
                    currTextBox.Text = ""
                End If
            Next ctrs
        Next ctr
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        ' Marks the save as a new insert, so UPDATERECORD skips its delete and logs an add.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The new key comes from MaxRecord2 over PaymentPolicy.PolicyNo.
        TxtPolicyNo.Text = Clsmain.MaxRecord2("PaymentPolicy", "PolicyNo")
        TxtUnitArb.Focus()
        ' Set before LoadDisplayData so the Ty column of the reloaded grid shows "%".
        CmbTypePay.SelectedIndex = 0
        ' Reloads the detail table for PolicyNo 0, so the grid no longer shows the previously
        ' displayed policy's rows.
        LoadDisplayData(0)

    End Sub

    ''' <summary>
    ''' Recurses before testing each control so nested containers are covered at any depth. Panels
    ''' are disabled as well.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each control As Control In root.Controls

            EnableFalseTextBox(control)

            If TypeOf control Is TextBox Then
                DirectCast(control, TextBox).Enabled = False
            End If
            If TypeOf control Is ComboBox Then
                DirectCast(control, ComboBox).Enabled = False
            End If
            If TypeOf control Is Panel Then
                DirectCast(control, Panel).Enabled = False
            End If
        Next
        ' The search box and its selector are re-enabled at the end so searching stays possible
        ' while fields are locked.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each control As Control In root.Controls

            EnableTrueTextBox(control)

            If TypeOf control Is TextBox Then
                DirectCast(control, TextBox).Enabled = True
            End If
            If TypeOf control Is ComboBox Then
                DirectCast(control, ComboBox).Enabled = True
            End If
            If TypeOf control Is Panel Then
                DirectCast(control, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        ' Detail cells stay read-only while browsing; BtnEnableFalse makes them editable.
        DataGridView2.Columns("DetailsPayment").ReadOnly = True
        DataGridView2.Columns("PerOrDay").ReadOnly = True
    End Sub
    ''' <summary>
    ''' Switches to editing mode: only Save and Undo are active, and the list is locked so a
    ''' selection change cannot overwrite the fields being edited.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        DataGridView2.Columns("DetailsPayment").ReadOnly = False
        DataGridView2.Columns("PerOrDay").ReadOnly = False
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            ' A save needs at least one row in DataGridView2.
            If (DataGridView2.Rows.Count > 0) Then
                UPDATERECORD()
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectCustomerMobile"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

    Sub TestLanguege()
        ' Copies the name into the other language's field when that field is blank, so both name
        ' columns get a value. For example, with the Arabic UI and TxtUnitEng empty, TxtUnitEng
        ' receives the Arabic name.
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If

    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()

    End Sub
    Function Validations() As Boolean
        ' Runs first so the required-name check below sees the copied value.
        TestLanguege()
        Validations = True
        If currentLanguage = "ar-Sa" Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If

        If currentLanguage = "ar-Sa" Then
            ' GetCountNot5 must return "0" for this name together with the current PolicyNo. Any
            ' other result is treated as a duplicate name, and the save stops.
            If Clsmain.GetCountNot5("PaymentPolicy", "PolicyNameArb", TxtUnitArb.Text, "PolicyNo", TxtPolicyNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot5("PaymentPolicy", "PolicyNameEng", TxtUnitEng.Text, "PolicyNo", TxtPolicyNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
            End If
        End If
    End Function
    Sub UPDATERECORD()
        Dim rowsCount As Integer
        ' Every statement below shares one connection, one command and one transaction, so the
        ' header and details are committed or rolled back together.
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim sqltran As SqlTransaction
        sqltran = con.BeginTransaction
        cmd.Transaction = sqltran

        cmd.CommandType = CommandType.Text

        'FOR INSERT DETAILS'
        Try
            ' In edit mode the old header row is removed first so the insert below can reuse the
            ' same PolicyNo.
            If X = True Then
                cmd.Parameters.Clear()
                cmd.CommandText = "Delete from dbo.PaymentPolicy   where  PolicyNo = @PolicyNo"
                cmd.Parameters.AddWithValue("@PolicyNo", TxtPolicyNo.Text)

                rowsCount = cmd.ExecuteNonQuery
            End If


            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO [PaymentPolicy] ([PolicyNo],[PolicyNameArb],[PolicyType],[PolicyPayCountNo],[PolicyNameEng]) VALUES (@PolicyNo,@PolicyNameArb,@PolicyType,@PolicyPayCountNo,@PolicyNameEng) "

            ' Add code to define parameters and values
            Dim PolicyNo As SqlParameter = cmd.Parameters.Add("@PolicyNo", SqlDbType.Int)
            PolicyNo.Direction = ParameterDirection.Input
            Dim PolicyNameArb As SqlParameter = cmd.Parameters.Add("@PolicyNameArb", SqlDbType.NVarChar, 100)
            PolicyNameArb.Direction = ParameterDirection.Input
            Dim PolicyType As SqlParameter = cmd.Parameters.Add("@PolicyType", SqlDbType.Int)
            PolicyType.Direction = ParameterDirection.Input
            Dim PolicyPayCountNo As SqlParameter = cmd.Parameters.Add("@PolicyPayCountNo", SqlDbType.Int)
            PolicyPayCountNo.Direction = ParameterDirection.Input

            Dim PolicyNameEng As SqlParameter = cmd.Parameters.Add("@PolicyNameEng", SqlDbType.NVarChar, 100)
            PolicyNameEng.Direction = ParameterDirection.Input

            ' Values are assigned by position, so the index order must match the order of the Add
            ' calls above. PolicyType stores CmbTypePay's index, and PolicyPayCountNo stores the
            ' numeric value of TxtValue.
            cmd.Parameters(0).Value = TxtPolicyNo.Text
            cmd.Parameters(1).Value = TxtUnitArb.Text
            cmd.Parameters(2).Value = CmbTypePay.SelectedIndex
            cmd.Parameters(3).Value = Val(TxtValue.Text)
            cmd.Parameters(4).Value = TxtUnitEng.Text
            rowsCount = cmd.ExecuteNonQuery

            '+++++++++++++++++++++++++
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO [PaymentPolicyDetails] ([PolicyNo],[PaymentNo],[DetailsPayment],[PerOrDay]) VALUES (@PolicyNo,@PaymentNo,@DetailsPayment,@PerOrDay)"

            ' add parameters and values
            Dim dbPolicyNo As SqlParameter = cmd.Parameters.Add("@PolicyNo", SqlDbType.Int)
            dbPolicyNo.Direction = ParameterDirection.Input
            Dim dbPaymentNo As SqlParameter = cmd.Parameters.Add("@PaymentNo", SqlDbType.Int)
            dbPaymentNo.Direction = ParameterDirection.Input
            Dim dbDetailsPayment As SqlParameter = cmd.Parameters.Add("@DetailsPayment", SqlDbType.NVarChar, 200)
            dbDetailsPayment.Direction = ParameterDirection.Input
            Dim dbPerOrDay As SqlParameter = cmd.Parameters.Add("@PerOrDay", SqlDbType.Float)
            dbPerOrDay.Direction = ParameterDirection.Input


            ' Inserts every grid row except the placeholder new row, reusing the same parameter
            ' objects. A cell whose Value is Nothing throws at ToString, and the catch then rolls
            ' back the whole transaction.
            For Each row As DataGridViewRow In DataGridView2.Rows
                If row.IsNewRow = False Then

                    cmd.Parameters(0).Value = TxtPolicyNo.Text
                    cmd.Parameters(1).Value = row.Cells("PaymentNo").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("DetailsPayment").Value.ToString
                    cmd.Parameters(3).Value = Val(row.Cells("PerOrDay").Value.ToString)

                    rowsCount = cmd.ExecuteNonQuery
                End If
            Next


            ' rowsCount holds only the result of the last statement run: the last detail insert,
            ' or the header insert when the grid had no real rows.
            sqltran.Commit()
            If rowsCount > 0 Then

                If X = False Then
                    ' The third argument tells the log which path ran: 0 for add, 1 for edit;
                    ' DELETEDRECORD passes 2.
                    Clsmain.SaveAllTransfer("إضافة أنواع سياسة الدفع", 228, 0, TxtPolicyNo.Text, 0)
                ElseIf X = True Then
                    Clsmain.SaveAllTransfer("تعديل أنواع سياسة الدفع", 228, 1, TxtPolicyNo.Text, 0)
                End If
                ' Returns to browse mode and refreshes the list so a renamed or new policy
                ' appears.
                BTNENABLEDTRUE()
                FillCom()

            End If
        Catch ex As Exception
            ' Any failure undoes both the header and detail writes. No message is shown, and the
            ' form stays in editing mode.
            sqltran.Rollback()
        End Try
        cmd.Dispose()
        con.Close()

    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Sub BTNUPDATERECORD()
        ' Editing requires a displayed policy. Without permission code 581, the PIN dialog must
        ' return a non-zero P, or the edit is abandoned.
        If TxtPolicyNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If (Not ClsPer.HasPermission(PermissionString, 581)) Then
                Dim frmP As New Classes.FrmConfimPasswordPIN
                frmP.ShowDialog()
                If frmP.P = 0 Then Return
            End If
            X = True
            ' The key is locked during an edit because UPDATERECORD deletes and reinserts by
            ' TxtPolicyNo.
            TxtPolicyNo.ReadOnly = True
            BtnEnableFalse()
            TxtUnitArb.Focus()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Sub BTNUNDORECORD()
        ' Discards edits by returning to browse mode and reloading the policy selected in the
        ' list.
        BTNENABLEDTRUE()
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab. The F-keys and Escape run the same actions as the buttons, but
    ''' only while the matching button is enabled. The function never assigns a result, so it
    ''' returns False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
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
    Sub DELETEDRECORD()
        Dim result As String
        If TxtPolicyNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            ' The user must confirm; only a Yes goes on to the permission check and the delete.
            result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If result = DialogResult.Yes Then
                If (Not ClsPer.HasPermission(PermissionString, 581)) Then
                    Dim frmP As New Classes.FrmConfimPasswordPIN
                    frmP.ShowDialog()
                    If frmP.P = 0 Then Return
                End If
                Dim con As New SqlConnection
                con.ConnectionString = SqlConstring
                con.Open()
                Dim cmd As New SqlCommand
                cmd.Connection = con
                cmd.CommandType = CommandType.Text

                Try
                    ' The statement targets the PaymentPolicy row for TxtPolicyNo.
                    cmd.CommandText = "Delete from dbo.PaymentPolicy  Where  PolicyNo = @PolicyNo"
                    cmd.Parameters.AddWithValue("@PolicyNo", TxtPolicyNo.Text)
                    Dim i As Integer = cmd.ExecuteNonQuery

                    ' The delete is logged right after the statement runs, before i is checked, so
                    ' it is recorded even when no row matched.
                    Clsmain.SaveAllTransfer("حذف أنواع سياسة الدفع", 228, 2, TxtPolicyNo.Text, 0)
                    If i > 0 Then
                        CLEARDATA()
                        FillCom()

                    End If
                Catch ex As Exception

                    ' Any database error, such as a failed delete, ends here with a single
                    ' message.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                con.Close()
            ElseIf result = DialogResult.No Then
                Exit Sub
            End If
        End If
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' Errors raised while the list has no usable selection are discarded, so the form
            ' keeps its current fields.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads one policy's header into the fields. When no row matches, the fields keep their
    ''' previous values. The details are loaded after the reader closes, and after CmbTypePay is
    ''' set, so the Ty symbol matches the policy's type.
    ''' </summary>
    Function ShowBranches(ValueID As String)
        Try
            Dim ConnectionString As New SqlConnection
            ConnectionString.ConnectionString = SqlConstring
            Dim SqlCommand As New SqlCommand
            SqlCommand.Connection = ConnectionString
            ConnectionString.Open()
            SqlCommand.CommandText = "select * from PaymentPolicy where PolicyNo = @PolicyNo"
            SqlCommand.Parameters.AddWithValue("@PolicyNo", ValueID)
            Dim r As SqlDataReader
            r = SqlCommand.ExecuteReader()

            If r.Read Then
                TxtPolicyNo.Text = r("PolicyNo").ToString
                TxtUnitArb.Text = r("PolicyNameArb").ToString
                TxtUnitEng.Text = r("PolicyNameEng").ToString
                TxtValue.Text = Val(r("PolicyPayCountNo").ToString)
                ' The stored index is converted implicitly from text to the combo's SelectedIndex.
                CmbTypePay.SelectedIndex = r("PolicyType").ToString
            End If
            r.Close()
            ConnectionString.Close()
            LoadDisplayData(ValueID)

        Catch ex As Exception

        End Try
    End Function
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Index 0 searches by PolicyNo, index 1 by the name in the UI language. The matches refill
        ' LisBSearch.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo6("PaymentPolicy", "PolicyNameArb", "PolicyNo", "PolicyNo", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("PaymentPolicy", "PolicyNameArb", "PolicyNo", "PolicyNameArb", TxtSearch.Text, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo6("PaymentPolicy", "PolicyNameEng", "PolicyNo", "PolicyNameEng", TxtSearch.Text, LisBSearch)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Allows only Enter (13), code 0, Backspace (8) and digits. No Handles clause attaches this
    ''' method to any control.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to match the language of the field that gained focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
    Private Sub TxtValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtValue.KeyPress
        ' Allows digits (48–57), the decimal point (46) and Backspace (8); every other key is
        ' blocked.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        ' The installment rows are regenerated only in editing mode and only for a non-zero count,
        ' so loading a policy while browsing leaves its stored details untouched.
        If BtnSave.Enabled = True Then

            If Not Val(TxtValue.Text) = 0 Then

                FillGridInsta()
            End If
        End If

    End Sub
    Private Sub FillGridInsta()
        Try


            Dim count As Integer = 1
            Dim PriceInsta As Double = Math.Round(Val(TxtValue.Text), 2)
            '//////////////////////////////////////////////////////////////
            Tb.Clear()
            ' Builds one row per whole installment. For example, "3" gives payments 1, 2 and 3,
            ' and "2.5" gives 1 and 2, each with PerOrDay set to 0.
            While Val(TxtValue.Text) >= count
                '-----------------------------------------------
                Dim NewR As DataRow
                NewR = Tb.Tables("PaymentPolicyDetails").NewRow()
                NewR("PaymentNo") = count
                NewR("DetailsPayment") = "دفعة رقم  : " & count
                NewR("PerOrDay") = 0
                ' Ty shows "%" for type index 0 and "~" for any other type, the same rule
                ' LoadDisplayData uses.
                If CmbTypePay.SelectedIndex = 0 Then
                    NewR("Ty") = "%"
                Else
                    NewR("Ty") = "~"
                End If
                '-------------------------------
                Tb.Tables("PaymentPolicyDetails").Rows.Add(NewR)
                count = count + 1
            End While
            DataGridView2.DataSource = Tb.Tables("PaymentPolicyDetails")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LoadDisplayData(VaID As String)
        Try
            Dim Typ As String = ""
            If CmbTypePay.SelectedIndex = 0 Then
                Typ = "%"
            Else
                Typ = "~"
            End If
            ' Typ can only be "%" or "~", and it is placed into the query as a constant column Ty;
            ' PolicyNo is passed as a parameter. If(VaID, "") sends an empty string when VaID is
            ' Nothing.
            Ad = New SqlDataAdapter("SELECT PolicyNo,PaymentNo,DetailsPayment,PerOrDay,'" & Typ & "' As Ty FROM PaymentPolicyDetails where PolicyNo=@PolicyNo", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@PolicyNo", If(VaID, ""))
            cmd = New SqlCommandBuilder(Ad)
            ' Cleared before Fill so rows from the previously shown policy do not accumulate in
            ' Tb.
            Tb.Clear()
            Ad.Fill(Tb, "PaymentPolicyDetails")
            DataGridView2.DataSource = Tb.Tables("PaymentPolicyDetails")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtPolicyNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPolicyNo.TextChanged
    End Sub

    Private Sub TxtPolicyNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPolicyNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handling this event stops DataGridView's default error dialog, so invalid cell values are
    ''' ignored silently.
    ''' </summary>
    Private Sub DataGridView2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

End Class
