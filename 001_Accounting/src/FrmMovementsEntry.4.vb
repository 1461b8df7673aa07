' Displays, navigates and starts journal entries (MoveGaid headers with MoveGaidDetails lines) for
' the current branch, switching controls between a browse state and an edit state. Load fills the
' lookup combos and reads system settings, and Shown then reads the user's permission strings,
' fills the LisNo list of entry codes and shows either the entry named by DocNoR or the last one.
' Every display goes through GetInvoiceShow, which copies the selected list value into TxtID,
' loads the header and grid, refreshes the navigation counter and then narrows the button
' permissions. Shared fields such as PermissionString, FYear, GaidSerialNo, Price3D and the Tb
' table carry state between these steps, so their order matters.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Classes
Imports Classes.ClsMain
Imports Accounting.ClsMain
Imports Accounting.ModPublic
Imports Inventory_Stocks.ClsMain
Imports Inventory_Stocks.ModPublic
Imports Reports.ClsReports
Imports Inventory_Stocks.ClsVariables
Imports Classes.ClsTree
Imports Microsoft.VisualBasic.ApplicationServices


Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the layout horizontally for left-to-right display: each direct child of a top-level
    ''' Panel gets left = panel width - (left + width), so a control at left 20 and width 100 in a
    ''' 500-wide panel moves to 380. Controls nested deeper, or placed directly on the form, are not
    ''' moved.
    ''' </summary>
    Public Sub flipflop()
        For Each ctrl As Control In Me.Controls
            With ctrl
                If TypeOf ctrl Is Panel Then
                    For Each ctrl2 As Control In ctrl.Controls
                        With ctrl2
                            .Location = New System.Drawing.Point(ctrl.Width - (ctrl2.Left + ctrl2.Width), ctrl2.Top)
                        End With
                    Next
                End If
            End With
        Next
        DGVINVOICE.RightToLeft = RightToLeft.No
    End Sub

    ''' <summary>
    ''' GetSetting must run before the grid is shown because it sets the decimal format of the debit
    ''' and credit columns. Any exception ends the handler silently, skipping the later fills.
    ''' </summary>
    Private Sub FrmMovementsEntry_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try


            LblBrCode.Text = BranchCodeNo
            BGCOLOR()
            ' Only the exact strings "ar-Sa" and "en-Us" are handled, and any other value leaves
            ' these combos unfilled. Only the English branch mirrors the layout.
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOXORDER6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "5", CmbGaidType)
                Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "5", Me.CostCenter)

            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOXORDER6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "5", CmbGaidType)
                Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "5", Me.CostCenter)
                flipflop()

            End If
            GetSetting()

            CmbGaidType.SelectedIndex = 0

            FillComboBoxes()
            FillAccount()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills both account combos from the same view, filtered on MainOrSub 1, the current branch
    ''' and the financial year. The two languages differ only in the display column.
    ''' </summary>
    Public Sub FillAccount()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountName)

        End If
    End Sub
    ''' <summary>
    ''' Reads only the first row of SettingSystem into shared variables. If no row exists, nothing
    ''' is changed.
    ''' </summary>
    Public Sub GetSetting()
        Try

            Dim Connection As New SqlConnection
            Dim SDR As SqlDataReader
            Connection.ConnectionString = SqlConstring
            Dim COMMAND1 As New SqlCommand
            COMMAND1.Connection = Connection
            Connection.Open()

            COMMAND1.CommandText = "SELECT * FROM  SettingSystem"

            SDR = COMMAND1.ExecuteReader
            If SDR.Read Then
                CalnderID = Val(SDR.Item("TypeCalendarNo"))
                RepDis = SDR.Item("RepDescGaid")
                GaidSerialNo = SDR.Item("GaidNoSerial")
                ChangeUserNo = SDR.Item("ChangeUserDoc")
                SelectCostCenterID = SDR.Item("ChCostCenter")
                Price3 = SDR.Item("PriceDeci")
                ' The digit count is the length of the decimal pattern minus two, so a pattern
                ' such as "0.000" (length 5) gives 3 decimals, "N3" grid formats and Price3T
                ' "##,##0.000".
                Price3D = Val(Len(Price3) - 2)
                Price3T = "##,##" & Price3

                DGVINVOICE.Columns.Item("DebitLocal").DefaultCellStyle.Format = "N" & Price3D
                DGVINVOICE.Columns.Item("CreditLocal").DefaultCellStyle.Format = "N" & Price3D
            End If
            COMMAND1.Dispose()
            SDR.Close()
            Connection.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets the form background from the colour name stored in SettingColor row 14. A string
    ''' ColorConverter cannot parse throws, and the form keeps its default colour.
    ''' </summary>
    Public Sub BGCOLOR()
        Try

            Dim ColorCover As New ColorConverter()
            Me.BackColor = ColorCover.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "14"))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Permission strings are read here rather than in Load, because BTNENABLEDTRUE and the list
    ''' fill both depend on PermissionString.
    ''' </summary>
    Private Sub FrmMovementsEntry_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)

        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER6("MoveGaid", "MoveCode", "MoveID", "BranchID", BranchID, LisNo, DocNoR, PermissionString)

        ' When a caller preset DocNoR, setting LisNo.Text selects the matching code. A code
        ' missing from the permission-filtered list leaves the text unmatched or TxtID empty, so
        ' the message is shown and the last entry is displayed instead.
        If DocNoR.ToString() <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue

            If LisNo.Text.ToString() = DocNoR.ToString() And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                Call BTNLASTRECORD()
            End If

        Else
            Call BTNLASTRECORD()

        End If
        ' Cleared so that a later opening of the form does not jump to the same document again.
        DocNoR = ""
        PostDone()

    End Sub
    ''' <summary>
    ''' Locks every editing action while FYear is set, leaving navigation, find and print usable.
    ''' RecordCount sets FYear, and GetDeleteOREdit calls this after it.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            BtnPost.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each button maps to a numeric permission code in PermissionString. A posted entry (ChPost
    ''' checked) can never be edited or deleted from here, whatever the permissions.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 203)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 204)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 205)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 206)
        BtnPost.Enabled = ClsPer.HasPermission(PermissionString, 687)
        BtnArchive.Enabled = ClsPer.HasPermission(PermissionString, 707)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 78)
        FrmRepGaid.Enabled = ClsPer.HasPermission(PermissionString, 203)

        FrmAddAcc.Enabled = ClsPer.HasPermission(PermissionString, 199)
        FrmTransferDocNo.Enabled = ClsPer.HasPermission(PermissionString, 546)

        If ChPost.Checked = True Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Permissions are applied first so that the archive, post and line-type checks that follow can
    ''' only disable buttons further, never re-enable them.
    ''' </summary>
    Private Sub GetDeleteOREdit()

        '----------------Permissions------------------

        SetThisFormPermissions()

        Call ARCHIVEFILES()
        Call PostDone()

        For Each dr As DataGridViewRow In DGVINVOICE.Rows

            If dr.IsNewRow = False Then
                ' Any saved line whose GaneralType is not 16, the type NEWRECORD assigns, blocks
                ' editing. Val of an empty cell is 0, so blank types block it too.
                If Val(dr.Cells("GaneralType").Value) <> 16 Then
                    BtnEdit.Enabled = False
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the header for TxtID in the current branch, or clears the form when no header exists.
    ''' The detail grid is refilled in both cases.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try



            Dim Connection As New SqlConnection
            Dim SDR As SqlDataReader
            Connection.ConnectionString = SqlConstring
            Dim COMMAND1 As New SqlCommand
            COMMAND1.Connection = Connection
            Connection.Open()

            COMMAND1.CommandText = "Select * from MoveGaid where MoveID=@MoveID and BranchID=@BranchID"
            COMMAND1.Parameters.AddWithValue("@MoveID", TxtID.Text)
            COMMAND1.Parameters.AddWithValue("@BranchID", BranchID)
            SDR = COMMAND1.ExecuteReader
            If SDR.Read Then
                UserOldNo = SDR.Item("UserID").ToString()
                TxtEntryNo.Text = SDR.Item("MoveCode").ToString()
                DTInvoice.Text = SDR.Item("DateGr").ToString
                TxtTime.Text = SDR.Item("TimeGa").ToString
                CmbGaidType.SelectedValue = SDR.Item("MoveGaidType").ToString
                TxtDebitNet.Text = Clsmain.GetDis(Val(SDR.Item("DebitGaid").ToString()))
                TxtCreditNet.Text = Clsmain.GetDis(Val(SDR.Item("CreditGaid").ToString()))
                ' The difference is rounded to three places before display, e.g. debit 100.5 and
                ' credit 100.25 give 0.25.
                TxtDifBalance.Text = Clsmain.GetDis(CStr(Math.Round(Val(SDR.Item("DebitGaid").ToString) - Val(SDR.Item("CreditGaid").ToString), 3)))
                ' The Done column's text is converted implicitly to Boolean, so the stored value
                ' must read as True or False.
                ChPost.Checked = SDR.Item("Done").ToString

                Call postGaid(SDR.Item("UserID").ToString)

            Else
                Call CLEARDATA()
            End If

            FillGridAdju()
            FillData()
            SDR.Close()
            Connection.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Central display path: loading must precede RecordCount and GetDeleteOREdit, because those
    ''' read the list position and the grid rows just filled.
    ''' </summary>
    Public Sub GetInvoiceShow()

        Try


            TxtID.Text = LisNo.SelectedValue
            Call LoadDispayInvoices()

            Call RecordCount()

            Call GetDeleteOREdit()

        Catch ex As Exception
        End Try
    End Sub


    Private Sub BTNFIRSTRECORD()

        LisNo.SelectedIndex = 0
        Call GetInvoiceShow()
    End Sub


    ''' <summary>
    ''' RecordCount disables Previous at the first item, so the index does not drop below zero
    ''' through the button.
    ''' </summary>
    Private Sub BTNPREVIETRECORD()


        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        Call GetInvoiceShow()

    End Sub

    ''' <summary>
    ''' RecordCount disables Next at the last item, keeping the index within the list.
    ''' </summary>
    Private Sub BTNNEXTRECORD()

        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        Call GetInvoiceShow()
    End Sub

    ''' <summary>
    ''' On an empty list this sets -1, clearing the selection, so GetInvoiceShow loads with an empty
    ''' TxtID.
    ''' </summary>
    Private Sub BTNLASTRECORD()

        LisNo.SelectedIndex = LisNo.Items.Count - 1
        Call GetInvoiceShow()
    End Sub

    Private Sub BtnPrevious_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrevious.Click

        Call BTNPREVIETRECORD()

    End Sub

    Private Sub BtnNext_Click(sender As System.Object, e As System.EventArgs) Handles BtnNext.Click

        Call BTNNEXTRECORD()

    End Sub

    Private Sub BtnLast_Click(sender As System.Object, e As System.EventArgs) Handles BtnLast.Click

        Call BTNLASTRECORD()

    End Sub

    ''' <summary>
    ''' Shows the one-based position and total, e.g. index 2 of 5 items reads as 3 of 5 with all
    ''' four navigation buttons enabled, while index 4 disables Next and Last.
    ''' </summary>
    Private Sub RecordCount()

        Try

            Dim Rec As Integer
            Dim TNS As Integer
            Dim BNS As Boolean = False
            Dim NNS As Boolean = False

            Rec = LisNo.Items.Count
            TNS = LisNo.SelectedIndex + 1

            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & TNS.ToString & Clsmain.GetMsg("ToN") & Rec.ToString

            If LisNo.SelectedIndex > 0 Then
                BNS = True
            End If

            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                NNS = True
            End If

            BtnFirst.Enabled = BNS
            BtnPrevious.Enabled = BNS
            BtnNext.Enabled = NNS
            BtnLast.Enabled = NNS

            ' An empty list clears whatever the form still shows.
            If Rec = 0 Then
                Call CLEARDATA()
            End If


            ' Outside demo mode, more than 100 entries sets FYear, which ArchiveFiles then uses to
            ' lock editing. Nothing here resets it to False.
            If Demo <> "1" Then
                If Val(Rec) > 100 Then
                    FYear = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub



    Private Sub BtnFirst_Click(sender As System.Object, e As System.EventArgs) Handles BtnFirst.Click

        Call BTNFIRSTRECORD()

    End Sub

    ''' <summary>
    ''' Without permission 342, edit and delete are disabled. This only ever disables buttons.
    ''' </summary>
    Public Sub PostDone()
        If Not ClsPer.HasPermission(PermissionString, CInt(342)) Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The adapter and command builder are kept in shared fields, so the builder can generate
    ''' insert, update and delete commands from this select, which includes the ID key column. Tb is
    ''' cleared first so that Fill replaces the rows instead of appending them.
    ''' </summary>
    Private Sub FillGridAdju()
        Ad = New SqlDataAdapter("Select ID,MovementID,AccID,DocNo,DateGr,Details,DebitLocal,CreditLocal,GaneralType,DateHi,CostCenterID from MoveGaidDetails where MovementID =@MovementID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@MovementID", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb

        TxtNo.Text = DGVINVOICE.Rows.Count
    End Sub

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
    ''' Acts only in edit mode (Save enabled). A click in the Delete column asks for confirmation
    ''' and removes the row. Any other column copies the row's values into the entry fields for
    ''' editing.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try

            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString()

                If e.ColumnIndex = DGVINVOICE.CurrentRow.Cells("Delete").ColumnIndex Then


                    Dim result = MessageBox.Show(Clsmain.GetMsg("DeleteAccN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)


                    If result = DialogResult.Yes Then

                        ' DeleteROW holds the row index as text and is converted implicitly for
                        ' RemoveAt. SUMTotal then recomputes the totals without the removed line.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ClearText()
                        CmbAccountName.Focus()

                        SUMTotal()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString()
                    If currentLanguage = "ar-Sa" Then
                        CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString)
                    End If

                    ' Amounts are rounded to three places for the edit boxes, whatever the grid's
                    ' display format.
                    TxtDebit.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DebitLocal").Value.ToString), 3)

                    TxtCredit.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CreditLocal").Value.ToString), 3)
                    TxtDocNo.Text = DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString
                    TxtNote.Text = DGVINVOICE.CurrentRow.Cells("Details").Value.ToString
                    DTDocNo.Text = DGVINVOICE.CurrentRow.Cells("DateGr").Value.ToString
                    TxtGT.Text = DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString
                    CmbCostCenter.SelectedValue = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value.ToString
                End If


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Having a handler at all suppresses the default dialog that DataGridView shows for cell
    ''' format or parse errors.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub


    ''' <summary>
    ''' Keyboard shortcuts (F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete, F11
    ''' archive, F12 post, Esc close) fire only when the matching button is enabled, so mode and
    ''' permission rules apply to keys as well. The function returns the default False, so keys
    ''' continue to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If (keyData = (Keys.F8)) Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
            Else

            End If
        End If

        If (keyData = (Keys.F12)) Then
            If BtnPost.Enabled = True Then
                Call UpdateDoneGaid()
            Else

            End If
        End If

        If (keyData = (Keys.F2)) Then
            If BtnNew.Enabled = True Then
                Call NEWRECORD()
            Else

            End If
        End If

        If (keyData = (Keys.F6)) Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else

            End If
        End If

        If (keyData = (Keys.F7)) Then
            If BtnFind.Enabled = True Then
                Call BTNFINDRECORD()
            Else

            End If
        End If

        If (keyData = (Keys.F3)) Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
            Else

            End If
        End If

        If (keyData = (Keys.F4)) Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else

            End If
        End If

        If (keyData = (Keys.F5)) Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If

        If (keyData = (Keys.Escape)) Then
            If BtnExit.Enabled = True Then
                Call Me.Close()
            Else

            End If
        End If

        If (keyData = (Keys.F11)) Then
            If BtnArchive.Enabled = True Then
                Call BTNARCHIVERECORED()
            Else

            End If
        End If

    End Function

    ''' <summary>
    ''' Browse state: all actions are enabled first, then SetThisFormPermissions narrows them, and
    ''' every text box and combo is disabled recursively.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnUndo.Enabled = False
        BtnSave.Enabled = False

        BtnNew.Enabled = True
        BtnEdit.Enabled = True

        BtnExit.Enabled = True
        BtnFind.Enabled = True

        BtnDelete.Enabled = True

        BtnPrint.Enabled = True
        BtnArchive.Enabled = True

        BtnPost.Enabled = True

        Call EnableFalseTextBox(Me)
        Call BTNCONTRALTRUE()
        SetThisFormPermissions()
        DGVINVOICE.Dock = DockStyle.Fill

        TxtTime.Enabled = False
        DeleteROW = ""
        TxtEntryNo.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Edit state: only Save and Undo stay active, inputs are enabled, navigation is blocked and
    ''' the grid docks to the bottom to make room for the entry fields.
    ''' </summary>
    Private Sub BtnEnableFalse()


        BtnSave.Enabled = True
        BtnUndo.Enabled = True

        BtnNew.Enabled = False
        BtnEdit.Enabled = False

        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnArchive.Enabled = False

        BtnPost.Enabled = False

        Call EnableTrueTextBox(Me)
        Call BTNCONTRALFALSE()

        DGVINVOICE.Dock = DockStyle.Bottom

        ' The entry number stays read-only without permission 708, and the entry date is editable
        ' only with permission 709.
        If ClsPer.HasPermission(PermissionString, CInt(708)) = "False" Then
            TxtEntryNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, CInt(709))

        TxtTime.Enabled = False
        FrmTransferDocNo.Enabled = False
        FrmRepGaid.Enabled = False
    End Sub

    ''' <summary>
    ''' Recurses depth-first, so text boxes and combos inside panels and other containers at any
    ''' depth are affected. EnableTrueTextBox follows the same walk.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = False
            End If
        Next
    End Sub

    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs only when an entry number is shown. The title shows the posted state and the user name
    ''' looked up from UsersData, while the Post button shows the opposite action, so a posted entry
    ''' offers unposting.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try

            If TxtEntryNo.Text <> "" Then

                If ChPost.Checked = True Then
                    Me.Text = Clsmain.GetMsg("VochersGaid") & " | " & Clsmain.GetMsg("PostGaid") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnPost.Text = Clsmain.GetMsg("NoPost")
                    BtnPost.Image = My.Resources.unlock_32x32
                    LblPost.BackColor = Color.Green
                    LblPost.Text = Clsmain.GetMsg("Done")
                    POST.Image = My.Resources.lock_32x32
                Else
                    Me.Text = Clsmain.GetMsg("VochersGaid") & " | " & Clsmain.GetMsg("NoPostGaid") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnPost.Text = Clsmain.GetMsg("Post")
                    BtnPost.Image = My.Resources.lock_32x32
                    LblPost.BackColor = Color.Red
                    LblPost.Text = Clsmain.GetMsg("NotDone")
                    POST.Image = My.Resources.unlock_32x32
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click

        Call NEWRECORD()

    End Sub


    ''' <summary>
    ''' Starts a blank entry: clears fields and grid rows, takes TxtID and the entry number from the
    ''' Clsmain MaxRecord helpers, then switches to the edit state.
    ''' </summary>
    Private Sub NEWRECORD()
        Try


            X = False

            CLEARDATA()
            Tb.Clear()

            TxtID.Text = Clsmain.MaxRecord2("MoveGaid", "MoveID")
            ' With the serial setting "True", the number is taken from ViewMovementsEntry
            ' restricted to type 16 in the branch and financial year. Otherwise it comes from all
            ' MoveGaid rows in the branch and year.
            If GaidSerialNo = "True" Then
                TxtEntryNo.Text = Clsmain.MaxRecord8("ViewMovementsEntry", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", "16")
            Else
                TxtEntryNo.Text = Clsmain.MaxRecord6("MoveGaid", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID)
            End If

            TxtTime.Text = Format(Now, "HH:mm")

            DTInvoice.Text = Format(Now, "yyyy/MM/dd")


            TxtEntryNo.ReadOnly = False

            Call BtnEnableFalse()

            CmbAccountName.Text = ""
            CmbAccountName.SelectedValue = "0"

            ' Index 2 requires the type combo to hold at least three items.
            CmbGaidType.SelectedIndex = 2

            TxtEntryNo.Focus()
            TxtEntryNo.SelectAll()

            CmbCostCenter.SelectedValue = 0
            TxtCenterNo.Text = 0
            ' Type 16 is the value GetDeleteOREdit accepts as editable, and ChPost starts checked
            ' so that PostGaid titles the new entry as posted by the logged-in user.
            TxtGT.Text = 16
            ChPost.Checked = True

            PostGaid(UserLoginID)

        Catch ex As Exception
        End Try
    End Sub

End Class
