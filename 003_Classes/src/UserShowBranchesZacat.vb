' A user control for picking several branches from a checked list, holding the choice in TxtValue
' as comma-separated branch codes and a readable summary in TxtSearchItem. On load the list is
' filled from the database and TxtValue is seeded with BranchID. Each TxtValue change runs
' ShowSelectBranch, which refreshes the summary and re-checks matching items when the checked set
' differs from the text. Leaving the control or toggling ChSelect writes the checked codes back
' into TxtValue through BTNADD.
Imports System.Data
Imports System.Data.SqlClient

Public Class UserShowBranchesZacat
    Public Cl As New ClsClasses
    Private Const BorderThickness As Integer = 1
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Both accessors run ShowSelectBranch first; the setter then fires TxtValue.TextChanged, so
    ''' the summary refreshes again with the new value.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            ShowSelectBranch()
            Return TxtValue.Text
        End Get
        Set(ByVal value As String)
            ShowSelectBranch()
            TxtValue.Text = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub ShowBranch()
        ' For "3,7" this checks codes 3 and 7 in turn; CheckValues only ever checks items, so
        ' items already checked stay checked.
        Dim Data As Array = TxtValue.Text.Split(","c)
        For i As Integer = 0 To Data.Length - 1
            CheckValues(Data(i))
        Next
    End Sub
    Public Sub FillBranch()
        Try
            Dim DS As New DataSet
            Dim quary As String
            ' Only branches (BWType=0) listed in SettingZacat for this computer's name are
            ' offered.
            quary = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse WHERE BWType=0 and BWCode in (Select BranchID from SettingZacat Where DeviceName=@DeviceName)"
            Dim da As New SqlDataAdapter(quary, SqlConstring)
            da.SelectCommand.Parameters.AddWithValue("@DeviceName", My.Computer.Name)
            da.Fill(DS, "TBL")
            Me.CKBBranches.DataSource = DS.Tables("TBL")
            ' With any other currentLanguage value the DisplayMember is left unset.
            If currentLanguage = "ar-Sa" Then
                Me.CKBBranches.DisplayMember = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                Me.CKBBranches.DisplayMember = "BWBrWaNameEng"
            End If
            Me.CKBBranches.ValueMember = "BWCode"
            da.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub UserControl2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillBranch()
        ' Set after FillBranch so the TextChanged handler can check items in an already filled
        ' list.
        TxtValue.Text = BranchID
        CKBBranches.Focus()
    End Sub

    Public Function Valdtion() As String
        Dim str As String = ""
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            ' SelectedIndex is moved onto each item so SelectedValue can be read, leaving the last
            ' item selected afterwards.
            CKBBranches.SelectedIndex = i
            If CKBBranches.GetItemChecked(i) Then
                If str = "" Then
                    str = CKBBranches.SelectedValue
                Else
                    str = str & "," & CKBBranches.SelectedValue
                End If
            End If
        Next
        ' Codes come out in list order, not in the order typed into TxtValue.
        Return str
    End Function
    Public Sub CheckAll()
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SetItemChecked(i, True)
        Next
    End Sub
    Public Sub UNCheckAll()
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SetItemChecked(i, False)
        Next
    End Sub
    Public Sub CheckValues(s As String)
        Try
            For i As Integer = 0 To CKBBranches.Items.Count - 1
                CKBBranches.SelectedIndex = i
                ' The first item whose code matches s is checked and the search stops.
                If s = CKBBranches.SelectedValue Then
                    CKBBranches.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        ShowSelectBranch()
    End Sub
    Public Sub ShowSelectBranch()
        If TxtValue.Text = "" Then
            TxtSearchItem.Text = Cl.GetMsg("SelectBranch")
        Else
            Dim sArr As Array = TxtValue.Text.Split(","c)

            ' One code shows that branch's name in the current language; more than one shows the
            ' MultiBranch message.
            If sArr.Length = 1 Then
                If currentLanguage = "ar-Sa" Then
                    TxtSearchItem.Text = Cl.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", sArr(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    TxtSearchItem.Text = Cl.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", sArr(0), "BWType", "0")
                End If
            ElseIf sArr.Length > 1 Then
                TxtSearchItem.Text = Cl.GetMsg("MultiBranch")
            End If
            ' Because Valdtion uses list order, a TxtValue of "7,3" when 3 is listed first
            ' compares unequal to "3,7" and ShowBranch runs again; with nothing checked, Valdtion
            ' returns "" and every code is checked.
            If Valdtion() <> TxtValue.Text Then
                ShowBranch()
            End If
        End If
    End Sub

    Public Function BTNADD() As String
        Dim str As String = ""
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SelectedIndex = i
            If CKBBranches.GetItemChecked(i) Then
                If str = "" Then
                    str = CKBBranches.SelectedValue
                Else
                    str = str & "," & CKBBranches.SelectedValue
                End If
            End If
        Next
        ' Writing TxtValue fires TextChanged, and ShowSelectBranch then finds the text equal to
        ' Valdtion and skips ShowBranch.
        TxtValue.Text = str
        Return str
    End Function

    Private Sub UserBranches_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' Commits the checked items to TxtValue whenever focus leaves the control.
        BTNADD()
    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged
    End Sub

    Private Sub ChSelect_CheckedChanged(sender As Object, e As EventArgs) Handles ChSelect.CheckedChanged
        If ChSelect.Checked = True Then
            CheckAll()
        Else
            UNCheckAll()
            ' After clearing, the highlight returns to the first item before the empty selection
            ' is committed.
            CKBBranches.SelectedIndex = 0
            CKBBranches.Focus()
        End If
        BTNADD()
    End Sub

    Private Sub CKBBranches_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CKBBranches.SelectedIndexChanged

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
    End Sub

End Class
