' Maintains the chart of accounts stored in the TreeAccount table. The form shows every account in
' a tree, lets the user browse records one at a time, and adds, edits, renumbers, deletes and
' prints accounts. Records are navigated through the LisNo combo, whose selected value becomes
' TxtID and drives ShowCardAccount and ShowBalanceAccount. The X field decides whether Save
' inserts (X False, set by BTNADDRECORD) or updates (X True, set by BTNUPDATERECORD), and ITE
' keeps the account number the record had when editing began. BTNENABLEDTRUE and BtnEnableFalse
' switch between browsing and editing mode, and each successful change ends by rebuilding the tree
' with ShowTree.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmChartAccount
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Mode flag read by Save and Validations: False while a new account is being entered, True
    ''' otherwise, so a Save outside add mode is treated as an update.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Tb, Ad and cmd are used only by FillGridAdju to read the default chart rows.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Account number the record had when BTNUPDATERECORD began editing. Validations compares it
    ''' with TxtAccountNo to detect a renumbering, UpdateAccNo renames from it, and BTNENABLEDTRUE
    ''' resets it to an empty string.
    ''' </summary>
    Dim ITE As String = ""
    ''' <summary>
    ''' Account number handed between the tree, BTNADDRECORD and AddMainAcc. AfterSelect sets it to
    ''' the selected node's key, BTNADDRECORD sets it to the shown record's parent, and it is reset
    ''' to "0" once AddMainAcc has used it.
    ''' </summary>
    Dim AccNoR As String = ""
    ''' <summary>
    ''' Fills the final-account combo through FILLCOMBOBOX6 with arguments that select MDDFrmValue 2
    ''' and exclude MDDValueNo 3, using the Arabic or English name column to match currentLanguage.
    ''' It then fills the cash-type combo, selects the first entry of each combo and builds the
    ''' tree. The record itself is loaded later, in the Shown handler.
    ''' </summary>
    Private Sub FrmChartAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", "and MDDValueNo<>3 Order By MDDValueNo", CmbFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", "and MDDValueNo<>3 Order By MDDValueNo", CmbFinalAccount)
        End If
        FillComboBoxes()
        CmbFinalAccount.SelectedIndex = 0
        CmbSubMain.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        ShowTree()
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch after any change: clears all nodes, reloads them through
    ''' BuildTheTree, collapses everything and opens only the first top node, which is the chart
    ''' root that BuildTheTree adds first.
    ''' </summary>
    Public Sub ShowTree()
        TreeViewAccount.CheckBoxes = False
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount)
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub
    ''' <summary>
    ''' Adds the maroon root node named Node0, whose text comes from the ChartAccountsN message, and
    ''' then loads every account through FillGridSearch. The Node0 name is what AfterSelect maps to
    ''' account number 0.
    ''' </summary>
    Public Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim RootNode As New TreeNode
        RootNode.Name = "Node0"
        RootNode.Text = Clsmain.GetMsg("ChartAccountsN")
        RootNode.Checked = False
        RootNode.ForeColor = Color.Maroon
        TrVw.Nodes.Add(RootNode)
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Returns the highest LevelAccount in TreeAccount as text, used as the pass count in
    ''' FillGridSearch. It starts at 0, so a failed query yields no passes. On an empty table MAX
    ''' returns NULL and its text is empty; converting that empty text to the loop bound throws
    ''' inside FillGridSearch, whose catch leaves only the root node.
    ''' </summary>
    Public Function GETMAXLEVEL()
        Try
            GETMAXLEVEL = 0
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            MyConnection.Open()
            myCommand.CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
            Dim reader As SqlDataReader = myCommand.ExecuteReader()
            If reader.Read Then
                GETMAXLEVEL = reader("LevelAccount").ToString
            End If
            myCommand.Dispose()
            reader.Close()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads accounts level by level. For each level from 1 to GETMAXLEVEL it re-runs the same
    ''' query and adds only the rows of that level, so a parent added in an earlier pass can be
    ''' found by key when its children arrive. Each node's key and Tag are the AccID, and its text
    ''' is " AccID || name". For example, 1 at level 1, 11 at level 2 under 1, and 111 at level 3
    ''' under 11 need three passes.
    ''' </summary>
    Private Sub FillGridSearch()
        Try
            Dim AccIDP As String
            Dim AccIDG As String
            Dim TrNode As TreeNode
            Dim CNN As New SqlConnection
            Dim cmd As New SqlCommand
            CNN.ConnectionString = SqlConstring
            CNN.Open()
            cmd = CNN.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * from TreeAccount where AccID <>'0'"
            ' The upper bound is evaluated once, before the first pass, so GETMAXLEVEL opens its
            ' own connection only once per tree build.
            For i As Integer = 1 To GETMAXLEVEL()
                Dim READER As SqlDataReader = cmd.ExecuteReader()
                While READER.Read
                    Try
                        ' Rows of other levels are skipped in this pass and picked up in their own
                        ' pass.
                        If READER("LevelAccount") = i Then

                            AccIDP = READER("MainAccountNo")
                            AccIDG = READER("AccID")
                            ' A MainAccountNo of "0" marks a top account. It is added to the
                            ' TreeView's own Nodes collection, beside the Node0 root rather than
                            ' inside it, and then looked up again by key to colour it by
                            ' MainFinalAccount: 0 maroon, 1 black, 2 dark green.
                            If AccIDP = "0" Then
                                Try

                                    If currentLanguage = "ar-Sa" Then
                                        TreeViewAccount.Nodes.Add(AccIDG, (" " & READER("AccID") & " || " & READER("AccName")), 0, 3).Tag = READER("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        TreeViewAccount.Nodes.Add(AccIDG, (" " & READER("AccID") & " || " & READER("AccNameEng")), 0, 3).Tag = READER("AccID")
                                    End If
                                    TrNode = TreeViewAccount.Nodes.Find(AccIDG, True)(0)
                                    If READER("MainFinalAccount") = 0 Then
                                        TrNode.ForeColor = Color.Maroon
                                    ElseIf READER("MainFinalAccount") = 1 Then
                                        TrNode.ForeColor = Color.Black
                                    ElseIf READER("MainFinalAccount") = 2 Then
                                        TrNode.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    ' Finds the parent by its AccID key anywhere in the tree. If
                                    ' no parent was added in an earlier pass, the index 0 access
                                    ' throws and this catch drops the row, so orphan accounts and
                                    ' accounts whose level is not greater than their parent's are
                                    ' left out of the tree.
                                    TrNode = TreeViewAccount.Nodes.Find(AccIDP, True)(0)
                                    If currentLanguage = "ar-Sa" Then
                                        TrNode.Nodes.Add(AccIDG, (" " & READER("AccID") & " || " & READER("AccName")), 0, 3).Tag = READER("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        TrNode.Nodes.Add(AccIDG, (" " & READER("AccID") & " || " & READER("AccNameEng")), 0, 3).Tag = READER("AccID")
                                    End If
                                    ' Searches only the parent's direct children, so the colour
                                    ' below lands on the node just added.
                                    TrNode = TrNode.Nodes.Find(AccIDG, False)(0)
                                    If READER("MainFinalAccount") = 0 Then
                                        TrNode.ForeColor = Color.Maroon
                                    ElseIf READER("MainFinalAccount") = 1 Then
                                        TrNode.ForeColor = Color.Black
                                    ElseIf READER("MainFinalAccount") = 2 Then
                                        TrNode.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End While
                ' The reader must be closed before the next pass calls ExecuteReader on the same
                ' command and connection.
                READER.Close()
            Next
            cmd.Dispose()
            CNN.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the cash-type options, the MainDataDefault rows with MDDFrmValue 13 in MDDValueNo
    ''' order, into CmbTypeCash through filldataset, then selects value 0.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim DT As New DataSet
        Dim SqlString As String
        SqlString = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=13 Order By MDDValueNo"
        Clsmain.filldataset(CmbTypeCash, DT, SqlString, "2")
        CmbTypeCash.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Save is enabled only in add or edit mode, so the user is asked to confirm closing only when
    ''' unsaved input may be lost. Any answer other than Yes cancels the close.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim strMsg As String
            strMsg = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If strMsg = vbYes Then
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Seeds TreeAccount from the TreeAccountDefualt table. Each default row is inserted through
    ''' the Insert_TreeAccount procedure on its own connection, with numeric text such as MaxBalance
    ''' passed through Val so an empty value becomes 0. A row whose insert throws is skipped by the
    ''' catch and the loop continues. A row that reports affected rows also gets a zero balance
    ''' created through UpdateBalance for the current BranchID and FinancialID.
    ''' </summary>
    Private Sub FillGridAdju()
        Ad = New SqlDataAdapter("Select * from TreeAccountDefualt", SqlConstring)
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first keeps a second call from appending the default rows to those already
        ' loaded.
        Tb.Clear()
        Ad.Fill(Tb)
        For j As Integer = 0 To Tb.Rows.Count - 1
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            myCommand.CommandType = CommandType.StoredProcedure
            Try
                myCommand.Parameters.Clear()
                myCommand.CommandText = "Insert_TreeAccount"
                myCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input
                ' Parameter indexes follow the Add order above, so adding or reordering a
                ' parameter means renumbering these assignments.
                myCommand.Parameters(0).Value = Tb.Rows(j)("AccID").ToString
                myCommand.Parameters(1).Value = Tb.Rows(j)("AccName").ToString
                myCommand.Parameters(2).Value = Tb.Rows(j)("MainFinalAccount").ToString
                myCommand.Parameters(3).Value = Val(Tb.Rows(j)("MaxBalance").ToString)
                myCommand.Parameters(4).Value = Tb.Rows(j)("MainAccountNo").ToString
                myCommand.Parameters(5).Value = Val(Tb.Rows(j)("AccPeriod").ToString)
                myCommand.Parameters(6).Value = Tb.Rows(j)("MainOrSub").ToString
                myCommand.Parameters(7).Value = Val(Tb.Rows(j)("LevelAccount").ToString)
                myCommand.Parameters(8).Value = Tb.Rows(j)("JoinCostCenter").ToString
                myCommand.Parameters(9).Value = Tb.Rows(j)("AccNameEng").ToString
                myCommand.Parameters(10).Value = Tb.Rows(j)("TaxNo").ToString
                myCommand.Parameters(11).Value = Tb.Rows(j)("TypeCash").ToString
                Dim affectedrows As Integer = myCommand.ExecuteNonQuery()
                If affectedrows > 0 Then
                    Clsmain.UpdateBalance(0, 0, 0, Tb.Rows(j)("AccID").ToString, BranchID, FinancialID)
                End If
            Catch ex As Exception
            End Try
            myCommand.Dispose()
            MyConnection.Close()
        Next
    End Sub
    ''' <summary>
    ''' Offers to load the default chart. When MaxRecord2 for TreeAccount.AccID reports 2 or less,
    ''' the user is asked, and Yes runs FillGridAdju; otherwise nothing happens.
    ''' </summary>
    Public Sub GetAccount()
        If Clsmain.MaxRecord2("TreeAccount", "AccID") > 2 Then
        Else
            If MessageBox.Show(Clsmain.GetMsg("AddTreeN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, _
                                 MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                FillGridAdju()
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables each command button only when PermissionString grants its numbered permission; both
    ''' delete buttons share permission 201. It is called at the end of BTNENABLEDTRUE, so it
    ''' narrows the set of buttons that method switched on.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 199)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 200)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 201)
        BtnDeleteMlut.Enabled = ClsPer.HasPermission(PermissionString, 201)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 202)
        BtnStartBalance.Enabled = ClsPer.HasPermission(PermissionString, 74)
        BtnDebitLimit.Enabled = ClsPer.HasPermission(PermissionString, 42)

    End Sub
    ''' <summary>
    ''' Blanks every TextBox and ComboBox placed directly on the form or inside a container on the
    ''' form; controls nested two or more containers deep keep their text. RecordCount calls it when
    ''' the list is empty, and BTNADDRECORD calls it before filling in defaults.
    ''' </summary>
    Private Sub CLEARDATA()

        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each txt As Control In ctrl.Controls
                If TypeOf txt Is TextBox Or TypeOf txt Is ComboBox Then
                    With txt
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Starts add mode. The shown record's parent number is stored in AccNoR before CLEARDATA
    ''' erases it, so AddMainAcc can place the new account beside the one being viewed. For example,
    ''' viewing 1203, whose parent is 12, leads AddMainAcc to suggest the next child of 12. X False
    ''' makes the next Save an insert.
    ''' </summary>
    Public Sub BTNADDRECORD()
        AccNoR = TxtMainAccountNo.Text
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtAccountNo.ReadOnly = False
        ' Default parent 0 and its level. These stay in place when AccNoR is empty and AddMainAcc
        ' changes nothing.
        TxtMainAccountNo.Text = 0
        CmbSubMain.SelectedIndex = 0
        CmbTypeCash.SelectedIndex = 0
        TxtLevel.Text = Clsmain.ShowLevelAccount(TxtMainAccountNo.Text)
        AddMainAcc()
    End Sub
    ''' <summary>
    ''' Switches to browsing mode: save and undo turn off, the command and navigation buttons turn
    ''' on, all text boxes, combo boxes and panels are disabled, and the search boxes and tree
    ''' become usable. Permissions are applied afterwards so buttons the user may not use go back
    ''' off, and ITE is cleared because no edit is in progress.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnSearchTree.Enabled = True
        BtnStartBalance.Enabled = True
        BtnCopyAcc.Enabled = True
        BtnBrowse.Enabled = False
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        SetThisFormPermissions()
        CmbSubMain.Enabled = False
        ITE = ""
        TxtAccoNo.Enabled = True
        TxtAccName.Enabled = True
        TreeViewAccount.Enabled = True
    End Sub
    ''' <summary>
    ''' Switches to editing mode, the reverse of BTNENABLEDTRUE. Save, undo and the parent browse
    ''' button turn on while most record commands and navigation turn off. Input fields are enabled,
    ''' and the search boxes and tree are locked so the shown record cannot be switched during the
    ''' edit. CmbSubMain stays disabled in both modes.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnSearchTree.Enabled = False
        BtnStartBalance.Enabled = False
        BtnCopyAcc.Enabled = False
        BtnBrowse.Enabled = True
        BtnDebitLimit.Enabled = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        CmbSubMain.Enabled = False
        TxtAccoNo.Enabled = False
        TxtAccName.Enabled = False
        TreeViewAccount.Enabled = False
    End Sub
    ''' <summary>
    ''' Walks the control hierarchy depth first, recursing into each child before disabling it, so
    ''' text boxes, combo boxes and panels at any nesting depth are switched off.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = False
            If TypeOf ctrl Is Panel Then DirectCast(ctrl, Panel).Enabled = False
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it enables the same three control types at every depth.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then DirectCast(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then DirectCast(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is Panel Then DirectCast(ctrl, Panel).Enabled = True
        Next
    End Sub
    ''' <summary>
    ''' Runs Validations first; only a passing check reaches the insert (X False) or the update (X
    ''' True).
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' When the name for the other language is blank, copies the name typed for the current
    ''' language into it. Both name columns are then filled, and both pass through the uniqueness
    ''' checks in Validations. Example: with ar-Sa and only an Arabic name typed, the English name
    ''' becomes that same text.
    ''' </summary>
    Sub TestData()
        If currentLanguage = "ar-Sa" And TxtAccountNameEng.Text.Trim = "" Then
            TxtAccountNameEng.Text = TxtAccountNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtAccountNameArb.Text.Trim = "" Then
            TxtAccountNameArb.Text = TxtAccountNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks the input in a fixed order and stops at the first failure, focusing the offending
    ''' field and returning False. The order is: account number present, name in the current
    ''' language present, final account and type chosen, account number unique, then both names
    ''' unique. The duplicate-number test differs by mode: in add mode no row may have the number;
    ''' in edit mode the number is checked only when it differs from ITE, and only against rows with
    ''' another ID.
    ''' </summary>
    Public Function Validations() As Boolean
        TestData()
        Validations = True
        If TxtAccountNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Validations = False
            Exit Function
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtAccountNameArb.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtAccountNameArb.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtAccountNameEng.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtAccountNameEng.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            If CmbFinalAccount.Text.Trim = "" Then
                CmbFinalAccount.Focus()
                Validations = False
                Exit Function
            End If
            If CmbType.Text.Trim = "" Then
                CmbType.Focus()
                Validations = False
                Exit Function
            End If
            ' Add mode: GetCount3 must report "0" rows already using this AccID.
            If X = False Then
                If Clsmain.GetCount3("TreeAccount", "AccID", TxtAccountNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtAccountNo.Focus()
                    Validations = False
                    Exit Function
                End If
            Else
                ' The number is unchanged in edit mode, so no uniqueness test or renaming is
                ' needed.
                If ITE = TxtAccountNo.Text Then
                Else
                    If Clsmain.GetCountNot5("TreeAccount", "AccID", TxtAccountNo.Text, "ID", TxtID.Text) = "0" Then
                        Dim Stuta As String
                        ' The renumbering is written to the database here, during validation,
                        ' before the name checks below and before Update_TreeAccount runs.
                        Stuta = UpdateAccNo()
                        If Stuta = False Then
                            MessageBox.Show(Clsmain.GetMsg("NoEditAccNo"), Clsmain.GetMsg("HeaderRepN"))
                            TxtAccountNo.Focus()
                            Validations = False
                            Exit Function
                        End If
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtAccountNo.Focus()
                        Validations = False
                        Exit Function
                    End If
                End If
            End If
            ' Both name checks exclude rows with the same AccID, so the record's own name does not
            ' count as a clash. They run whatever the current language.
            If Clsmain.GetCountNot5("TreeAccount", "AccName", TxtAccountNameArb.Text, "AccID", TxtAccountNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtAccountNameArb.Focus()
                Validations = False
                Exit Function
            End If
            If Clsmain.GetCountNot5("TreeAccount", "AccNameEng", TxtAccountNameEng.Text, "AccID", TxtAccountNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtAccountNameEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Renames an account from ITE to the number in TxtAccountNo and repoints its direct children,
    ''' whose MainAccountNo held the old number, to the new one. It returns True unless one of these
    ''' statements throws; then the inner catch returns False and Validations rejects the save.
    ''' </summary>
    Public Function UpdateAccNo() As Boolean
        Try
            UpdateAccNo = True
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            myCommand.CommandType = CommandType.Text
            Try
                myCommand.Parameters.Clear()
                myCommand.CommandText = "Update TreeAccount set AccID=@AccID where AccID=@OldAccID"
                myCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters(0).Value = TxtAccountNo.Text
                myCommand.Parameters.Add("@OldAccID", SqlDbType.NVarChar, 50).Value = ITE
                myCommand.ExecuteNonQuery()
                ' Parameters are cleared so the second statement gets only its own two values;
                ' index 0 then refers to @MainAccountNo.
                myCommand.Parameters.Clear()
                myCommand.CommandText = "Update TreeAccount set MainAccountNo=@MainAccountNo where MainAccountNo=@OldAccID"
                myCommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters(0).Value = TxtAccountNo.Text
                myCommand.Parameters.Add("@OldAccID", SqlDbType.NVarChar, 50).Value = ITE
                myCommand.ExecuteNonQuery()
                myCommand.CommandText = "Update AccountBalance set MainAccountNo=@MainAccountNo where MainAccountNo=@OldAccID"
                myCommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                myCommand.Parameters(0).Value = TxtAccountNo.Text
            Catch ex As Exception
                UpdateAccNo = False
            End Try
            myCommand.Dispose()
            MyConnection.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs after an update to keep derived columns in step. First every AccountBalance row takes
    ''' its MainAccountNo from its TreeAccount row; then the direct children of the edited account
    ''' get its level plus one. Example: if account 12 now sits at level 3, its children become
    ''' level 4, while deeper descendants keep their level. If the account row is not found, ISNULL
    ''' makes the children level 1.
    ''' </summary>
    Public Function UpdateMainAllAccNo()
        Try
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            myCommand.CommandType = CommandType.Text
            myCommand.Parameters.Clear()
            myCommand.CommandText = "Update AccountBalance set MainAccountNo=(Select MainAccountNo from TreeAccount where TreeAccount.AccID=AccountBalance.AccID)"
            myCommand.ExecuteNonQuery()
            myCommand.Parameters.Clear()
            myCommand.CommandText = "Update TreeAccount set LevelAccount=(Select isnull(Min(LevelAccount),0)+1 from TreeAccount  Where AccID=@AccID) " & _
                                    " where MainAccountNo=@AccID"
            myCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Value = TxtAccountNo.Text
            myCommand.ExecuteNonQuery()
            myCommand.Dispose()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Inserts the new account through Insert_TreeAccount. The audit entry is written after the
    ''' call even when no row is reported. Only a positive row count leads to the follow-up steps: a
    ''' zero balance for the current branch and year, the parent link through UpadteMainAccNo,
    ''' browsing mode, cost-center propagation, refilling LisNo and reselecting the new number, and
    ''' rebuilding the tree. The connection is opened outside the Try, so a failure to connect
    ''' reaches the caller.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim MyConnection As New SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        Dim myCommand As New SqlCommand
        myCommand.Connection = MyConnection
        myCommand.CommandType = CommandType.StoredProcedure
        Try
            myCommand.Parameters.Clear()
            myCommand.CommandText = "Insert_TreeAccount"
            myCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters(0).Value = TxtAccountNo.Text
            myCommand.Parameters(1).Value = TxtAccountNameArb.Text
            myCommand.Parameters(2).Value = CmbFinalAccount.SelectedValue
            myCommand.Parameters(3).Value = Val(TxtMaximum.Text)
            myCommand.Parameters(4).Value = TxtMainAccountNo.Text
            myCommand.Parameters(5).Value = Val(TxtRepayment.Text)
            ' CmbSubMain's index is stored minus one, and ShowCardAccount adds one back: index 1
            ' saves 0, index 2 saves 1.
            myCommand.Parameters(6).Value = CmbSubMain.SelectedIndex - 1
            myCommand.Parameters(7).Value = Val(TxtLevel.Text)
            ' The first CmbType entry means JoinCostCenter True; ShowCardAccount and
            ' ShowDataAccount map it back the same way.
            If CmbType.SelectedIndex = 0 Then
                myCommand.Parameters(8).Value = True
            Else
                myCommand.Parameters(8).Value = False
            End If
            myCommand.Parameters(9).Value = TxtAccountNameEng.Text
            myCommand.Parameters(10).Value = TxtTaxNo.Text
            myCommand.Parameters(11).Value = CmbTypeCash.SelectedValue
            Dim affectedrows As Integer = myCommand.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("إضافة حساب", 9, 0, TxtAccountNo.Text, 0)
            If affectedrows > 0 Then
                Clsmain.UpdateBalance(0, 0, 0, TxtAccountNo.Text, BranchID, FinancialID)
                Clsmain.UpadteMainAccNo(TxtAccountNo.Text, TxtMainAccountNo.Text)
                TxtAccountNo.ReadOnly = True
                BTNENABLEDTRUE()
                UpdateAccountDebitOrCredit()
                ' LisNo was just refilled, so setting its Text to the new number selects that
                ' entry for GetAccShow to load.
                Dim Accno As String = TxtAccountNo.Text
                Clsmain.FILLCOMBOBOXACC4("TreeAccount", "AccID", "ID", LisNo)
                LisNo.Text = Accno
                GetAccShow()
                ShowTree()
            End If
        Catch ex As Exception
        End Try
        myCommand.Dispose()
        MyConnection.Close()
    End Sub
    Public Sub UPDATERECORD()
        Dim MyConnection As New SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        Dim myCommand As New SqlCommand
        myCommand.Connection = MyConnection
        myCommand.CommandType = CommandType.StoredProcedure
        Try
            myCommand.Parameters.Clear()
            myCommand.CommandText = "Update_TreeAccount"
            myCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            myCommand.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input
            myCommand.Parameters(0).Value = TxtAccountNo.Text
            myCommand.Parameters(1).Value = TxtAccountNameArb.Text
            myCommand.Parameters(2).Value = CmbFinalAccount.SelectedValue
            myCommand.Parameters(3).Value = Val(TxtMaximum.Text)
            myCommand.Parameters(4).Value = TxtMainAccountNo.Text
            myCommand.Parameters(5).Value = Val(TxtRepayment.Text)
            myCommand.Parameters(6).Value = CmbSubMain.SelectedIndex - 1
            myCommand.Parameters(7).Value = Val(TxtLevel.Text)
            If CmbType.SelectedIndex = 0 Then
                myCommand.Parameters(8).Value = True
            Else
                myCommand.Parameters(8).Value = False
            End If
            myCommand.Parameters(9).Value = TxtAccountNameEng.Text
            myCommand.Parameters(10).Value = TxtTaxNo.Text
            myCommand.Parameters(11).Value = CmbTypeCash.SelectedValue
            Dim affectedrows As Integer = myCommand.ExecuteNonQuery()
            Clsmain.SaveAllTransferItems("تعديل حساب", 9, 1, TxtAccountNo.Text, 0, ITE)
            If affectedrows > 0 Then
                TxtAccountNo.ReadOnly = True
                Clsmain.UpadteMainAccNo(TxtAccountNo.Text, TxtMainAccountNo.Text)
                BTNENABLEDTRUE()
                UpdateAccountDebitOrCredit()
                UpdateMainAllAccNo()
                RecordCount()
                ShowTree()
            End If
        Catch ex As Exception
        End Try
        myCommand.Dispose()
        MyConnection.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Enters edit mode for the shown account. Without permission 581 the user must pass the PIN
    ''' dialog, whose P value 0 means refusal. ITE captures the number before any change, so
    ''' Validations and UpdateAccNo can detect and apply a renumbering. The number itself is
    ''' editable only with permission 398.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtAccountNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim PassF As New Classes.FrmConfimPasswordPIN
            PassF.ShowDialog()
            If PassF.P = 0 Then
                Exit Sub
            End If
        End If
        ITE = TxtAccountNo.Text
        X = True
        BtnEnableFalse()
        If ClsPer.HasPermission(PermissionString, 398) Then
            TxtAccountNo.ReadOnly = False
        Else
            TxtAccountNo.ReadOnly = True
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Abandons the edit or addition by returning to browsing mode and reloading from the database.
    ''' The record shown afterwards is the last one in LisNo, not necessarily the one being edited.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtAccountNo.ReadOnly = True
        BTNLASTRECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Form-wide shortcuts: Enter moves focus like Tab, F2 new, F3 edit, F4 print, F5 save, F6
    ''' undo, F8 delete, Esc close. Each runs only while its button is enabled, so the shortcuts
    ''' obey the same mode and permission rules as the buttons. The function never sets its result,
    ''' so it returns False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then DELETEDRECORD() Else Exit Function
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then BTNPRINTED() Else Exit Function
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled Then BTNADDRECORD() Else Exit Function
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then BTNUNDORECORD() Else Exit Function
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then BTNUPDATERECORD() Else Exit Function
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then BTNSAVEANDUPDATERECORD() Else Exit Function
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then Me.Close() Else Exit Function
        End If
    End Function
    ''' <summary>
    ''' Deletes the shown account after confirmation, and only when no account names it as
    ''' MainAccountNo, so a parent cannot be deleted while it has children. Users without permission
    ''' 581 must also pass the PIN dialog. Delete_CardAcc receives the account and FinancialID. A
    ''' zero row count shows the not-deleted message, and any exception shows the same message
    ''' through the catch.
    ''' </summary>
    Public Sub DELETEDRECORD()
        Dim STR As String
        Dim TDA As Double
        Try
            If TxtAccountNo.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            STR = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If STR = vbYes Then
                ' Counts child accounts; Val turns the returned text into a number, so 0 means a
                ' leaf.
                TDA = Val(Clsmain.GetCount3("TreeAccount", "MainAccountNo", TxtAccountNo.Text))
                If TDA = 0 Then
                    If Not ClsPer.HasPermission(PermissionString, 581) Then
                        Dim PassF As New Classes.FrmConfimPasswordPIN
                        PassF.ShowDialog()
                        If PassF.P = 0 Then
                            Exit Sub
                        End If
                    End If
                    Dim MyConnection As New SqlConnection
                    MyConnection.ConnectionString = SqlConstring
                    MyConnection.Open()
                    Dim myCommand As New SqlCommand
                    myCommand.Connection = MyConnection
                    myCommand.CommandType = CommandType.StoredProcedure
                    myCommand.Parameters.Clear()
                    myCommand.CommandText = "Delete_CardAcc"
                    myCommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    myCommand.Parameters.Add("@FinancialID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    myCommand.Parameters(0).Value = TxtAccountNo.Text
                    myCommand.Parameters(1).Value = FinancialID
                    Dim ArrectRow As Integer = myCommand.ExecuteNonQuery()
                    ' After a delete, the parent link, audit trail, record list, shown record and
                    ' tree are refreshed in that order; BTNLASTRECORD needs the refilled LisNo.
                    If ArrectRow > 0 Then
                        Clsmain.UpadteMainAccNo(TxtAccountNo.Text, TxtMainAccountNo.Text)
                        Clsmain.SaveAllTransfer("حذف حساب", 9, 2, TxtAccountNo.Text, 0)
                        Clsmain.FILLCOMBOBOXACC4("TreeAccount", "AccID", "ID", LisNo)
                        BTNLASTRECORD()
                        ShowTree()
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                    myCommand.Dispose()
                    MyConnection.Close()
                Else
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteLevel"), Clsmain.GetMsg("HeaderRepN"))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    ''' <summary>
    ''' Loads the TreeAccount row whose ID is in TxtID into the fields, then the balances. Stored
    ''' values are mapped back to controls the opposite way to SAVERECORD: MainOrSub plus one gives
    ''' the CmbSubMain index, the text "True" of JoinCostCenter gives CmbType index 0, and
    ''' MaxBalance is rounded to two decimals. If no row matches, the fields keep their previous
    ''' contents.
    ''' </summary>
    Public Function ShowCardAccount()
        Try
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            MyConnection.Open()
            myCommand.CommandText = "select * from TreeAccount where ID =@ID"
            myCommand.Parameters.AddWithValue("@ID", TxtID.Text)
            Dim reader As SqlDataReader = myCommand.ExecuteReader()
            If reader.Read Then
                TxtAccountNo.Text = reader("AccID").ToString
                TxtAccountNameArb.Text = reader("AccName").ToString
                TxtAccountNameEng.Text = reader("AccNameEng").ToString
                CmbFinalAccount.SelectedValue = reader("MainFinalAccount").ToString
                TxtMaximum.Text = Math.Round((Val(reader("MaxBalance").ToString)), 2)
                TxtMainAccountNo.Text = reader("MainAccountNo").ToString
                TxtRepayment.Text = reader("AccPeriod").ToString
                TxtLevel.Text = Val(reader("LevelAccount").ToString)
                CmbSubMain.SelectedIndex = Val(reader("MainOrSub").ToString) + 1
                If reader("JoinCostCenter").ToString() = "True" Then
                    CmbType.SelectedIndex = 0
                Else
                    CmbType.SelectedIndex = 1
                End If
                TxtTaxNo.Text = reader("TaxNo").ToString
                CmbTypeCash.SelectedValue = Val(reader("TypeCash").ToString)
            End If

            reader.Close()
            myCommand.Dispose()
            MyConnection.Close()
            ShowBalanceAccount()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sums the AccountBalance rows of the shown account for the current BranchID and FinancialID.
    ''' O is the opening balance, StartDebit minus StartCredit, and C adds the period movement. For
    ''' example, StartDebit 100, StartCredit 0, BalanceDebit 50 and BalanceCredit 30 give O 100 and
    ''' C 120. Amounts are rounded to two places and formatted by GetDis.
    ''' </summary>
    Public Function ShowBalanceAccount()
        Try
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            MyConnection.Open()
            myCommand.CommandText = "Select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) As O ,Sum(BalanceDebit) as BalanceDebit,Sum(BalanceCredit) as BalanceCredit,Sum(isnull(StartDebit,0)-isnull(StartCredit,0)+isnull(BalanceDebit,0)-isnull(BalanceCredit,0)) as C,Sum(VirualBalance) as VirualBalance from AccountBalance where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            myCommand.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            myCommand.Parameters.AddWithValue("@BranchID", BranchID)
            myCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim reader As SqlDataReader = myCommand.ExecuteReader()
            ' An aggregate without GROUP BY returns one row even when nothing matches. Its sums
            ' are then NULL, and Val of their empty text shows 0.
            If reader.Read Then
                ' When GetBalanceAcc returns True for this account and PermissionStringAcc, the
                ' four balance boxes are masked with asterisks; otherwise they show plainly. The
                ' virtual balance box is not masked by this code.
                If (Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc)) = False Then
                    TxtOpenBalance.PasswordChar = ""
                    TxtDebitBalance.PasswordChar = ""
                    TxtCreditBalance.PasswordChar = ""
                    TxtCurrentBalance.PasswordChar = ""
                Else
                    TxtOpenBalance.PasswordChar = "*"
                    TxtDebitBalance.PasswordChar = "*"
                    TxtCreditBalance.PasswordChar = "*"
                    TxtCurrentBalance.PasswordChar = "*"
                End If
                TxtOpenBalance.Text = Clsmain.GetDis(Math.Round((Val(reader("O").ToString)), 2))
                TxtDebitBalance.Text = Clsmain.GetDis(Math.Round((Val(reader("BalanceDebit").ToString)), 2))
                TxtCreditBalance.Text = Clsmain.GetDis(Math.Round((Val(reader("BalanceCredit").ToString)), 2))
                TxtCurrentBalance.Text = Clsmain.GetDis(Math.Round((Val(reader("C").ToString)), 2))
                TxtViruBalance.Text = Clsmain.GetDis(Math.Round((Val(reader("VirualBalance").ToString)), 2))
            Else
                TxtOpenBalance.Text = 0
                TxtDebitBalance.Text = 0
                TxtCreditBalance.Text = 0
                TxtCurrentBalance.Text = 0
                TxtViruBalance.Text = 0
            End If
            reader.Close()
            myCommand.Dispose()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick a parent account from FrmTreeAccount while editing; picking the account
    ''' itself is refused. In add mode the next child number is suggested: MaxRecord4 proposes one
    ''' from the parent's existing children, and a result of "1" is replaced by the parent number
    ''' followed by 1, so parent 12 gives 121. ShowDataAccount then copies the parent's settings and
    ''' level.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Try
            Dim Frm As New FrmTreeAccount
            Frm.ShowDialog()
            If Frm.AccNoR Is Nothing Then Exit Sub
            If Frm.AccNoR = TxtAccountNo.Text Then
                MessageBox.Show(Clsmain.GetMsg("NotMainOrSubN"), Clsmain.GetMsg("HeaderRepN"))
                Frm.AccNoR = "0"
                Exit Sub
            End If
            TxtMainAccountNo.Text = Frm.AccNoR
            If X = False Then
                TxtAccountNo.Text = Clsmain.MaxRecord4("TreeAccount", "AccID", "MainAccountNo", TxtMainAccountNo.Text)
                If TxtAccountNo.Text = "1" Then
                    TxtAccountNo.Text = TxtMainAccountNo.Text & 1
                End If
            End If
            Frm.AccNoR = "0"
            ShowDataAccount(TxtMainAccountNo.Text)
            TxtAccountNameArb.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies defaults from the parent account onto the form: its final account, cash type and
    ''' cost-center flag, and its level plus one. When the parent row does not exist, as for parent
    ''' 0, the first cash-type and type entries are chosen and the level is 1.
    ''' </summary>
    Public Function ShowDataAccount(ByVal AccountNo As String)
        Try
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            MyConnection.Open()
            myCommand.CommandText = "Select LevelAccount,MainFinalAccount,JoinCostCenter,TypeCash from TreeAccount where  AccID=@AccID"
            myCommand.Parameters.AddWithValue("@AccID", AccountNo)
            Dim reader As SqlDataReader = myCommand.ExecuteReader()
            If reader.Read Then
                CmbFinalAccount.SelectedValue = Val(reader("MainFinalAccount").ToString)
                TxtLevel.Text = Val(reader("LevelAccount").ToString) + 1
                CmbTypeCash.SelectedValue = Val(reader("TypeCash").ToString)
                If reader("JoinCostCenter").ToString() = "True" Then
                    CmbType.SelectedIndex = 0
                Else
                    CmbType.SelectedIndex = 1
                End If
            Else
                CmbTypeCash.SelectedIndex = 0
                CmbType.SelectedIndex = 0
                TxtLevel.Text = 1
            End If
            reader.Close()
            myCommand.Dispose()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Applies the parent stored in AccNoR when a new account begins. It fills the parent number
    ''' and name and, in add mode, suggests a child number by the same rule as BtnBrowse_Click, so
    ''' parent 12 with a "1" result gives 121. Level and final account come from the parent. AccNoR
    ''' is reset to "0" so the same value is not applied twice, and an empty AccNoR leaves the
    ''' defaults set by BTNADDRECORD.
    ''' </summary>
    Public Sub AddMainAcc()
        Try
            If AccNoR <> "" Then
                If AccNoR = TxtAccountNo.Text Then
                    MessageBox.Show(Clsmain.GetMsg("NotMainOrSubN"), Clsmain.GetMsg("HeaderRepN"))
                    AccNoR = 0

                    Exit Sub
                End If
                TxtMainAccountNo.Text = AccNoR
                ' Val of "0", or of text that does not start with a number, is 0, so no name is
                ' looked up for the top level.
                If Val(TxtMainAccountNo.Text) <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtMainAccountNo.Text)
                    ElseIf currentLanguage = "en-Us" Then
                        TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtMainAccountNo.Text)
                    End If
                End If

                If X = False Then
                    TxtAccountNo.Text = Clsmain.MaxRecord4("TreeAccount", "AccID", "MainAccountNo", TxtMainAccountNo.Text)
                    If TxtAccountNo.Text = "1" Then
                        TxtAccountNo.Text = TxtMainAccountNo.Text & 1
                    End If
                End If
                AccNoR = 0
                TxtLevel.Text = Clsmain.ShowLevelAccount(TxtMainAccountNo.Text)
                CmbFinalAccount.SelectedValue = Clsmain.GetEnter4("TreeAccount", "MainFinalAccount", "AccID", TxtMainAccountNo.Text)
                TxtAccountNameArb.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the chart. With an empty account number it prints the whole table; otherwise it
    ''' prints every account whose number starts with the typed one, so 12 selects 12, 121 and 1205.
    ''' Single quotes are doubled so the number stays inside the N'...' literal. The report file is
    ''' chosen by language from the application folder and shown in a non-modal report window.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim sql As String = ""
            Dim Re As New Reports.DSReport
            If TxtAccountNo.Text = "" Then
                sql = "Select * from TreeAccount "
            Else
                sql = "Select * from TreeAccount where  AccID " & " like N'" & TxtAccountNo.Text.Replace("'", "''") & "%'"
            End If
            Dim RepNam As String = ""
            If currentLanguage = "ar-Sa" Then
                RepNam = Application.StartupPath & "\CardAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RepNam = Application.StartupPath & "\CardAccountEng.rpt"
            End If
            Dim rs As New Reports.ClsReport
            rs.SetvaluesForReport(sql, Re, RepNam, "TreeAccount")
            Dim ssfrm As New Reports.FrmMainReport
            ssfrm.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Shared by the account number and tax number boxes: only digits, Enter, Backspace and the
    ''' null character get through.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress, TxtTaxNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged
    End Sub
    ''' <summary>
    ''' Keeps the parent name beside the parent number. "0" means top level and shows no name, and a
    ''' failed lookup also blanks it.
    ''' </summary>
    Private Sub TxtMainAccount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainAccountNo.TextChanged
        Try
            If TxtMainAccountNo.Text = "0" Then
                TxtMainAccountName.Text = ""
            Else
                If currentLanguage = "ar-Sa" Then
                    TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtMainAccountNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtMainAccountNo.Text)
                End If
            End If
        Catch ex As Exception
            TxtMainAccountName.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Opens the opening-balance screen as another child window of the same MDI parent.
    ''' </summary>
    Private Sub BtnStartBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartBalance.Click
        Dim Frm As New FrmOpeningBalance
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub
    ''' <summary>
    ''' Picks any account from FrmTreeAccount and shows it by selecting its number in LisNo.
    ''' </summary>
    Private Sub BtnSearchTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchTree.Click
        Dim Frm As New FrmTreeAccount
        Frm.ShowDialog()
        LisNo.Text = Frm.AccNoR
        GetAccShow()
    End Sub
    ''' <summary>
    ''' Navigation buttons are locked while editing; in browsing mode, RecordCount later decides
    ''' which of them stay on.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs once the form is visible. It first reads the user's permission strings for the current
    ''' branch, which BTNENABLEDTRUE needs before it applies permissions. It then fills LisNo,
    ''' offers the default chart when none exists and shows the last account. The archive lock is
    ''' applied last so it overrides the buttons switched on earlier.
    ''' </summary>
    Private Sub FrmChartAccount_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXACC4("TreeAccount", "AccID", "ID", LisNo)
        GetAccount()
        BTNLASTRECORD()
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Central record loader for navigation: LisNo's selected value becomes TxtID, ShowCardAccount
    ''' loads that record and its balances, and RecordCount updates the counter and navigation
    ''' buttons. Callers first position LisNo, either by index or by setting its Text to an account
    ''' number.
    ''' </summary>
    Public Sub GetAccShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            ShowCardAccount()
            RecordCount()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetAccShow()
    End Sub
    ''' <summary>
    ''' Relies on RecordCount having disabled First and Previous on the first entry.
    ''' </summary>
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetAccShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetAccShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetAccShow()
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Shows the position as FromN current ToN total. The backward buttons are enabled only after
    ''' the first entry, and the forward buttons only before the last. Example: index 4 of 20 shows
    ''' 5 of 20 with all four buttons on, while index 19 turns Next and Last off. With an empty list
    ''' the position reads 0 and the fields are cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim PreviousRecordStatus As Boolean = False
            Dim NextRecordStatus As Boolean = False
            Dim TotalRecords As Integer = LisNo.Items.Count
            Dim CurrentRecord As Integer = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + CurrentRecord.ToString + Clsmain.GetMsg("ToN") + TotalRecords.ToString
            If LisNo.SelectedIndex > 0 Then
                PreviousRecordStatus = True
            End If
            If LisNo.SelectedIndex < (LisNo.Items.Count - 1) Then
                NextRecordStatus = True
            End If
            BtnFirst.Enabled = PreviousRecordStatus
            BtnPrevious.Enabled = PreviousRecordStatus
            BtnNext.Enabled = NextRecordStatus
            BtnLast.Enabled = NextRecordStatus
            If TotalRecords = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' When the global FYear flag is set, the editing buttons are turned off, so the shown records
    ''' cannot be changed from this form.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the branch copy dialog modally; this form does not reload afterwards.
    ''' </summary>
    Private Sub BtnCopyAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyAcc.Click
        Dim Frm As New FrmTreeAccountCopyBranch
        Frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Allows digits, the decimal point and Backspace in the maximum balance and repayment boxes;
    ''' Val later reads the numeric text.
    ''' </summary>
    Private Sub TxtMaximum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMaximum.KeyPress, TxtRepayment.KeyPress
        If (Asc(e.KeyChar) >= Asc("0")) And (Asc(e.KeyChar) <= Asc("9")) Then
            ' The user has pressed a numeric
        Else
            If (Asc(e.KeyChar) = Asc(".")) Or (Asc(e.KeyChar) = Asc(Chr(8))) Then
                ' The user has pressed either the backspace key or the decimal key, allow this
            Else
                e.Handled = True ' Disable any other key presses
            End If
        End If
    End Sub
    Private Sub TxtMaximum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMaximum.TextChanged

    End Sub
    ''' <summary>
    ''' Opens the debit-limit screen as another child window of the same MDI parent.
    ''' </summary>
    Private Sub BtnDebitLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebitLimit.Click
        Dim Frm As New FrmDebitLimit
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub
    ''' <summary>
    ''' Applies the cost-center choice of the saved account to a set of accounts. LoadTreeDate
    ''' supplies a list built from the AllN message and the account number. The list is placed
    ''' verbatim inside IN (...), so it must be a comma-separated list of AccID values. Each account
    ''' in it gets JoinCostCenter True for the first CmbType entry, or False otherwise.
    ''' </summary>
    Public Function UpdateAccountDebitOrCredit()
        Try
            Dim Items As String
            Items = Clsmain.LoadTreeDate(Clsmain.GetMsg("AllN"), TxtAccountNo.Text, "")
            Dim MyConnection As New SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            Dim myCommand As New SqlCommand
            myCommand.Connection = MyConnection
            myCommand.CommandType = CommandType.Text
            myCommand.Parameters.Clear()
            If CmbType.SelectedIndex = 0 Then
                myCommand.CommandText = "Update TreeAccount set JoinCostCenter='True' where AccID In (" & Items & ")"
            Else
                myCommand.CommandText = "Update TreeAccount set JoinCostCenter='False' where AccID In (" & Items & ")"
            End If
            myCommand.ExecuteNonQuery()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Passes "AR" to SetKeyboardLanguage when the Arabic name box gains focus; the English box
    ''' passes "EN".
    ''' </summary>
    Private Sub TxtAccountNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccountNameArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    Private Sub TxtAccountNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNameArb.TextChanged
    End Sub
    Private Sub TxtAccountNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccountNameEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
    Private Sub TxtAccountNameEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNameEng.TextChanged
    End Sub
    ''' <summary>
    ''' Live search by account number: each keystroke lists the accounts whose AccID contains the
    ''' typed text, showing the name in the current language.
    ''' </summary>
    Private Sub TxtAccoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccoNo.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccID", TxtAccoNo.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccID", TxtAccoNo.Text, ListBoxSeach)
        End If
    End Sub
    ''' <summary>
    ''' Fills a list or combo with the TreeAccount rows whose FiledValueIn column contains ValueIn
    ''' anywhere, showing Filed1 and using AccID as the value. Column names are concatenated into
    ''' the SQL, while the search text is a parameter wrapped in % signs, so typing 12 matches 12,
    ''' 112 and 1205. COMBO is late-bound, so any control with DataSource, DisplayMember and
    ''' ValueMember works.
    ''' </summary>
    Public Function SearchTabNo(ByVal Filed1 As String, ByVal FiledValueIn As String, ByVal ValueIn As String, ByVal COMBO As Object)
        Try
            Dim DS As New DataSet()
            Dim Sqlconn As New SqlClient.SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            DS.EnforceConstraints = False
            Sqlconn.Open()
            Dim STR As String = ""
            STR = "Select " & Filed1 & " ,AccID from TreeAccount where " & FiledValueIn & "  like @ValueIn"
            Dim PrulesDa As New SqlClient.SqlDataAdapter(STR, Sqlconn)
            PrulesDa.SelectCommand.Parameters.AddWithValue("@ValueIn", "%" & ValueIn & "%")
            DS.Clear()
            PrulesDa.Fill(DS, "Tab")
            COMBO.DataSource = DS.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = "AccID"
            DS.EnforceConstraints = True
            PrulesDa.Dispose()
            Sqlconn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Remembers the selected node's key, which is the AccID for account nodes; the root Node0 maps
    ''' to "0". MouseDoubleClick reads this value.
    ''' </summary>
    Private Sub TreeViewAccount_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            AccNoR = TreeViewAccount.SelectedNode.Name.ToString
            If AccNoR = ("Node0") Then AccNoR = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking an account opens it as the current record; the root, stored as "0", is
    ''' ignored.
    ''' </summary>
    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        If AccNoR = "0" Then
        Else
            LisNo.Text = AccNoR
            GetAccShow()
        End If
    End Sub
    ''' <summary>
    ''' Choosing a search result highlights the matching node in the tree through ACCOUNTSEARCH,
    ''' passing the AccID and the displayed name.
    ''' </summary>
    Private Sub ListBoxSeach_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxSeach.SelectedIndexChanged
        Try
            ACCOUNTSEARCH(ListBoxSeach.SelectedValue, ListBoxSeach.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Depth-first search for the first node whose trimmed text equals the trimmed target; it
    ''' descends into a node's children only when the node itself does not match. Trimming lets
    ''' "1101 || Cash" match the node text " 1101 || Cash", which FillGridSearch builds with a
    ''' leading space.
    ''' </summary>
    Private Function GetNode(ByVal text As String, ByVal parentCollection As TreeNodeCollection) As TreeNode
        Dim n As TreeNode
        Dim returnNode As TreeNode
        For Each n In parentCollection
            If n.Text.Trim = text.Trim Then
                returnNode = n
            ElseIf n.GetNodeCount(False) > 0 Then
                returnNode = GetNode(text, n.Nodes)
            End If
            If Not (returnNode Is Nothing) Then
                Exit For
            End If
        Next
        Return returnNode
    End Function
    ''' <summary>
    ''' Rebuilds the node text from the account number and name in the same "number || name" form
    ''' that FillGridSearch uses, then selects that node and highlights it. The highlight stays
    ''' until ShowTree rebuilds the nodes. If no node matches, the selection is cleared and the
    ''' colour lines throw into the empty catch.
    ''' </summary>
    Public Function ACCOUNTSEARCH(ByVal AccNoR As String, ByVal Name As String)
        Try
            AccNoR = AccNoR & " || " & Name
            TreeViewAccount.SelectedNode = GetNode(AccNoR, TreeViewAccount.Nodes)
            TreeViewAccount.SelectedNode.BackColor = Color.PaleTurquoise
            TreeViewAccount.SelectedNode.ForeColor = Color.Black
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtAccName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Live search by name in the current language, matching the typed text anywhere in the name.
    ''' </summary>
    Private Sub TxtAccName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccName.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccName", TxtAccName.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccNameEng", TxtAccName.Text, ListBoxSeach)
        End If
    End Sub

    ''' <summary>
    ''' Multi-delete: requires permission 581 or the PIN dialog, then opens FrmTreeAccountDelete
    ''' modally. Afterwards it shows the last record and rebuilds the tree to reflect whatever the
    ''' dialog removed.
    ''' </summary>
    Private Sub BtnDeleteMlut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteMlut.Click
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim PassF As New Classes.FrmConfimPasswordPIN
            PassF.ShowDialog()
            If PassF.P = 0 Then
                Exit Sub
            End If
        End If
        Dim FTr As New FrmTreeAccountDelete
        FTr.ShowDialog()
        BTNLASTRECORD()
        ShowTree()
    End Sub
End Class
