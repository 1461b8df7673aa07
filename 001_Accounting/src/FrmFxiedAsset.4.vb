' Handles the new-record and save path of the fixed-asset card form. Permission checks switch the
' toolbar buttons, and BTNADDRECORD clears the fields and pre-fills the ID and asset code.
' BtnEnableFalse and BTNENABLEDTRUE switch between editing mode (inputs enabled, Save/Undo active)
' and browsing mode (inputs disabled, other buttons active). The shared flag X chooses the save
' path: False sends BtnSave through Validations to SAVERECORD, True to UPDATERECORD. SAVERECORD
' inserts the row, refreshes the grids, posts type-21 entries per grid row, then returns to
' browsing mode on the last record.
Imports Classes
Imports System.Data.SqlClient

Partial Public Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each toolbar button is enabled only when PermissionString grants its permission.
    ''' BTNENABLEDTRUE sets the same buttons to True with no permission check, so whichever of the
    ''' two runs last decides their state.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.NewAssetCards)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.EditAssetCards)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.DeleteAssetCards)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintAssetCards)
        BtnFinised.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.RemoveAssetCards)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.ReportFexidAssets)
    End Sub

    ''' <summary>
    ''' Clears TextBoxes and ComboBoxes that sit directly on the form, plus TextBoxes exactly one
    ''' TabPage level below a top-level control. Deeper fields, and ComboBoxes on tab pages, are not
    ''' reached by the loops, so the account boxes and the four counter labels are reset by name
    ''' afterwards.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each c In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
            ' Only children that are TabPages are opened, which in practice means the pages of a
            ' TabControl placed directly on the form.
            For Each ctl As Control In c.Controls
                If TypeOf ctl Is TabPage Then
                    For Each ctl2 As Control In ctl.Controls
                        If TypeOf ctl2 Is TextBox Then
                            ctl2.Text = ""
                        End If
                    Next ctl2
                End If
            Next


        Next
        TxtAccountNo.Text = ""
        TxtAccountExNo.Text = ""
        TxtAccountDeNo.Text = ""
        ' Assigning the integer 0 to Label.Text stores the string "0".
        LblCountAddNo.Text = 0
        LblCountDepNo.Text = 0
        LBL1.Text = 0
        LBL2.Text = 0

    End Sub
    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    ''' <summary>
    ''' X must be set to False before BtnEnableFalse runs, because that method reads X to decide
    ''' whether to preset the cost center. The same flag later routes BtnSave to SAVERECORD.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The asset number is editable only while a new card is entered; SAVERECORD sets it back
        ' to read-only after a successful insert.
        TxtAssetNo.ReadOnly = False
        TxtID.Text = Clsmain.MaxRecord2("FxiedAssets", "AssetID")
        ' The proposed asset code is scoped to the current BranchID. Validations still rejects it
        ' if Clsmain.GetCount5 finds that code already in the branch.
        TxtAssetNo.Text = Clsmain.MaxRecord4("FxiedAssets", "AssetCode", "BranchID", BranchID)
        ' Dates are kept as yyyy/MM/dd text and stored in NVarChar columns, so later range checks
        ' compare them as strings.
        DtStart.Text = Format(Now, "yyyy/MM/dd")
        DTPurchase.Text = Format(Now, "yyyy/MM/dd")
        CmbType.SelectedIndex = 0
        CmbTypeDep.SelectedIndex = 0
        TabControl1.SelectedIndex = 0
        CmbAssetGroup.Focus()
        Call PostGaid(UserLoginID)

    End Sub
    ''' <summary>
    ''' Recurses depth-first through every nested container, so it disables every TextBox and
    ''' ComboBox at any depth, unlike the shallow loops in CLEARDATA.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: re-enables every TextBox and ComboBox at any nesting depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Browsing mode: Save and Undo off, navigation and record buttons on, all input fields
    ''' disabled.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnFind.Enabled = True
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnFinised.Enabled = True
        EnableFalseTextBox(Me)
        Call BTNCONTRALTRUE()
        g.GetValType("NS")

    End Sub

    ''' <summary>
    ''' Editing mode, used for both new and edited records: only Save and Undo stay active, and all
    ''' inputs are enabled.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnFind.Enabled = False
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnFinised.Enabled = False



        EnableTrueTextBox(Me)
        Call BTNCONTRALFALSE()
        g.GetValType("")

        ' When CostCenterPosID is not "0", the cost center is locked, and for a new record (X
        ' False) it is preset to that value. Otherwise a new record starts at cost center 0, while
        ' an edited record keeps its loaded value.
        If CostCenterPosID <> "0" Then

            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowseAcc.Enabled = False

        Else

            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If

    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written unless Validations returns True; X then chooses insert versus update.
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the offending field. Only the
    ''' first two and the later lookup failures show a message. Val reads leading digits, so "abc"
    ''' gives 0 and is rejected, while "5%" gives 5 and passes.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If TxtAssetNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAssetNo.Focus()
            Return False

        ElseIf TxtAccountNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Return False

        ElseIf TxtAccountNo.Text = "" Then
            TxtAccountNo.Focus()
            Return False
        ElseIf TxtAccountExNo.Text = "" Then
            TxtAccountExNo.Focus()
            Return False
        ElseIf TxtAccountDeNo.Text = "" Then
            TxtAccountDeNo.Focus()
            Return False
        ElseIf Val(TxtPrice.Text) <= 0 Then
            TxtPrice.Focus()
            Return False

        ElseIf Val(TxtPer.Text) <= 0 Then
            TxtPer.Focus()
            Return False
        Else
            ' Uniqueness of the asset code within the branch is checked only for new records;
            ' GetCount5 must return exactly "0".
            If X = False Then
                If Clsmain.GetCount5("FxiedAssets", "AssetCode", TxtAssetNo.Text, "BranchID", BranchID) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtAssetNo.Focus()
                    Return False
                End If
            End If

            If TxtAccountNo.Text <> "" Then
                If TxtAccountNo.Text <> "0" Then
                    ' An account number other than "" or "0" is checked with GetCountNot7 against
                    ' branch and asset code; any result other than "0" rejects it.
                    If Clsmain.GetCountNot7("FxiedAssets", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "AssetCode", TxtAssetNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtAccountNo.Focus()
                        Return False
                    End If
                End If
            End If
            ' When the SelectCostCenterID setting is "True", cost center "0" is rejected, which
            ' also catches the default BtnEnableFalse sets for new records.
            If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
                CmbCostCenter.Focus()
                Return False
            Else

            End If
        End If

        ' Still True here, from the first assignment, when every check passed.
        Return Validations
    End Function

    Sub SAVERECORD()
        Dim Conn As New SqlClient.SqlConnection
        Conn.ConnectionString = SqlConstring
        ' The connection is opened before the Try, so an open failure is not handled by the Catch
        ' below.
        Conn.Open()
        Dim CmdInsert As New SqlClient.SqlCommand
        CmdInsert.Connection = Conn
        CmdInsert.CommandType = CommandType.Text
        Try

            CmdInsert.CommandText = "INSERT INTO FxiedAssets ([AssetID] ,[AssetCode]  ,[BranchID]  ,[ProviderName] ,[AssetNo] ,[PurchasePrice] ,[PurchaseDate] ,[DatestrartDep],[Notes],[Location] ,[PerDep] ,[DepType] ,[GroupNo]    ,[AccID]   ,[AccExID]  ,[AccDeID]    ,[UserID]    ,[Done],[CostCenterID],[DatestrartDepHi],[DepTypeGaid])   VALUES(@AssetID ,@AssetCode ,@BranchID ,@ProviderName ,@AssetNo ,@PurchasePrice ,@PurchaseDate ,@DatestrartDep,@Notes,@Location ,@PerDep ,@DepType ,@GroupNo   ,@AccID   ,@AccExID  ,@AccDeID  ,@UserID   ,@Done,@CostCenterID,@DatestrartDepHi,@DepTypeGaid)"
            ' Parameters are added in a different order from the SQL column list. The values below
            ' are set by index, so each index follows this Add order: for example, 9 is @DepType
            ' and 10 is @PerDep. Inserting a parameter here shifts every later index.
            CmdInsert.Parameters.Add("@AssetID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@AssetCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@ProviderName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@AssetNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@PurchasePrice", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@PurchaseDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@DatestrartDep", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@DepType", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@PerDep", SqlDbType.Float).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@AccDeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@AccExID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@Location", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@DatestrartDepHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmdInsert.Parameters.Add("@DepTypeGaid", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Text values go into Int parameters and are converted at execution. A non-numeric
            ' value throws there, skipping everything after it inside the Try.
            CmdInsert.Parameters(0).Value = TxtID.Text
            CmdInsert.Parameters(1).Value = TxtAssetNo.Text
            CmdInsert.Parameters(2).Value = BranchID
            CmdInsert.Parameters(3).Value = TxtProvider.Text
            CmdInsert.Parameters(4).Value = TxtPlanNo.Text
            CmdInsert.Parameters(5).Value = Val(TxtPrice.Text)
            CmdInsert.Parameters(6).Value = DTPurchase.Text
            CmdInsert.Parameters(7).Value = DtStart.Text
            CmdInsert.Parameters(8).Value = TxtNotes.Text
            CmdInsert.Parameters(9).Value = CmbTypeDep.SelectedIndex
            CmdInsert.Parameters(10).Value = Val(TxtPer.Text)
            CmdInsert.Parameters(11).Value = TxtAccountDeNo.Text
            CmdInsert.Parameters(12).Value = TxtAccountExNo.Text
            CmdInsert.Parameters(13).Value = TxtAccountNo.Text
            CmdInsert.Parameters(14).Value = UserLoginID
            CmdInsert.Parameters(15).Value = False
            CmdInsert.Parameters(16).Value = CmbAssetGroup.SelectedValue
            CmdInsert.Parameters(17).Value = TxtLocation.Text
            CmdInsert.Parameters(18).Value = CmbCostCenter.SelectedValue
            ' The same start date is stored a second time, converted by a helper chosen by
            ' CalnderID: ConvertDateCalendarH when it is 0, ConvertDateCalendarG otherwise.
            If CalnderID = 0 Then
                CmdInsert.Parameters(19).Value = Clsmain.ConvertDateCalendarH(DtStart.Text)
            Else
                CmdInsert.Parameters(19).Value = Clsmain.ConvertDateCalendarG(DtStart.Text)
            End If
            CmdInsert.Parameters(20).Value = CmbType.SelectedIndex
            Dim rowaffected As Integer
            rowaffected = CmdInsert.ExecuteNonQuery()
            ' The transfer log call runs before rowaffected is checked, so it is recorded whatever
            ' the row count.
            Call Clsmain.SaveAllTransfer("إضافة أصل ثابت", 86, 0, TxtAssetNo.Text, BranchID)
            If rowaffected > 0 Then
                InsertAddedFixed()
                FillGridAccount()
                FillDateDetails()
                Dim BDateFinacial, EDateFinacial As String
                ' Financial-year bounds come back as strings. The ToDate checks below compare
                ' text, which follows date order only when both sides share the same year-first,
                ' fixed-width format.
                BDateFinacial = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
                EDateFinacial = Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)
                ' PostGaidOnly is set before the posting loop and ZeroGaid runs after it; both
                ' bracket every ValdationPostDoc call for this save.
                ClsPoAcc.PostGaidOnly = "1"
                ' When document type 21 is set to post, every grid row whose ToDate lies in the
                ' financial year is posted. Otherwise only rows that already have a movement entry
                ' for that document, branch and year are posted again.
                If Clsmain.GetPostDoc("21") = True Then
                    For Each cells As DataGridViewRow In DGVINVOICE.Rows
                        If Not cells.IsNewRow Then
                            If cells.Cells("ToDate").Value.ToString <= EDateFinacial And cells.Cells("ToDate").Value.ToString >= BDateFinacial Then
                                Call ClsPoAcc.ValdationPostDoc(21, cells.Cells("AssetNo").Value.ToString, Val(cells.Cells("AccAmount").Value.ToString))
                            End If
                        End If
                    Next
                Else
                    For Each cells As DataGridViewRow In DGVINVOICE.Rows
                        If Not cells.IsNewRow Then
                            If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", cells.Cells("AssetNo").Value.ToString, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 21).ToString <> "" Then
                                Call ClsPoAcc.ValdationPostDoc(21, cells.Cells("AssetNo").Value.ToString, Val(cells.Cells("AccAmount").Value.ToString))
                            End If
                        End If

                    Next
                End If
                Call ClsPoAcc.ZeroGaid()
                ' Back to browsing mode: the asset-code list LisNo is refilled for the branch
                ' before moving to the last record, so the new card is included.
                TxtAssetNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                Clsmain.FILLCOMBOBOX6("FxiedAssets", "AssetCode", "AssetID", "BranchID", BranchID, LisNo)
                Call BTNLASTRECORD()

            End If

        Catch ex As Exception
        End Try
        ' Runs after both success and any exception in the Try, closing the connection opened
        ' above.
        CmdInsert.Dispose()
        Conn.Close()
    End Sub

End Class
