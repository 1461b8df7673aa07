' A searchable account picker. Typing in the search box expands the control and fills the list
' with sub-accounts of the current branch whose name contains the typed text. Picking an entry by
' double-click or Enter copies its name into the search box and its ID into TxtValue, then shrinks
' the control to 25 pixels. The button switches between the 25 and 313 heights.
Imports System.Data.SqlClient
Imports Classes.ModClasses

Public Class UserAccount
    Public Cl As New ClsClasses
    Dim CalT As Integer = 0
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private Const BorderThickness As Integer = 1
    Private Cal As Calendar

    Protected Class Calendar
        Public Cl As New ClsClasses
    End Class

    ''' <summary>
    ''' The control's Text reads and writes the search box, so setting it from outside also triggers
    ''' a search.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return TxtSearchItem.Text
        End Get
        Set(ByVal value As String)
            TxtSearchItem.Text = value
        End Set
    End Property

    Sub Account()
        Dim ds As New DataSet
        Dim cmbstr As String = ""
        ' For any other language the query stays empty and Fill throws; TextChanged's empty Catch
        ' swallows that.
        If currentLanguage = "ar-Sa" Then
            cmbstr = "SELECT DISTINCT AccID,AccName FROM TreeAccount WHERE   (AccName LIKE @Search) and MainOrSub=1 and  AccID in (Select AccID from AccountBalance where BranchID=@BranchID) "
        ElseIf currentLanguage = "en-Us" Then
            cmbstr = "SELECT DISTINCT AccID,AccNameEng as AccName FROM TreeAccount WHERE   (AccNameEng LIKE @Search) and MainOrSub=1 and  AccID in (Select AccID from AccountBalance where BranchID=@BranchID) "
        End If
        Dim Da As New SqlClient.SqlDataAdapter(cmbstr, SqlConstring)
        ' Wrapping the text in wildcards matches it anywhere in the name, e.g. "cash" becomes
        ' "%cash%".
        Da.SelectCommand.Parameters.AddWithValue("@Search", "%" & Me.TxtSearchItem.Text & "%")
        Da.SelectCommand.Parameters.AddWithValue("@BranchID", ModClasses.BranchID)
        Da.Fill(ds, "TBL")
        ' Each row shows the account name and uses AccID as its selected value, which the
        ' selection handlers copy into TxtValue.
        Me.LisBSearch.DataSource = ds.Tables("TBL")
        Me.LisBSearch.DisplayMember = "AccName"
        Me.LisBSearch.ValueMember = "AccID"
        Da.Dispose()
    End Sub

    Private Sub TxtSearchItem_GotFocus(sender As Object, e As EventArgs) Handles TxtSearchItem.GotFocus
        If currentLanguage = "ar-Sa" Then
            Try
                Cl.SetKeyboardLanguage("AR")
            Catch ex As Exception
            End Try

        ElseIf currentLanguage = "en-Us" Then
            Cl.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub TxtSearchItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSearchItem.KeyPress
    End Sub

    Private Sub TxtSearchItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSearchItem.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Down
                LisBSearch.Focus()

        End Select
    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged
        Try
            ' The control expands before querying so the results are visible.
            Height = 313
            Account()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UserControl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSearchItem.Focus()
    End Sub

    Private Sub LisBSearch_DoubleClick(sender As Object, e As EventArgs) Handles LisBSearch.DoubleClick
        TxtSearchItem.Text = LisBSearch.Text
        TxtValue.Text = LisBSearch.SelectedValue
        ' This must follow the text assignment, because that assignment fires TextChanged, which
        ' expands to 313 and searches again.
        Height = 25
    End Sub

    Private Sub LisBSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles LisBSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Return
                TxtSearchItem.Text = LisBSearch.Text
                TxtValue.Text = LisBSearch.SelectedValue
                Height = 25

        End Select

    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' A height of exactly 25 counts as collapsed; any other height collapses.
        If Height = 25 Then
            Height = 313
        Else
            Height = 25
        End If
    End Sub
End Class
