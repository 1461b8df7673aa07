' Records the removal of a fixed asset: the form shows the asset's cost, its accumulated
' depreciation, its book value and the gain or loss on removal, then writes the removal back to
' the asset tables and hands it to accounting posting. When the form is shown, it loads the user's
' permission string and calls ShowAsstes, which reads the asset row for TxtID along with summed
' additions and depreciation figures. ShowAsstes then calls PostGaid and PostDone, which set the
' title and lock editing once the document is posted. Save runs Validations and then UPDATERECORD,
' and Delete runs DELETEDRECORD, which reverses the removal and reloads the asset. Both depend on
' program-wide values such as BranchID, FinancialID, CalnderID and SqlConstring.
Imports Classes
Imports System.Data.SqlClient

Public Class FrmFxiedAssetRemove
    Dim Clsmain As New ClsClasses()
    Dim ClsPer As New ClsPermissions
    Dim ClsPoAcc As New ClsPostingAcc()
    Dim adjuR As String = ""
    Dim N As String = ""

    Dim G As New UserControl2()

    Private Sub FrmFxiedAssetRemove_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        G.GetValType("NS")
    End Sub


    ''' <summary>
    ''' The order matters here: CalnderID must be set before any save, because UPDATERECORD uses it
    ''' to pick the date conversion, and N must be set before Shown runs ShowAsstes.
    ''' </summary>
    Private Sub FrmFxiedAssetRemove_Load(sender As Object, e As EventArgs) Handles Me.Load
        LblBrCode.Text = BranchCodeNo

        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        CalnderID = Val(Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo"))
        Call ArchiveFiles()
        N = Clsmain.GetEnter2("FinancialYear", "BeginingFYGr")
    End Sub

    ''' <summary>
    ''' Mirrors the layout for left-to-right languages by reflecting each GroupBox child around the
    ''' box's width. For example, in a box 400 wide, a child with Left 20 and Width 100 moves to
    ''' Left 400 - (20 + 100) = 280. Only direct children of top-level GroupBoxes move; nested
    ''' containers keep their layout.
    ''' </summary>
    Sub flipflop()
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is GroupBox Then
                For Each contolgroupbox As Control In ctl.Controls
                    With contolgroupbox
                        .Location = New Point(Val(ctl.Width - (contolgroupbox.Left + contolgroupbox.Width)), contolgroupbox.Top)
                    End With
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' When FYear is True, saving and deleting are turned off at load, so both the buttons and the
    ''' F5/F8 shortcuts (which check Enabled) stay inactive.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnSave.Enabled = False
            Me.BtnDelete.Enabled = False
        Else

        End If
    End Sub

    ''' <summary>
    ''' Blanks TextBox and ComboBox controls that sit on the form itself or one level down inside a
    ''' container; deeper controls are left untouched.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctl As Object
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
            For Each Xctl As Control In ctl.Controls
                If TypeOf Xctl Is TextBox Or TypeOf Xctl Is ComboBox Then
                    With Xctl
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Recurses into each child before handling it, so every TextBox, ComboBox and Panel at any
    ''' depth under root is disabled.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)

            If TypeOf ctrl Is TextBox Then
                TryCast(ctrl, TextBox).Enabled = False
            End If

            If TypeOf ctrl Is ComboBox Then
                TryCast(ctrl, ComboBox).Enabled = False
            End If

            If TypeOf ctrl Is Panel Then
                TryCast(ctrl, Panel).Enabled = False
            End If

        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: recursively re-enables every TextBox, ComboBox and Panel under
    ''' root.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)

            If TypeOf ctrl Is TextBox Then
                TryCast(ctrl, TextBox).Enabled = True
            End If

            If TypeOf ctrl Is ComboBox Then
                TryCast(ctrl, ComboBox).Enabled = True
            End If

            If TypeOf ctrl Is Panel Then
                TryCast(ctrl, Panel).Enabled = True
            End If

        Next
    End Sub

    ''' <summary>
    ''' Shared by the Save button and the F5 shortcut; UPDATERECORD runs only after every validation
    ''' check passes.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then

            UPDATERECORD()

        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, focusing that field. Only
    ''' a missing asset number shows a message; the other failures just move focus. A price or
    ''' removal amount that Val reads as 0 or less, such as empty text, fails the check.
    ''' </summary>
    Function Validations() As Boolean
        Dim h As Boolean = True
        If TxtAssetNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAssetNo.Focus()
            h = False
        ElseIf TxtAccountNo.Text = "" Then

            TxtAccountNo.Focus()
            h = False
        ElseIf TxtAccountProfitNo.Text = "" Then

            TxtAccountProfitNo.Focus()
            h = False
        ElseIf Val(TxtPrice.Text) <= 0 Then

            TxtPrice.Focus()
            h = False
        ElseIf Val(TxtAmountRemove.Text) <= 0 Then


            TxtAmountRemove.Focus()
            h = False
        Else
        End If
        Return h
    End Function

    ''' <summary>
    ''' Saves the removal in four statements on one connection. First the asset row gets the
    ''' accounts, the amount, the dates and AssetStats = 1. Then every detail row of the asset is
    ''' reset, rows ending after the removal date are marked with SubAmountValue = 0, and the row
    ''' whose period contains the removal date receives the removal amount. The posting step and the
    ''' form close follow. If any step throws, the steps after it are skipped and the form stays
    ''' open.
    ''' </summary>
    Sub UPDATERECORD()
        Dim SQLConn As New SqlConnection
        SQLConn.ConnectionString = SqlConstring
        SQLConn.Open()
        Dim SqlComm As New SqlClient.SqlCommand()
        SqlComm.Connection = SQLConn
        SqlComm.CommandType = CommandType.Text
        Try

            SqlComm.CommandText = "Update FxiedAssets set  AccCashID=@AccCashID,AccProfitID=@AccProfitID,AmountRemove=@AmountRemove,AssetStats=@AssetStats,DateRemove=@DateRemove,NotesRemove=@NotesRemove,DateRemoveHi=@DateRemoveHi where AssetID=@AssetID and BranchID=@BranchID"
            ' Parameters are filled by position below, so the Value index order (0 to 8) must
            ' match this Add order exactly.
            SqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@AmountRemove", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@DateRemove", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@NotesRemove", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@AccProfitID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@AssetStats", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@DateRemoveHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            SqlComm.Parameters(0).Value = TxtID.Text
            SqlComm.Parameters(1).Value = BranchID
            SqlComm.Parameters(2).Value = Val(TxtAmountRemove.Text)
            SqlComm.Parameters(3).Value = DTRemove.Text
            SqlComm.Parameters(4).Value = TxtNotes.Text
            SqlComm.Parameters(5).Value = TxtAccountNo.Text
            SqlComm.Parameters(6).Value = TxtAccountProfitNo.Text
            ' AssetStats = 1 marks the asset as removed; ShowAsstes enables Delete only when this
            ' column is non-zero.
            SqlComm.Parameters(7).Value = 1
            ' DateRemoveHi holds the removal date in the other calendar: when CalnderID is 0 the
            ' text goes through ConvertDateCalendarH, otherwise through ConvertDateCalendarG.
            If CalnderID = 0 Then
                SqlComm.Parameters(8).Value = Clsmain.ConvertDateCalendarH(DTRemove.Text)
            Else
                SqlComm.Parameters(8).Value = Clsmain.ConvertDateCalendarG(DTRemove.Text)

            End If

            Dim I As Integer = SqlComm.ExecuteNonQuery
            SqlComm.Parameters.Clear()
            'UPDATE AMOUNTS
            SqlComm.CommandText = "Update FxiedAssetsDetails set SubAmountValue=1 ,SubAmount=0 where AssetID=@AssetID "
            SqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Value = TxtID.Text
            I = SqlComm.ExecuteNonQuery
            SqlComm.Parameters.Clear()
            ' Rows whose period ends after the removal date are flagged with SubAmountValue = 0.
            ' The dates are compared against the picker text passed as NVarChar.
            SqlComm.CommandText = "Update FxiedAssetsDetails set SubAmountValue=0  where AssetID=@AssetID  and ToDate>@DateRemove"
            SqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Value = TxtID.Text
            SqlComm.Parameters.Add("@DateRemove", SqlDbType.NVarChar, 50).Value = DTRemove.Text

            I = SqlComm.ExecuteNonQuery

            SqlComm.Parameters.Clear()
            ' Only the detail row whose FromDate to ToDate range includes the removal date carries
            ' the removal amount; for example, a removal on a date inside one period's range puts
            ' TxtAmountRemove's value on that row alone.
            SqlComm.CommandText = "Update FxiedAssetsDetails set SubAmount=@SubAmount where AssetID=@AssetID  and FromDate<=@DateRemove and ToDate>=@DateRemove"
            SqlComm.Parameters.Add("@SubAmount", SqlDbType.Float).Value = Val(TxtAmountRemove.Text)
            SqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Value = TxtID.Text
            SqlComm.Parameters.Add("@DateRemove", SqlDbType.NVarChar, 50).Value = DTRemove.Text

            I = SqlComm.ExecuteNonQuery

            ' Records the action in the transfer log with a fixed description string and code 87,
            ' keyed by the asset number.
            Call Clsmain.SaveAllTransfer("استبعاد أصل ثابت", 87, 1, TxtAssetNo.Text, BranchID)
            ' If posting is configured for type 22, the removal is always passed to
            ' ValdationPostDoc. Otherwise it is passed only when a movement entry for this asset
            ' number, branch and financial year already exists, so that the existing entry is
            ' updated.
            If Clsmain.GetPostDoc(22) = True Then
                Call ClsPoAcc.ValdationPostDoc(22, TxtAssetNo.Text, Clsmain.GetDisNo(TxtAmountRemove.Text))
            Else
                If (Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtAssetNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 22).ToString <> "") Then
                    Call ClsPoAcc.ValdationPostDoc(22, TxtAssetNo.Text, Clsmain.GetDisNo(TxtAmountRemove.Text))
                End If
            End If
            ' Refreshes the title and browse button with the post number before the form closes.
            PostGaid(UserLoginID)
            CloseForm()
        Catch ex As Exception

        End Try
        SqlComm.Dispose()
        SQLConn.Close()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        CloseForm()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Opens the fixed-assets report in the same MDI parent. The parent is read before Close,
    ''' because it is no longer needed from this form afterwards.
    ''' </summary>
    Sub BTNFINDRECORD()

        Dim FRMFF As New FrmReportOfFexidAssets()
        FRMFF.MdiParent = Me.MdiParent
        Me.Close()
        FRMFF.Show()

    End Sub
    ''' <summary>
    ''' F8, F5 and Escape act only while their matching button is enabled, so permission and archive
    ''' locks also cover the shortcuts. No value is assigned, so the function returns False and keys
    ''' continue to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean


        If keyData = Keys.F8 Then
            If Me.BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else

            End If
        End If

        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If

        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled = True Then
                Call CloseForm()
            Else

            End If
        End If

    End Function
    Sub CloseForm()
        G.GetValType("NS")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Undoes a removal after confirmation. It first looks up the movement entry for this asset
    ''' (Navigation, empty when none exists) and its line count (VocCount) before touching the
    ''' database. It then clears the removal columns and resets the detail rows, deletes either the
    ''' whole movement or only this document's lines, logs the deletion and reloads the asset.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtAssetNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            Dim response As String
            response = CType(MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign), String)

            If response = vbYes Then
                Dim Navigation As String = (Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtAssetNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 22)).ToString

                Dim VocCount As String = Clsmain.GetCountGaid(Navigation, BranchID, FinancialID, TxtAssetNo.Text, 22)
                Dim SQLConn As New SqlConnection()
                SQLConn.ConnectionString = SqlConstring
                SQLConn.Open()
                Dim SqlComm As New SqlClient.SqlCommand()
                SqlComm.Connection = SQLConn
                SqlComm.CommandType = CommandType.Text
                Try
                    SqlComm.CommandText = "Update FxiedAssets set  AccCashID=@AccCashID,AccProfitID=@AccProfitID,AmountRemove=@AmountRemove,AssetStats=@AssetStats,DateRemove=@DateRemove,NotesRemove=@NotesRemove where AssetID=@AssetID and BranchID=@BranchID"
                    SqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@AmountRemove", SqlDbType.Float).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@DateRemove", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@NotesRemove", SqlDbType.NText).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@AccProfitID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    SqlComm.Parameters.Add("@AssetStats", SqlDbType.Int).Direction = ParameterDirection.Input

                    SqlComm.Parameters(0).Value = TxtID.Text
                    SqlComm.Parameters(1).Value = BranchID
                    ' Resetting AmountRemove, the dates, the notes, both accounts and AssetStats
                    ' to 0 or empty returns the asset to its not-removed state, which disables
                    ' Delete on reload.
                    SqlComm.Parameters(2).Value = 0
                    SqlComm.Parameters(3).Value = ""
                    SqlComm.Parameters(4).Value = ""
                    SqlComm.Parameters(5).Value = 0
                    SqlComm.Parameters(6).Value = 0
                    SqlComm.Parameters(7).Value = 0

                    Dim I As Integer = SqlComm.ExecuteNonQuery
                    SqlComm.Parameters.Clear()
                    ' Restores every detail row of the asset to SubAmountValue = 1 and SubAmount =
                    ' 0, the same baseline UPDATERECORD starts from.
                    SqlComm.CommandText = "Update FxiedAssetsDetails set SubAmountValue=1 ,SubAmount=0 where AssetID=@AssetID "
                    SqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Value = TxtID.Text
                    I = SqlComm.ExecuteNonQuery


                    If Navigation <> "" Then
                        ' A count of "0" means the whole movement is dropped through
                        ' Delete_MoveGaid. Any other count means only the lines for this document
                        ' number and type 22 are removed through Delete_MoveGaidDetail.
                        If VocCount = "0" Then
                            ' The command switches to stored-procedure mode here and stays in it,
                            ' so anything added after this point would also run as a procedure.
                            SqlComm.CommandType = CommandType.StoredProcedure
                            SqlComm.Parameters.Clear()
                            SqlComm.CommandText = "Delete_MoveGaid"
                            SqlComm.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input

                            SqlComm.Parameters(0).Value = CType(Navigation, Integer)
                            I = SqlComm.ExecuteNonQuery
                        Else
                            SqlComm.CommandType = CommandType.StoredProcedure
                            SqlComm.Parameters.Clear()
                            SqlComm.CommandText = "Delete_MoveGaidDetail"
                            SqlComm.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                            SqlComm.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                            SqlComm.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                            SqlComm.Parameters(0).Value = CType(Navigation, Integer)
                            SqlComm.Parameters(1).Value = TxtAssetNo.Text
                            SqlComm.Parameters(2).Value = 22
                            I = SqlComm.ExecuteNonQuery

                        End If

                    End If
                    If Navigation <> "" Then
                        ' After a partial line delete, UPDATERECORDGAIDDEBITORCREDIT is called on
                        ' the same movement; it is not called when the whole movement was deleted.
                        If VocCount <> "0" Then
                            Call ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(Navigation)
                        End If
                    End If
                    ' Logs the deletion with code 86 along with the amount, the date and fixed
                    ' flag values.
                    Call Clsmain.SaveAllTransferDoc("حذف استبعاد أصل ثابت", 86, 1, TxtAssetNo.Text, BranchID, Clsmain.GetDisNo(TxtAmountRemove.Text), 0, 2, 0, DTRemove.Text, "")

                    If I > 0 Then
                        Call ShowAsstes(TxtID.Text)

                    End If

                Catch ex As Exception

                End Try
                SqlComm.Dispose()
                SQLConn.Close()
            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks DocmentPost for the posted voucher number of this asset document. A non-zero number
    ''' goes into the title, enables BtnBrowseGaid and becomes that button's text, which
    ''' BtnBrowseGaid_Click later passes on as DocNoR. Zero shows the not-posted title and disables
    ''' the button. Nothing happens while the asset number is empty.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If Me.TxtAssetNo.Text <> "" Then
                Dim postnum As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtAssetNo.Text, 22)

                If postnum <> 0 Then
                    Me.Text = Clsmain.GetMsg("AssetsFxiedRemove") & " | " & Clsmain.GetMsg("PostVochers") & " : " & postnum & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("AssetsFxiedRemove") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                Me.BtnBrowseGaid.Text = postnum

                G.GetValType("")
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Users without permission 342 cannot edit a posted document: the save and delete controls and
    ''' all removal inputs are disabled once DocmentPost returns non-zero. Users with the permission
    ''' keep every control as it was.
    ''' </summary>
    Sub PostDone()
        If ClsPer.HasPermission(PermissionString, 342) = False Then

            If Clsmain.DocmentPost(BranchID, FinancialID, TxtAssetNo.Text, 22) <> 0 Then
                Me.BtnSave.Enabled = False
                Me.BtnDelete.Enabled = False
                Me.TxtAmountRemove.Enabled = False
                Me.DTRemove.Enabled = False
                Me.TxtAccountNo.Enabled = False
                Me.TxtAccountProfitNo.Enabled = False
                Me.TxtNotes.Enabled = False
                G.GetValType("NS")
            End If

        End If
    End Sub
    ''' <summary>
    ''' Loads asset ValueID into the form and derives the figures that feed the totals. If no row
    ''' matches, it only hides the browse button. In either case it then runs PostGaid and PostDone
    ''' so the title and locks match the stored posting state.
    ''' </summary>
    Function ShowAsstes(ByVal ValueID As String)

        Try
            Dim SQLConn As New SqlClient.SqlConnection
            SQLConn.ConnectionString = SqlConstring
            Dim sqlComm As New SqlClient.SqlCommand
            sqlComm.Connection = SQLConn
            SQLConn.Open()
            sqlComm.CommandText = "Select * from FxiedAssets where AssetID =@AssetID"
            sqlComm.Parameters.Add("@AssetID", SqlDbType.Int).Value = ValueID
            Dim Bsdr As SqlClient.SqlDataReader
            Bsdr = sqlComm.ExecuteReader


            If Bsdr.Read = True Then

                TxtAssetNo.Text = Bsdr.Item("AssetCode").ToString
                TxtAccountNo.Text = Bsdr.Item("AccCashID").ToString
                TxtAccountProfitNo.Text = Bsdr.Item("AccProfitID").ToString

                Try
                    TxtAccountNo.Text = Bsdr.Item("AccCashID").ToString
                Catch ex As Exception
                End Try

                Try
                    TxtAccountProfitNo.Text = Bsdr.Item("AccProfitID").ToString
                Catch ex As Exception
                End Try
                ' TxtAmountRemove is set twice. The AmountRemove value written at the next
                ' assignment but one replaces the PerDep value, so the form shows the stored
                ' removal amount, or 0 when the column is null.
                TxtAmountRemove.Text = Math.Round(Val(Bsdr.Item("PerDep").ToString), 2)
                TxtPrice.Text = Math.Round(Val(Bsdr.Item("PurchasePrice").ToString), 2)
                TxtAmountRemove.Text = Math.Round(Val(Bsdr.Item("AmountRemove").ToString), 2)

                TxtNotes.Text = Bsdr.Item("NotesRemove").ToString
                DtStart.Text = Bsdr.Item("DatestrartDep").ToString

                DTRemove.Text = Bsdr.Item("DateRemove").ToString
                ' Delete is available only for an asset already marked removed (AssetStats
                ' non-zero); for a not-yet-removed asset it stays disabled.
                If Val(Bsdr.Item("AssetStats").ToString) = 0 Then
                    BtnDelete.Enabled = False
                Else
                    BtnDelete.Enabled = True
                End If

                ' The displayed price is the purchase price plus all additions for this asset and
                ' branch. For example, 8000 + 2000 gives 10000; with no additions, GetScalarText
                ' returns "" and Val turns it into 0.
                TxtPrice.Text = Math.Round(Val(TxtPrice.Text) + Val(GetScalarText("select Sum(PriceAdded) as D from FxiedAssetsAdded where AssetID=@AssetID and BranchID=@BranchID",
                    New SqlParameter("@AssetID", SqlDbType.Int) With {.Value = ValueID},
                    New SqlParameter("@BranchID", SqlDbType.Int) With {.Value = BranchID})), 2)
                ' Period depreciation is the AccAmount total from the financial-year start N up to
                ' the removal date. Assigning it fires TxtAmountPeriod_TextChanged, which
                ' recomputes the totals.
                TxtAmountPeriod.Text = Val(GetScalarText("select Sum(AccAmount) as D from View_FexidAssetsDepration where AssetID=@AssetID and ToDate BETWEEN @FromDate AND @ToDate and BranchID=@BranchID",
                    New SqlParameter("@AssetID", SqlDbType.Int) With {.Value = TxtAssetNo.Text},
                    New SqlParameter("@FromDate", SqlDbType.NVarChar, 50) With {.Value = N},
                    New SqlParameter("@ToDate", SqlDbType.NVarChar, 50) With {.Value = DTRemove.Text},
                    New SqlParameter("@BranchID", SqlDbType.Int) With {.Value = BranchID}))
                ' The opening amount is the credit-minus-debit start balance of the asset's
                ' depreciation account (AccDeID) for this branch and financial year. Its own
                ' TextChanged handler does nothing, so setting it does not recompute the totals.
                TxtAmountOpen.Text = Val(GetScalarText("select Sum(StartCredit-StartDebit) as D from AccountBalance where AccID=(Select AccDeID from FxiedAssets where AssetCode=@AssetCode and BranchID=@BranchID) and BranchID=@BranchID and FinancialID=@FinancialID",
                    New SqlParameter("@AssetCode", SqlDbType.Int) With {.Value = TxtAssetNo.Text},
                    New SqlParameter("@BranchID", SqlDbType.Int) With {.Value = BranchID},
                    New SqlParameter("@FinancialID", SqlDbType.Int) With {.Value = FinancialID}))

            Else

                Me.BtnBrowseGaid.Visible = False
            End If
            PostGaid(UserLoginID)
            PostDone()
            Bsdr.Close()
            SQLConn.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' For TxtPrice and TxtAssetNo this handler runs together with TxtPayment_KeyPress. Because
    ''' neither handler resets Handled to False, a key survives only if both allow it, which leaves
    ''' digits and backspace.
    ''' </summary>
    Private Sub TxtCustomerNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPrice.KeyPress, TxtAssetNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 Then

            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtAccountNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' PermissionString is loaded before ShowAsstes because PostDone, reached through it, checks
    ''' that string. The asset shown is whatever TxtID holds when the form first appears.
    ''' </summary>
    Private Sub FrmFxiedAssetRemove_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ShowAsstes(TxtID.Text)
    End Sub

    ''' <summary>
    ''' Allows digits, '.' and backspace, and blocks everything else, including Enter. On
    ''' TxtAmountRemove this is the only filter, so decimals can be typed there.
    ''' </summary>
    Private Sub TxtPayment_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPrice.KeyPress, TxtAmountRemove.KeyPress, TxtAssetNo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter in the removal amount moves focus to the cash account box.
    ''' </summary>
    Private Sub TxtAmountPeriod_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAmountRemove.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtAccountNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes the totals only when the removal amount or the period depreciation changes.
    ''' Accumulated depreciation is opening plus period, book value is price minus both, and profit
    ''' is removal amount minus book value. For example, price 10000, opening 3000 and period 1200
    ''' give accumulated 4200 and book value 5800; a removal amount of 6500 then gives a profit of
    ''' 700, and 5000 would give -800.
    ''' </summary>
    Private Sub TxtAmountPeriod_TextChanged(sender As Object, e As EventArgs) Handles TxtAmountRemove.TextChanged, TxtAmountPeriod.TextChanged
        TxtAmountCurrent.Text = Math.Round(Val(TxtAmountOpen.Text) + Val(TxtAmountPeriod.Text), 2)
        TxtBookingAmount.Text = Math.Round(Val(TxtPrice.Text) - Val(TxtAmountOpen.Text) - Val(TxtAmountPeriod.Text), 2)

        TxtProfit.Text = Math.Round(Val(TxtAmountRemove.Text) - Val(TxtBookingAmount.Text), 2)
    End Sub

    ''' <summary>
    ''' Leaving the date picker recomputes period depreciation up to the new date, filtered by asset
    ''' code, and the resulting TextChanged updates the book value and profit.
    ''' </summary>
    Private Sub DTRemove_Leave(sender As Object, e As EventArgs) Handles DTRemove.Leave
        TxtAmountPeriod.Text = Val(GetScalarText("select Sum(AccAmount) as D from View_FexidAssetsDepration where AssetCode=@AssetCode and ToDate BETWEEN @FromDate AND @ToDate and BranchID=@BranchID",
            New SqlParameter("@AssetCode", SqlDbType.Int) With {.Value = TxtAssetNo.Text},
            New SqlParameter("@FromDate", SqlDbType.NVarChar, 50) With {.Value = N},
            New SqlParameter("@ToDate", SqlDbType.NVarChar, 50) With {.Value = DTRemove.Text},
            New SqlParameter("@BranchID", SqlDbType.Int) With {.Value = BranchID}))
    End Sub

    ''' <summary>
    ''' Runs one scalar query on its own connection. It returns "" for no row, a null result or any
    ''' exception, so callers that wrap it in Val always get a number, 0 in those cases.
    ''' </summary>
    Private Function GetScalarText(ByVal sql As String, ByVal ParamArray prms As SqlParameter()) As String
        Try
            Using conn As New SqlConnection(SqlConstring)
                Using cmd As New SqlCommand(sql, conn)
                    cmd.Parameters.AddRange(prms)
                    conn.Open()
                    Dim result As Object = cmd.ExecuteScalar()
                    If result Is Nothing OrElse IsDBNull(result) Then Return ""
                    Return result.ToString()
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub TxtAmountCurrent_TextChanged(sender As Object, e As EventArgs) Handles TxtAmountCurrent.TextChanged

    End Sub

    Private Sub TxtAmountOpen_TextChanged(sender As Object, e As EventArgs) Handles TxtAmountOpen.TextChanged

    End Sub

    Private Sub DTRemove_Load(sender As Object, e As EventArgs) Handles DTRemove.Load

    End Sub

    ''' <summary>
    ''' Opens the movement entry form for the post number that PostGaid stored in the button text,
    ''' in the same MDI parent.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        Dim frmgaid As New FrmMovementsEntry
        frmgaid.DocNoR = Me.BtnBrowseGaid.Text
        frmgaid.MdiParent = Me.MdiParent
        frmgaid.Show()
    End Sub

    ''' <summary>
    ''' Enter in the notes box moves focus to the Save button.
    ''' </summary>
    Private Sub TxtNotes_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNotes.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtNotes_TextChanged(sender As Object, e As EventArgs) Handles TxtNotes.TextChanged

    End Sub
End Class
