' Backs the fixed-asset form's editing, deletion, loading, printing and keyboard shortcuts. Every
' action works on the database row keyed by TxtID. BTNUPDATERECORD checks that the asset can be
' edited, sets X to True and records the purchase date and price in DateBefer and AmountBefer.
' UPDATERECORD then uses X, those values and the UserOldNo loaded by ShowAsstes to write the row
' and an audit entry. After a successful write it rebuilds the dependent grids and re-checks
' depreciation postings through ClsPoAcc. DELETEDRECORD applies the same posting and status guards
' before it removes the asset and its additions.
Imports Classes
Imports Reports
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class FrmFxiedAsset
    Inherits Form

    ''' <summary>
    ''' Writes the form fields over the FxiedAssets row whose AssetID is TxtID. When a row matched,
    ''' it refreshes the additions, account and date grids and re-validates posted depreciation
    ''' rows. Any exception inside the Try is swallowed, and the command and connection are closed
    ''' afterwards.
    ''' </summary>
    Sub UPDATERECORD()
        Dim Conn1 As New SqlConnection
        Conn1.ConnectionString = SqlConstring
        Conn1.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = Conn1
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "Update FxiedAssets set AssetCode=@AssetCode  ,BranchID=@BranchID ,ProviderName=@ProviderName ,AssetNo=@AssetNo,PurchasePrice=@PurchasePrice,PurchaseDate=@PurchaseDate,DatestrartDep=@DatestrartDep,Notes=@Notes,Location=@Location,PerDep=@PerDep,DepType=@DepType,GroupNo=@GroupNo,AccID=@AccID,AccExID=@AccExID,AccDeID=@AccDeID,UserID=@UserID,Done=@Done,CostCenterID=@CostCenterID,DatestrartDepHi=@DatestrartDepHi,DepTypeGaid=@DepTypeGaid where AssetID=@AssetID"

            ' Values are assigned below by position, so each index must match this Add order.
            ' Index 0 is @AssetID, index 1 is @AssetCode, and so on. Inserting or removing an Add
            ' shifts every later index.
            cmd.Parameters.Add("@AssetID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AssetCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProviderName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AssetNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PurchasePrice", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PurchaseDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DatestrartDep", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PerDep", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccDeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccExID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Location", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DatestrartDepHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DepTypeGaid", SqlDbType.Int).Direction = ParameterDirection.Input
            ' TxtID carries the AssetID key, while TxtAssetNo supplies AssetCode.
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters(1).Value = TxtAssetNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtProvider.Text
            cmd.Parameters(4).Value = TxtPlanNo.Text
            cmd.Parameters(5).Value = Val(TxtPrice.Text)
            cmd.Parameters(6).Value = DTPurchase.Text
            cmd.Parameters(7).Value = DtStart.Text
            cmd.Parameters(8).Value = TxtNotes.Text
            ' DepType and DepTypeGaid store combo SelectedIndex values, and ShowAsstes reads them
            ' back into SelectedIndex. Reordering the combo items therefore changes what stored
            ' rows mean.
            cmd.Parameters(9).Value = CmbTypeDep.SelectedIndex
            cmd.Parameters(10).Value = Val(TxtPer.Text)
            cmd.Parameters(11).Value = TxtAccountDeNo.Text
            cmd.Parameters(12).Value = TxtAccountExNo.Text
            cmd.Parameters(13).Value = TxtAccountNo.Text
            ' Outside edit mode (X False) the current login is stored. In edit mode, UserOldNo
            ' from ShowAsstes is kept only when ChangeUserNo is the string "True"; otherwise the
            ' current login replaces it.
            If X = False Then
                cmd.Parameters(14).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    cmd.Parameters(14).Value = UserOldNo
                Else

                    cmd.Parameters(14).Value = UserLoginID

                End If

            End If

            ' Done is always written as False by this update.
            cmd.Parameters(15).Value = False
            cmd.Parameters(16).Value = CmbAssetGroup.SelectedValue
            cmd.Parameters(17).Value = TxtLocation.Text
            cmd.Parameters(18).Value = CmbCostCenter.SelectedValue
            ' DatestrartDepHi stores DtStart converted to the other calendar. CalnderID 0 uses
            ' ConvertDateCalendarH, and any other value uses ConvertDateCalendarG.
            If CalnderID = 0 Then
                cmd.Parameters(19).Value = ConvertDateCalendarH(DtStart.Text)

            Else

                cmd.Parameters(19).Value = ConvertDateCalendarG(DtStart.Text)
            End If
            cmd.Parameters(20).Value = CmbType.SelectedIndex
            Dim num123 As Int32
            num123 = cmd.ExecuteNonQuery()
            ' Runs whether or not a row was updated. It pairs the AmountBefer and DateBefer
            ' captured by BTNUPDATERECORD with the current price and purchase date.
            SaveAllTransferDoc("تعديل أصل ثابت", 86, 1, TxtAssetNo.Text, BranchID, GetDisNo(AmountBefer), GetDisNo(TxtPrice.Text), 2, 2, DateBefer, DTPurchase.Text)

            ' Nothing below runs when no row matched AssetID, for example when TxtID is empty.
            If num123 > 0 Then

                InsertAddedFixed()
                FillGridAccount()
                FillDateDetails()
                Dim DateFrom123 As String
                Dim DateTo123 As String
                ' Year bounds come from FinancialYear for the current FinancialID. The ToDate
                ' checks below compare strings, so they hold only when ToDate and the bounds share
                ' one text format that sorts like a year-month-day value.
                DateFrom123 = GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
                DateTo123 = GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)
                ' PostGaidOnly is set before the ValdationPostDoc loop, and ZeroGaid is called
                ' after it, so ClsPoAcc is prepared and reset around the calls.
                ClsPoAcc.PostGaidOnly = 1
                ' When GetPostDoc("21") is True, every grid row whose ToDate lies inside the
                ' financial year is validated. Otherwise only rows that already have a
                ' ViewMovementsEntry movement for this branch, year and GaneralType 21 are
                ' validated.
                If GetPostDoc("21") = True Then
                    For Each r As DataGridViewRow In DGVINVOICE.Rows
                        If Not r.IsNewRow Then
                            If r.Cells("ToDate").Value.ToString <= DateTo123 And r.Cells("ToDate").Value.ToString >= DateFrom123 Then

                                ClsPoAcc.ValdationPostDoc(21, r.Cells("AssetNo").Value.ToString, Val(r.Cells("AccAmount").Value.ToString))

                            End If
                        End If
                    Next
                Else
                    For Each r As DataGridViewRow In DGVINVOICE.Rows
                        If Not r.IsNewRow Then
                            If GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", r.Cells("AssetNo").Value.ToString, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 21).ToString <> "" Then
                                ClsPoAcc.ValdationPostDoc(21, r.Cells("AssetNo").Value.ToString, Val(r.Cells("AccAmount").Value.ToString))
                            End If
                        End If
                    Next
                End If
                ClsPoAcc.ZeroGaid()

                ' Restores the normal button state and locks the asset code again now that the
                ' edit is stored.
                TxtAssetNo.ReadOnly = True
                BTNENABLEDTRUE()
                GetAccShow()
            End If


        Catch ex As Exception

        End Try
        cmd.Dispose()
        Conn1.Close()

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Enters edit mode. It rejects an empty or non-integer asset code. It refuses when posted
    ''' GaneralType 21 movements exist for the asset's detail rows, or when the asset status lookup
    ''' gives 1. Users without permission 581 must pass the PIN dialog, where P = 0 cancels.
    ''' </summary>
    Sub BTNUPDATERECORD()
        Dim assetCode As Long
        If TxtAssetNo.Text = "" OrElse Not Long.TryParse(TxtAssetNo.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, assetCode) Then
            MessageBox.Show(GetMsg("SelectEditN"), GetMsg("HeaderRepN"))
        Else

            Dim sto As String
            ' The code is concatenated only after Long.TryParse succeeds, so only an integer
            ' string reaches the SQL text.
            sto = MaxAccount("SELECT MoveCode FROM ViewMovementsEntry where FinancialID=" + FinancialID + " and BranchID=" + BranchID + " and DocNo in (Select AssetNo from  FxiedAssetsDetails where AssetID=" + assetCode.ToString(CultureInfo.InvariantCulture) + " and BranchID=" + BranchID + ") And GaneralType=21 ")
            ' Any result other than 0 means a posted movement was found, and the edit stops.
            If Not sto = 0 Then
                MessageBox.Show(GetMsg("NotDeletPost"), GetMsg("HeaderRepN"))
                Exit Sub
            End If
            ' Val returns a Double, so this comparison is numeric. A result of 1 for this AssetID
            ' with AssetStats 1 blocks the edit.
            If Val(GetCount5("FxiedAssets", "AssetID", TxtID.Text, "AssetStats", "1")) = "1" Then
                MessageBox.Show(GetMsg("NotDeletAssets"), GetMsg("HeaderRepN"))
                Exit Sub

            End If
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim frmp As New FrmConfimPasswordPIN
                frmp.ShowDialog()
                If frmp.P = 0 Then Exit Sub
            End If
            ' The values captured here are the "before" values that UPDATERECORD sends to
            ' SaveAllTransferDoc.
            X = True
            BtnEnableFalse()
            DateBefer = DTPurchase.Text
            AmountBefer = TxtPrice.Text

        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards what is on screen by re-enabling buttons, relocking the code and reloading the last
    ''' record.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtAssetNo.ReadOnly = True
        BTNLASTRECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Opens the asset report as a child of the same MDI parent and then closes this form.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfFexidAssets
        frm.MdiParent = Me.MdiParent

        Me.Close()
        frm.Show()
    End Sub
    ''' <summary>
    ''' Maps F8, F4, F7, F2, F6, F3, F5 and Escape to the same routines as the buttons. Each key
    ''' acts only while its button is enabled, so shortcuts follow the toolbar state. No return
    ''' value is assigned, so the function returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If


        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If

        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If

        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then

                Me.Close()
            Else

            End If

        End If
    End Function
    ''' <summary>
    ''' Deletes the current asset after the same posting and status guards as editing, a Yes/No
    ''' confirmation and the permission-581 or PIN check. FxiedAssetsAdded rows for the AssetID are
    ''' removed before the FxiedAssets row.
    ''' </summary>
    Sub DELETEDRECORD()
        Dim assetCode As Long
        If TxtAssetNo.Text = "" OrElse Not Long.TryParse(TxtAssetNo.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, assetCode) Then
            MessageBox.Show(GetMsg("SelectDeleteN"), GetMsg("HeaderRepN"))
        Else
            Dim stt As String
            Dim stos As String
            stos = MaxAccount("SELECT MoveCode FROM ViewMovementsEntry where FinancialID=" + FinancialID + " and BranchID=" + BranchID + " and DocNo in (Select AssetNo from  FxiedAssetsDetails where AssetID=" + assetCode.ToString(CultureInfo.InvariantCulture) + " and BranchID=" + BranchID + ") And GaneralType=21 ")
            If Not stos = 0 Then
                MessageBox.Show(GetMsg("NotDeletPost"), GetMsg("HeaderRepN"))
                Exit Sub
            End If
            If Val(GetCount5("FxiedAssets", "AssetID", TxtID.Text, "AssetStats", "1")) = "1" Then
                MessageBox.Show(GetMsg("NotDeletAssets"), GetMsg("HeaderRepN"))
                Exit Sub

            End If
            stt = MessageBox.Show(GetMsg("DeleteN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If stt = vbYes Then
                Dim Num1 As Int32
                ' The permission check runs only after the user confirms, so cancelling the PIN
                ' dialog exits with nothing deleted.
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim frmp As New FrmConfimPasswordPIN
                    frmp.ShowDialog()
                    If frmp.P = 0 Then Exit Sub
                End If
                Dim Conn2 As New SqlConnection
                Conn2.ConnectionString = SqlConstring
                Conn2.Open()
                Dim CmderMn As New SqlCommand
                CmderMn.Connection = Conn2
                CmderMn.CommandType = CommandType.Text

                Try
                    CmderMn.CommandText = "Delete from dbo.FxiedAssetsAdded   where  AssetID =@AssetID"
                    CmderMn.Parameters.AddWithValue("@AssetID", TxtID.Text)
                    Num1 = CmderMn.ExecuteNonQuery()
                    ' Clearing the parameters lets the second statement add @AssetID again under
                    ' the same name.
                    CmderMn.Parameters.Clear()

                    CmderMn.CommandText = "Delete from dbo.FxiedAssets   where  AssetID =@AssetID"
                    CmderMn.Parameters.AddWithValue("@AssetID", TxtID.Text)
                    ' Num1 ends up holding only this statement's count, so the reload below
                    ' depends on the asset row itself being removed.
                    Num1 = CmderMn.ExecuteNonQuery()
                    ' Logs the deletion with the old price and purchase date even when no asset
                    ' row matched.
                    SaveAllTransferDoc("حذف أصل ثابت", 86, 2, TxtAssetNo.Text, BranchID, GetDisNo(TxtPrice.Text), 0, 2, 0, DTPurchase.Text, "")

                    If Num1 > 0 Then
                        ' Rebuilds the LisNo list for the branch so the removed code disappears,
                        ' then shows the last remaining record.
                        FILLCOMBOBOX6("FxiedAssets", "AssetCode", "AssetID", "BranchID", BranchID, LisNo)
                        BTNLASTRECORD()

                    End If
                Catch EX As Exception
                    MessageBox.Show(GetMsg("NotDeleteN"), GetMsg("HeaderRepN"))

                End Try
                CmderMn.Dispose()
                Conn2.Close()
            Else
            End If
        End If


    End Sub
    ''' <summary>
    ''' Loads the FxiedAssets row for TxtID into the controls. Percent and price are rounded to 2
    ''' decimals, so 1234.567 shows as 1234.57. FillDateDetails and PostDone run even when no row is
    ''' found. Exceptions are swallowed, and the function returns Nothing.
    ''' </summary>
    Function ShowAsstes()
        Try
            Dim myConnection As New SqlConnection()
            myConnection.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = myConnection
            myConnection.Open()

            cmd.CommandText = "Select * from FxiedAssets where AssetID =@AssetID"
            cmd.Parameters.AddWithValue("@AssetID", TxtID.Text)

            Dim rdr As SqlDataReader = cmd.ExecuteReader()


            If rdr.Read() Then

                LblID.Text = rdr.Item("AssetID").ToString
                TxtAssetNo.Text = rdr.Item("AssetCode").ToString
                TxtProvider.Text = rdr.Item("ProviderName").ToString
                TxtPlanNo.Text = rdr.Item("AssetNo").ToString

                TxtAccountNo.Text = rdr.Item("AccID").ToString
                TxtAccountExNo.Text = rdr.Item("AccExID").ToString
                TxtAccountDeNo.Text = rdr.Item("AccDeID").ToString
                TxtAccountNo.Text = rdr.Item("AccID").ToString
                TxtAccountExNo.Text = rdr.Item("AccExID").ToString
                TxtAccountDeNo.Text = rdr.Item("AccDeID").ToString

                TxtPer.Text = Math.Round(Val(rdr.Item("PerDep").ToString), 2)
                TxtPrice.Text = Math.Round(Val(rdr.Item("PurchasePrice").ToString), 2)
                CmbTypeDep.SelectedIndex = Val(rdr.Item("DepType").ToString)
                CmbType.SelectedIndex = Val(rdr.Item("DepTypeGaid").ToString)
                CmbAssetGroup.SelectedValue = Val(rdr.Item("GroupNo").ToString)
                CmbCostCenter.SelectedValue = Val(rdr.Item("CostCenterID").ToString)

                DtStart.Text = rdr.Item("DatestrartDep").ToString
                DTPurchase.Text = rdr.Item("PurchaseDate").ToString
                TxtNotes.Text = rdr.Item("Notes").ToString
                TxtLocation.Text = rdr.Item("Location").ToString
                LblCopyNo.Text = Val(rdr.Item("PrintCopyNo").ToString)
                ' UserOldNo keeps the record's creator so a later edit can preserve it when
                ' ChangeUserNo is "True".
                UserOldNo = rdr.Item("UserID").ToString
                PostGaid(rdr.Item("UserID").ToString)



            End If
            FillDateDetails()

            rdr.Close()
            myConnection.Close()
            PostDone()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Accepts the digits 0–9 (codes 48–57), '.' and Backspace, and suppresses every other key.
    ''' </summary>
    Private Sub TxtDisPM_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Passes Enter, NUL, Backspace and characters IsNumeric accepts. TxtAssetNo and TxtPrice are
    ''' also handled by TxtPayment_KeyPress, so both filters run and either one can block a key.
    ''' </summary>
    Private Sub TxtCustomerNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAssetNo.KeyPress, TxtPrice.KeyPress, TxtAddAmount.KeyPress
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 0 AndAlso Not Asc(e.KeyChar) = Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True


    End Sub

    Private Sub TxtCustomerNo_TextChanged(sender As Object, e As EventArgs) Handles TxtAssetNo.TextChanged
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current asset. It raises the on-screen copy count and builds a query on
    ''' View_FexidAsstes for the branch and parsed code. It picks the report file by
    ''' currentLanguage: "ar-Sa" or "en-Us", and any other value leaves the path empty. It hands
    ''' these to ClsReport, opens FrmMainReport and stores the copy count.
    ''' </summary>
    Function BTNPRINTED()
        Dim strSQL As String
        Dim assetCode As Long
        Try
            If TxtAssetNo.Text.Trim <> "" AndAlso Long.TryParse(TxtAssetNo.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, assetCode) Then

                strSQL = ""
                Dim rsCustomer As New DSReport


                LblCopyNo.Text = Val(LblCopyNo.Text) + 1
                ' Print stays disabled while the report is built, which prevents a second click
                ' during the work.
                BtnPrint.Enabled = False
                strSQL = "Select FxiNo as AssetCode,* from View_FexidAsstes where BranchID=" & BranchID & " and AssetCode  =" & assetCode.ToString(CultureInfo.InvariantCulture) & ""
                Dim thelocation As String
                thelocation = ""
                If currentLanguage = "ar-Sa" Then
                    thelocation = Application.StartupPath & "\RptFxiedAsset.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    thelocation = Application.StartupPath & "\RptFxiedAssetEng.rpt"
                End If
                Dim clsRp As New ClsReport
                clsRp.SetvaluesForReport(strSQL, rsCustomer, thelocation, "View_FexidAsstes")
                Dim frm As New FrmMainReport
                frm.Show()
                UpdateCopayFiexedNo(TxtAssetNo.Text, BranchID)

                BtnPrint.Enabled = True

            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' The permission string is read before SetThisFormPermissions applies it. The asset list is
    ''' filled and the last record is shown. A nonempty adjuR then selects that asset and is
    ''' cleared, so it applies only once.
    ''' </summary>
    Private Sub FrmFxiedAsset_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()

        SetThisFormPermissions()
        FILLCOMBOBOX6("FxiedAssets", "AssetCode", "AssetID", "BranchID", BranchID, LisNo)
        BTNLASTRECORD()

        If adjuR <> "" Then
            LisNo.SelectedValue = adjuR
            GetAccShow()
            adjuR = ""
        End If
        ArchiveFiles()

    End Sub

    ''' <summary>
    ''' Allows only digits, '.' and Backspace in TxtAssetNo, TxtPer and TxtPrice.
    ''' </summary>
    Private Sub TxtPayment_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAssetNo.KeyPress, TxtPer.KeyPress, TxtPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Enter moves focus from the percent box to the depreciation start date.
    ''' </summary>
    Private Sub TxtPer_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPer.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                DtStart.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Caps the percent at 100, so typing 150 becomes 100. Setting Text raises this event again,
    ''' but 100 is not above 100, so it stops.
    ''' </summary>
    Private Sub TxtPer_TextChanged(sender As Object, e As EventArgs) Handles TxtPer.TextChanged
        If Val(TxtPer.Text) > 100 Then
            TxtPer.Text = 100
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from the price box to the purchase date.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                DTPurchase.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Shows the price, the sum of additions and their rounded total. The total is computed before
    ''' the labels are formatted, because Val stops at the thousands separator that "N" inserts. For
    ''' example, price 1000 plus additions 250.5 shows 1,000.00, 250.50 and 1,250.50.
    ''' </summary>
    Sub GetTotal()
        LBL1.Text = Val(TxtPrice.Text)
        LBL2.Text = SUMTotal()
        LBL3.Text = Math.Round(Val(LBL1.Text) + Val(LBL2.Text), 2)
        If IsNumeric(LBL1.Text) Then
            Dim numericValue1 As Double = LBL1.Text
            LBL1.Text = Format(numericValue1, "N")
        End If
        If IsNumeric(LBL2.Text) Then
            Dim numericValue1 As Double = LBL2.Text
            LBL2.Text = Format(numericValue1, "N")
        End If
        If IsNumeric(LBL3.Text) Then
            Dim numericValue1 As Double = LBL3.Text
            LBL3.Text = Format(numericValue1, "N")
        End If
    End Sub

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    ''' <summary>
    ''' Adds PriceAdded across the DataGridView1 rows, skipping DBNull cells, and rounds to 2
    ''' decimals. For example, 10.255 and 5 give 15.26 (or 15.25 under banker's rounding of the
    ''' binary value).
    ''' </summary>
    Function SUMTotal()
        SUMTotal = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            If IsDBNull(r.Cells("PriceAdded").Value) Then
            Else
                SUMTotal = Val(r.Cells("PriceAdded").Value) + Val(SUMTotal)
            End If

        Next
        SUMTotal = Math.Round(SUMTotal, 2)
    End Function

    ''' <summary>
    ''' Opens the removal form for the current asset by passing its AssetID through that form's
    ''' TxtID. It does nothing when TxtID is blank.
    ''' </summary>
    Private Sub BtnFinised_Click(sender As Object, e As EventArgs) Handles BtnFinised.Click
        If Not TxtID.Text.Trim = "" Then
            Dim frm As New FrmFxiedAssetRemove
            frm.MdiParent = Me.MdiParent
            frm.TxtID.Text = TxtID.Text
            frm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens the search dialog in mode "1" and puts its NOR result into
    ''' CmbCostCenter.SelectedValue.
    ''' </summary>
    Private Sub BtnBrowseAcc_Click(sender As Object, e As EventArgs) Handles BtnBrowseAcc.Click
        Dim frmo As New BasicData.FrmSearchData
        frmo.Frm = "1"
        frmo.ShowDialog()
        CmbCostCenter.SelectedValue = frmo.NOR
        CmbCostCenter.Focus()

    End Sub
End Class
