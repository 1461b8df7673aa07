' Lets the user pick an account from TreeAccount by typing part of its name, and holds the chosen
' AccID. Each edit of TxtSearchItem re-runs a LIKE query that fills LisBSearch. Choosing a row
' copies its name into TxtSearchItem and its AccID into TxtValue, then collapses the control. The
' control switches between 28 pixels (collapsed) and 318 pixels (list shown). currentLanguage
' picks the Arabic AccName or the English AccNameEng column throughout.
Imports System.Data.SqlClient

Public Class UserControl3

    Public Cl As New ClsClasses
    Dim CalT As Integer = 0

    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Protected Class Calendar

        Public Cl As New ClsClasses
    End Class
    Private Cal As Calendar
    Private Const BorderThickness As Integer = 1


    ''' <summary>
    ''' Both accessors first refresh TxtSearchItem from Cl.GetEnter4, using whatever TxtValue holds
    ''' at that moment. When currentLanguage is neither "ar-Sa" nor "en-Us", that refresh is
    ''' skipped.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            If currentLanguage = "ar-Sa" Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccName", "AccID", TxtValue.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtValue.Text)
            End If
            Return TxtValue.Text
        End Get
        Set(ByVal value As String)

            If currentLanguage = "ar-Sa" Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccName", "AccID", TxtValue.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtValue.Text)
            End If

            TxtValue.Text = value
        End Set
    End Property
    Public Sub New()

        InitializeComponent()

    End Sub
    Public Sub FILLcom()
        Account()
    End Sub
    ''' <summary>
    ''' Fills LisBSearch with leaf accounts (MainOrSub=1) whose name contains the search text. Any
    ''' exception is swallowed, so the list keeps its previous contents.
    ''' </summary>
    Public Sub Account()
        Try
            Dim ds As New DataSet
            Dim Str As String = ""
            If currentLanguage = "ar-Sa" Then
                Str = "SELECT DISTINCT AccID,AccName  FROM TreeAccount WHERE  (AccName LIKE @Search)   and MainOrSub=1"
            Else
                ' Aliasing AccNameEng as AccName lets DisplayMember stay "AccName" in both
                ' languages.
                Str = "SELECT DISTINCT AccID,AccNameEng as AccName FROM TreeAccount WHERE  (AccNameEng LIKE @Search) and MainOrSub=1"
            End If
            Dim da As New SqlDataAdapter(Str, SqlConstring)
            ' The text is wrapped in wildcards, so "cash" becomes "%cash%". An empty box gives
            ' "%%", which matches every row with a non-null name.
            da.SelectCommand.Parameters.AddWithValue("@Search", "%" & TxtSearchItem.Text & "%")
            da.Fill(ds, "TBL")

            LisBSearch.DataSource = ds.Tables("TBL")
            LisBSearch.DisplayMember = "AccName"
            LisBSearch.ValueMember = "AccID"

            da.Dispose()
        Catch ex As Exception

        End Try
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
    ''' <summary>
    ''' Clearing the name also clears the selected AccID.
    ''' </summary>
    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged
        Try
            If TxtSearchItem.Text = "" Then
                TxtValue.Text = ""
            End If
            ' GetValType sets FrmTypeR1; the value "NS" keeps the control collapsed while typing.
            If (FrmTypeR1 = "NS") Then
                Me.Height = 28
            Else
                Me.Height = 318
            End If


            ' A selection copies LisBSearch.Text into this box. This equality check stops that
            ' copy from triggering a requery.
            If TxtSearchItem.Text = LisBSearch.Text Then

            Else
                FILLcom()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UserControl3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSearchItem.Focus()
    End Sub

    Private Sub LisBSearch_DoubleClick(sender As Object, e As EventArgs) Handles LisBSearch.DoubleClick


    End Sub

    ''' <summary>
    ''' The Down arrow moves focus into the result list so it can be browsed with the keyboard.
    ''' </summary>
    Private Sub TxtSearchItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSearchItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Down
                LisBSearch.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter commits the highlighted row the same way a mouse click does. Focusing TxtValue before
    ''' sending Tab moves focus on to the control after it.
    ''' </summary>
    Private Sub LisBSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles LisBSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSearchItem.Text = Me.LisBSearch.Text

                TxtValue.Text = LisBSearch.SelectedValue
                Me.Height = 28
                TxtValue.Focus()
                SendKeys.Send("{Tab}")
        End Select
    End Sub

    ''' <summary>
    ''' Toggles the list open or closed. The query runs only when the list has no rows yet.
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


    Dim FrmR As String
    Dim FrmTypeR1 As String
    Function GetVal(ByVal Frm As String)
        FrmR = Frm
    End Function
    Function GetValType(ByVal FrmType As String)
        FrmTypeR1 = FrmType
    End Function

    ''' <summary>
    ''' Rejects every key except digits, Enter, Backspace and Chr(0), so TxtValue accepts only
    ''' numeric AccIDs. For example, 'a' is dropped.
    ''' </summary>
    Private Sub TxtValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtValue.KeyPress


        If Not (e.KeyChar = Chr(Keys.Enter)) Then
            If Not (e.KeyChar = Chr(0)) Then
                If Not (e.KeyChar = Chr(Keys.Back)) Then
                    If Not (IsNumeric(e.KeyChar)) Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter on an empty value sends focus back to the search box; otherwise it moves to the next
    ''' control.
    ''' </summary>
    Private Sub TxtValue_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtValue.KeyUp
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
    ''' Resolves the name for a hand-typed AccID. If the resolved name is blank, the ID is cleared
    ''' and focus returns to the search box.
    ''' </summary>
    Private Sub TxtValue_Leave(sender As Object, e As EventArgs) Handles TxtValue.Leave


        If TxtValue.Text <> "" Then
            If currentLanguage = "ar-Sa" Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccName", "AccID", TxtValue.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtSearchItem.Text = Cl.GetEnter4("TreeAccount", "AccNameEng", "AccID", TxtValue.Text)
            End If
        End If
        If TxtSearchItem.Text.Trim = "" Then
            TxtValue.Text = ""
            TxtSearchItem.Focus()
        End If
        Me.Height = 28
    End Sub

    ''' <summary>
    ''' Keeps the two boxes consistent. Clearing the ID blanks the name, which in turn raises
    ''' TxtSearchItem_TextChanged.
    ''' </summary>
    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        If (TxtValue.Text = "") Then
            TxtSearchItem.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A click commits the row under the mouse, as Enter does in LisBSearch_KeyUp. The control then
    ''' collapses and three Tab keystrokes are queued.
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
