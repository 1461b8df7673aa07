' Sets up the fixed-asset form and the status it shows. On load it displays the branch code and
' mirrors the layout for "en-Us". It then fills the group and cost-center combos and reads shared
' settings from the first SettingSystem row. PostGaid finds the movement code tied to the current
' asset and writes it, and the user ID, into labels and the title. Clicking those labels opens the
' related forms when the user has permission. ArchiveFiles locks the edit buttons.
Imports System.Data.SqlClient

Partial Public Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    Private Sub FrmFxiedAsset_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo

        ' Only "en-Us" changes the layout; "ar-Sa" and any other value keep the designer
        ' positions.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        FillCombox()

        GetSetting()

    End Sub
    Sub GetSetting()
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim Drd As SqlDataReader
            Drd = cmd.ExecuteReader
            ' Only the first row is read; if the table is empty, the shared setting values keep
            ' whatever they already held.
            If Drd.Read() = True Then
                ' Val turns empty or non-numeric text into 0.
                CalnderID = Val(Drd("TypeCalendarNo"))
                PostDayNo = Val(Drd("DayNoEditInvoice").ToString)
                ChangeUserNo = Drd("ChangeUserDoc")
                SelectCostCenterID = Drd("ChCostCenter")
            End If
            cmd.Dispose()
            Drd.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Sub

    Sub PostDone()
        ' Buttons are checked in order, so when Delete and Edit are both enabled the Delete branch
        ' wins.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub

    Sub PostGaid(ByVal UserIDR As String)
        Try
            ' With no asset number nothing is updated, and the labels keep their earlier values.
            If TxtAssetNo.Text <> "" Then
                ' Looks up a MoveCode for the current financial period and branch, where the
                ' entry's DocNo is an asset number from FxiedAssetsDetails for the ID in TxtID and
                ' GaneralType is 21.
                Dim GaidC As String = Clsmain.MaxAccount("SELECT MoveCode FROM ViewMovementsEntry where FinancialID=" & FinancialID & " and BranchID=" & BranchID & " and DocNo in (Select AssetNo from  FxiedAssetsDetails" _
                & " where AssetID=" & Val(TxtID.Text) & " and BranchID=" & BranchID & ")" _
                & " And GaneralType=" & 21 & " ")
                If GaidC <> 0 Then
                    Me.Text = Clsmain.GetMsg("AssetsFxied") & " | " & Clsmain.GetMsg("PostVochers") & " : " & GaidC & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else

                    Me.Text = Clsmain.GetMsg("AssetsFxied") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                ' LblGaidNo_Click later passes this code to FrmMovementsEntry; "0" means there is
                ' nothing to open.
                LblGaidNo.Text = GaidC
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click

        ' Opens the entry only when a code other than "0" is shown and permission 44 is held; the
        ' new form shares this form's MDI parent.
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim FormObj As New FrmMovementsEntry
                FormObj.DocNoR = LblGaidNo.Text
                FormObj.MdiParent = Me.MdiParent
                FormObj.Show()

            End If
        End If
    End Sub
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) = True Then

                Dim FormObj As New BasicData.FrmReportOfAllTransUser
                FormObj.FrmTypeID = 86
                ' The asset number, not the user ID, is what the report form receives.
                FormObj.FrmInINo = TxtAssetNo.Text
                FormObj.MdiParent = Me.MdiParent
                FormObj.Show()
            End If
        End If
    End Sub

    Sub FillCombox()
        Dim sql As String = ""

        Dim datasetFillCmb As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=" & 11
        Clsmain.filldataset(CmbAssetGroup, datasetFillCmb, sql, "2")
        CmbAssetGroup.SelectedValue = 0


        Dim datasetFillCmbS As New DataSet
        ' Lists cost centers of the current branch, leaving out any code that another row in the
        ' same set names as its PerNo.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=" & 5 & " and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=" & 5 & " and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, datasetFillCmbS, sql, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub


    Public Function GetTypeAddjR(ByVal Addj As String)
        ' Stores the argument in adjuR; nothing is returned.
        adjuR = Addj
    End Function
    Public Sub flipflop()
        For Each x As Control In Me.Controls
            Dim z As Control = x
            z = Nothing
            For Each y As Control In x.Controls
                If TypeOf y Is TabPage Then
                    For Each ctl As Control In y.Controls
                        With ctl
                            ' Mirrors horizontally: with page width 500, Left 20 and Width 100,
                            ' the new Left is 380, leaving the same 20-pixel gap on the right.
                            ' Only controls directly inside tab pages that are two levels below
                            ' the form move.
                            .Location = New Point(Val(y.Width - (ctl.Left + ctl.Width)), ctl.Top)
                        End With
                    Next
                End If
            Next
        Next
    End Sub
    Sub ArchiveFiles()
        ' Disables all five editing buttons; nothing here enables them again.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False

        End If
    End Sub

End Class
