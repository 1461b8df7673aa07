' A user control for picking branches from a checked list, which keeps the choice as a
' comma-separated string of branch codes in TxtValue. On load, FillBranch binds the list to branch
' rows with BWType 0, and TxtValue is then seeded from BranchID. Each change to TxtValue runs
' ShowSelectBranch, which puts a caption into TxtSearchItem and checks the matching items. Leaving
' the control or toggling ChSelect runs BTNADD, which rebuilds TxtValue from the checked items, so
' text and check marks stay in step in both directions.
Imports System.Data.SqlClient


Public Class UserShowBranches
    Public Cl As New ClsClasses
    Public Event TextChanged(sender As Object, e As EventArgs)

    Private Const BorderThickness As Integer = 1

    ''' <summary>
    ''' Both accessors call ShowSelectBranch before touching TxtValue, so even reading Text
    ''' refreshes the caption. In the setter that refresh still sees the old value; the new value is
    ''' handled by the TxtValue.TextChanged handler.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            ' الحصول على قيمة النص المعروضة في TextBox
            ShowSelectBranch()
            Return Me.TxtValue.Text
        End Get
        Set(value As String)
            ' تعيين قيمة النص المعروضة في TextBox
            ShowSelectBranch()
            Me.TxtValue.Text = value
        End Set
    End Property


    Public Sub ShowBranch()
        ' For example, "3,7" checks the items with codes 3 and 7. Items that are already checked
        ' are never unchecked here, so this only adds checks.
        Dim strArr2 As Array = TxtValue.Text.Split(",")
        For index2 As Integer = 0 To strArr2.Length - 1
            CheckValues(strArr2(index2))
        Next
    End Sub


    Public Sub FillBranch()
        Try
            Dim ds As New DataSet
            Dim sql As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng " &
                                "FROM BranchsAndWarehouse " &
                                "WHERE BWType=0"
            Dim Branch As New SqlDataAdapter(sql, SqlConstring)
            Branch.Fill(ds, "TBL")
            CKBBranches.DataSource = ds.Tables("TBL")
            ' Any other currentLanguage value leaves DisplayMember unset. An exception from the
            ' query is swallowed, so the list can end up empty.
            If currentLanguage = "ar-Sa" Then
                CKBBranches.DisplayMember = "BWBrWaName"

            ElseIf currentLanguage = "en-Us" Then
                CKBBranches.DisplayMember = "BWBrWaNameEng"

            End If
            CKBBranches.ValueMember = "BWCode"
            Branch.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UserControl2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FillBranch()
        ' This must follow FillBranch, because setting TxtValue fires ShowSelectBranch, which
        ' needs the bound items to match codes against.
        Me.TxtValue.Text = BranchID
        CKBBranches.Focus()
    End Sub

    Public Function Valdtion() As String
        Dim Txtval As String = ""
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            ' SelectedValue only reads the current item, so each index is selected in turn; the
            ' selection ends on the last item.
            CKBBranches.SelectedIndex = i
            If CKBBranches.GetItemChecked(i) Then
                If Txtval = "" Then
                    Txtval = CKBBranches.SelectedValue
                Else
                    ' Codes are joined in list order, so checked codes 2 and 5 give "2,5".
                    Txtval = Txtval + "," & CKBBranches.SelectedValue
                End If
            End If
        Next
        Return Txtval
    End Function


    Public Sub CheckAll()
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SetItemChecked(i, True)
        Next
    End Sub
    Public Sub UNCheckAll()
        For index As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SetItemChecked(index, False)
        Next
    End Sub

    Sub CheckValues(s As String)
        Try
            Dim i As Integer
            For i = 0 To CKBBranches.Items.Count - 1
                CKBBranches.SelectedIndex = i
                ' Stops at the first item whose code equals s. A code with no matching item checks
                ' nothing.
                If s = CKBBranches.SelectedValue Then
                    CKBBranches.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        Me.ShowSelectBranch()
    End Sub

    Public Sub ShowSelectBranch()
        If TxtValue.Text = "" Then
            TxtSearchItem.Text = Cl.GetMsg("SelectBranch")
        Else
            Dim strArr1 As Array = TxtValue.Text.Split(",")
            ' A single code is shown by its looked-up name; several codes show the generic
            ' MultiBranch message instead.
            If strArr1.Length = 1 Then
                If currentLanguage = "ar-Sa" Then
                    TxtSearchItem.Text = Cl.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", strArr1(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    TxtSearchItem.Text = Cl.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", strArr1(0), "BWType", "0")
                End If


            ElseIf strArr1.Length > 1 Then
                TxtSearchItem.Text = Cl.GetMsg("MultiBranch")
            End If

            ' Text "2,5" with only 2 checked gives "2" here, so ShowBranch runs and adds 5.
            If Not Valdtion() = TxtValue.Text Then
                ShowBranch()
            End If
        End If
    End Sub

    Public Function BTNADD() As String
        Dim Txtval As String = ""
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SelectedIndex = i
            If CKBBranches.GetItemChecked(i) Then
                If Txtval = "" Then
                    Txtval = CKBBranches.SelectedValue
                Else
                    Txtval = Txtval + "," & CKBBranches.SelectedValue
                End If
            End If
        Next
        ' Writing TxtValue fires ShowSelectBranch, which refreshes the caption.
        Me.TxtValue.Text = Txtval
        Return Txtval
    End Function

    Private Sub UserBranches_Leave(sender As Object, e As EventArgs) Handles MyBase.Leave
        Me.BTNADD()
    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged

    End Sub

    Private Sub ChSelect_CheckedChanged(sender As Object, e As EventArgs) Handles ChSelect.CheckedChanged
        If ChSelect.Checked = True Then
            CheckAll()

        Else
            UNCheckAll()
            CKBBranches.SelectedIndex = 0
            CKBBranches.Focus()
        End If
        ' Syncs TxtValue to the new state; after unchecking everything it becomes empty, which
        ' shows the SelectBranch message.
        BTNADD()
    End Sub

    Private Sub CKBBranches_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CKBBranches.SelectedIndexChanged

    End Sub
End Class
