' A searchable account picker: typing part of an account name into TxtSearchItem fills LisBSearch
' with matching TreeAccount rows whose MainOrSub is 1. Choosing a row puts its name in
' TxtSearchItem and its AccID in TxtValue. The control's height records whether it is open: 28
' shows only the input row and 318 also shows the list. currentLanguage chooses AccName or
' AccNameEng, and an AccID typed straight into TxtValue is turned back into a name when focus
' leaves it. Call GetValType before typing starts, because the "NS" type keeps the list collapsed.
Imports System.ComponentModel
Imports System.Data.SqlClient

Public Class UserControl2
    Public Cl As New ClsClasses
    Dim CalT As Integer = 0

    ' Declare the events.
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    'Override properties of usercontrol
    Private Const BorderThickness As Integer = 1
    Private Cal As Calendar

    ''' <summary>
    ''' Text returns the AccID, not the shown name. Both Get and Set first rewrite TxtSearchItem
    ''' from a lookup keyed on the current TxtValue, so even reading Text has that side effect.
    ''' Neither accessor does a lookup when currentLanguage is some other value.
    ''' </summary>
    Public Overrides Property Text() As String

        Get
            If (currentLanguage = "ar-Sa") Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccName", "AccID", TxtValue.Text)
            ElseIf (currentLanguage = "en-Us") Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtValue.Text)
            End If


            Return TxtValue.Text
        End Get
        Set(ByVal value As String)
            If (currentLanguage = "ar-Sa") Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccName", "AccID", TxtValue.Text)
            ElseIf (currentLanguage = "en-Us") Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtValue.Text)
            End If

            TxtValue.Text = value
        End Set

    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub FILLcom()
        Account()

    End Sub
    ''' <summary>
    ''' The search text is wrapped in % so it matches anywhere in the name. Any error is swallowed,
    ''' so the list keeps its previous rows.
    ''' </summary>
    Sub Account()
        Try
            Dim DsUSER As New DataSet

            Dim STRSQL As String

            STRSQL = ""
            If (currentLanguage = "ar-Sa") Then

                STRSQL = "SELECT DISTINCT AccID,AccName  FROM TreeAccount WHERE  (AccName LIKE @Search)   and MainOrSub=1"
            Else
                ' Any language other than ar-Sa gets the English query. Aliasing AccNameEng as
                ' AccName lets the DisplayMember set below work for both queries.
                STRSQL = "SELECT DISTINCT AccID,AccNameEng as AccName FROM TreeAccount WHERE  (AccNameEng LIKE @Search) and MainOrSub=1"
            End If
            Dim DADUSER As SqlDataAdapter
            DADUSER = New SqlDataAdapter(STRSQL, SqlConstring)
            DADUSER.SelectCommand.Parameters.AddWithValue("@Search", "%" & TxtSearchItem.Text & "%")
            DADUSER.Fill(DsUSER, "TBL")
            LisBSearch.DataSource = DsUSER.Tables("TBL")
            LisBSearch.DisplayMember = "AccName"
            LisBSearch.ValueMember = "AccID"
            DADUSER.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtSearchItem_GotFocus(sender As Object, e As EventArgs) Handles TxtSearchItem.GotFocus
        If (currentLanguage = "ar-Sa") Then
            Try
                Cl.SetKeyboardLanguage("AR")
            Catch ex As Exception
            End Try

        ElseIf (currentLanguage = "en-Us") Then
            Cl.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged
        Try
            ' Clearing the name also clears the id. TxtValue_TextChanged does the reverse, so the
            ' two boxes are emptied together.
            If (TxtSearchItem.Text = "") Then
                TxtValue.Text = ""
            End If

            If (FrmTypeR = "NS") Then
                Me.Height = 28

            Else
                Me.Height = 318
            End If
            ' Picking a row copies the list text into this box, which raises this event again.
            ' Skipping the refill in that case keeps the query from rerunning and replacing the
            ' list under the selection.
            If (TxtSearchItem.Text = LisBSearch.Text) Then
                Return
            Else
                FILLcom()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UserControl2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSearchItem.Focus()
    End Sub

    Private Sub TxtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtValue.KeyPress
        ' Only Enter (13), NUL (0), Backspace (8) and digit keys reach TxtValue, so it can only
        ' ever hold a numeric AccID.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 0 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub LisBSearch_DoubleClick(sender As Object, e As EventArgs) Handles LisBSearch.DoubleClick

    End Sub

    Private Sub TxtSearchItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchItem.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Down moves into the list so a row can be picked with the keyboard.
            Case Keys.Down
                LisBSearch.Focus()


        End Select

    End Sub

    Private Sub LisBSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LisBSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter copies the row's name and AccID and collapses the list. It then focuses
            ' TxtValue and sends Tab to move on to the next control.
            Case Keys.Enter

                TxtSearchItem.Text = LisBSearch.Text
                TxtValue.Text = LisBSearch.SelectedValue

                Me.Height = 28
                TxtValue.Focus()
                SendKeys.Send("{Tab}")

        End Select

    End Sub

    ''' <summary>
    ''' Toggles between the collapsed and open heights. The database is queried here only when the
    ''' list is still empty.
    ''' </summary>
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        If Me.Height = 28 Then
            Me.Height = 318
            If LisBSearch.Items.Count = 0 Then
                FILLcom()
            End If
        Else
            Me.Height = 28
        End If
        TxtSearchItem.Focus()
    End Sub
    Protected Class Calendar
        Public Cl As New ClsClasses
    End Class
    Dim FrmR As String
    Dim FrmTypeR As String
    Public Function GetVal(ByVal Frm As String)
        FrmR = Frm
    End Function

    ''' <summary>
    ''' The stored type is read in TxtSearchItem_TextChanged, where "NS" keeps the height at 28
    ''' while typing.
    ''' </summary>
    Public Function GetValType(ByVal FrmType As String)
        FrmTypeR = FrmType
    End Function



    Private Sub TxtValue_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtValue.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter

                If TxtValue.Text.Trim = "" Then
                    TxtSearchItem.Focus()
                Else

                    SendKeys.Send("{Tab}")

                End If

        End Select
    End Sub
    ''' <summary>
    ''' A typed AccID is resolved with the same MainOrSub = 1 filter that the list uses. If no name
    ''' comes back, the id is cleared and focus returns to the search box. The control always
    ''' collapses on leave.
    ''' </summary>
    Private Sub TxtValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtValue.Leave
        If (TxtValue.Text <> "") Then
            If (currentLanguage = "ar-Sa") Then
                TxtSearchItem.Text = Cl.GetEnter6("TreeAccount", "AccName", "AccID", TxtValue.Text, "MainOrSub", "1")
            ElseIf (currentLanguage = "en-Us") Then
                TxtSearchItem.Text = Cl.GetEnter6("TreeAccount", "AccNameEng", "AccID", TxtValue.Text, "MainOrSub", "1")
            End If

        End If
        If TxtSearchItem.Text.Trim = "" Then
            TxtValue.Text = ""
            TxtSearchItem.Focus()
        End If

        Me.Height = 28
    End Sub

    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        If (TxtValue.Text = "") Then
            TxtSearchItem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A mouse pick copies the row the same way as Enter, but it sends three Tabs instead of
    ''' focusing TxtValue first.
    ''' </summary>
    Private Sub LisBSearch_MouseClick(sender As Object, e As MouseEventArgs) Handles LisBSearch.MouseClick
        TxtSearchItem.Text = LisBSearch.Text
        TxtValue.Text = LisBSearch.SelectedValue

        Me.Height = 28
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
    End Sub
End Class
