' Implements a collapsible multi-select picker whose selection is held in TxtValue as a
' comma-separated list of value numbers. FillTypeDoc loads the choices into the checked list when
' the control loads. All items are then checked, and BTNADD writes the checked values into
' TxtValue. Each change to TxtValue runs ShowSelectDoc, which shows a summary in TxtSearchItem and
' checks the items named in the text. Collapsing the control through BtnShow, select-all or
' leaving writes the checks back to TxtValue.
Option Strict Off
Public Class TypeDocment
    Public Event TextChanged As TextChangedEventHandler
    Public Delegate Sub TextChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Const BorderThickness As Integer = 1
    Private Cal As Calendar
    Public Cl As New ClsClasses
    ''' <summary>
    ''' Both accessors refresh the summary first. Assigning TxtValue.Text then raises its
    ''' TextChanged, which refreshes the summary again with the new value.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            ShowSelectDoc()
            Return TxtValue.Text
        End Get
        Set(ByVal value As String)
            ShowSelectDoc()
            TxtValue.Text = value
        End Set
    End Property
    Protected Class Calendar
        Public Sub New()

        End Sub

    End Class

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub ShowTypeDoc()
        ' Each comma-separated token is matched against the item values, and items not named in
        ' the text keep their current check state.
        Dim TypeData As Array = TxtValue.Text.Split(",")
        For i = 0 To TypeData.Length - 1
            CheckValues(TypeData(i))
        Next
    End Sub
    Public Sub FillTypeDoc()
            ' Any failure, such as an unreachable database, is swallowed and leaves the list
            ' unbound.
            Try
                Dim ds As New DataSet
                Dim ST As String
            ' Only rows with form value 4 and these value numbers are loaded, and MDDValueNo
            ' becomes each item's value.
            ST = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault WHERE MDDFrmValue=4 and MDDValueNo in (1,3,6,10,12,23,24,25,26,28,30,2,4,5,7,9,13,25,26,28,31) "
            Dim cmd As New SqlClient.SqlDataAdapter(ST, SqlConstring)
                cmd.Fill(ds, "TBL")
                CKBTypeDoc.DataSource = ds.Tables("TBL")
                If currentLanguage = "ar-Sa" Then
                    CKBTypeDoc.DisplayMember = "MDDName"
                ElseIf currentLanguage = "en-Us" Then
                    CKBTypeDoc.DisplayMember = "MDDNameEng"
                End If
                CKBTypeDoc.ValueMember = "MDDValueNo"
                cmd.Dispose()

            Catch ex As Exception
            End Try
        End Sub
    Private Sub UserControl2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            FillTypeDoc()
            ' Checking everything and then calling BTNADD starts the control with every loaded
            ' value written into TxtValue.
            CheckAll()
        BTNADD()
        CKBTypeDoc.Focus()


    End Sub

    Public Function Valdtion() As String
        Valdtion = ""
        For i = 0 To CKBTypeDoc.Items.Count - 1
            ' Moving SelectedIndex to i makes SelectedValue return item i's value, and it also
            ' moves the list's visible selection.
            CKBTypeDoc.SelectedIndex = i
            If CKBTypeDoc.GetItemChecked(i) = True Then
                If Valdtion = "" Then
                    Valdtion = CKBTypeDoc.SelectedValue
                Else
                    ' With items of values 1 and 3 checked the result is "1,3". With nothing
                    ' checked it stays empty.
                    Valdtion = Valdtion & "," & CKBTypeDoc.SelectedValue
                End If

            End If
        Next

    End Function

    Public Sub CheckAll()
            For i = 0 To CKBTypeDoc.Items.Count - 1
                CKBTypeDoc.SetItemChecked(i, True)
            Next
        End Sub
        Public Sub UNCheckAll()
            For i = 0 To CKBTypeDoc.Items.Count - 1
                CKBTypeDoc.SetItemChecked(i, False)
            Next
        End Sub


    Public Sub CheckValues(s As String)
        Try


            Dim i As Integer
            For i = 0 To CKBTypeDoc.Items.Count - 1
                CKBTypeDoc.SelectedIndex = i
                ' With Option Strict Off, the string can be compared with the object value. Only
                ' the first match is checked.
                If s = CKBTypeDoc.SelectedValue Then
                    CKBTypeDoc.SetItemChecked(i, True)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click

        ' Height 25 is the collapsed state and 401 the expanded one. Collapsing writes the checks
        ' back to TxtValue.
        If Height = 25 Then
            Height = 401
            CKBTypeDoc.SelectedIndex = 0
            CKBTypeDoc.Focus()
        Else
            Height = 25
            BTNADD()
            BtnShow.Focus()
        End If
    End Sub

    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        ShowSelectDoc()

    End Sub

    Public Sub ShowSelectDoc()

        ' An empty value shows the AllN message and skips syncing the checks.
        If TxtValue.Text = "" Then
            TxtSearchItem.Text = Cl.GetMsg("AllN")
            Exit Sub

        End If

        Dim TypeData As Array = TxtValue.Text.Split(",")

        ' A single value shows its name, looked up by value number for form 4. "1,3" splits into
        ' two tokens and shows MultiDoc instead.
        If TypeData.Length = 1 Then
            If currentLanguage = "ar-Sa" Then


                TxtSearchItem.Text = Cl.GetEnter6("MainDataDefault", "MDDName", "MDDValueNo", TypeData(0), "MDDFrmValue", "4")
            ElseIf currentLanguage = "en-Us" Then


                TxtSearchItem.Text = Cl.GetEnter6("MainDataDefault", "MDDNameEng", "MDDValueNo", TypeData(0), "MDDFrmValue", "4")

            End If

        ElseIf TypeData.Length > 1 Then
            TxtSearchItem.Text = Cl.GetMsg("MultiDoc")
        End If
        ' The items are re-checked only when the checked values differ from the text. Right after
        ' BTNADD has written them, they match and the pass is skipped.
        If Valdtion() <> TxtValue.Text Then

            ShowTypeDoc()
        End If
    End Sub
    Public Function BTNADD() As String
        BTNADD = ""
        For i = 0 To CKBTypeDoc.Items.Count - 1
            CKBTypeDoc.SelectedIndex = i
            If CKBTypeDoc.GetItemChecked(i) = True Then
                If BTNADD = "" Then
                    BTNADD = CKBTypeDoc.SelectedValue
                Else
                    BTNADD = BTNADD & "," & CKBTypeDoc.SelectedValue
                End If

            End If
        Next
        ' Writing TxtValue raises its TextChanged, and so runs ShowSelectDoc.
        TxtValue.Text = BTNADD

    End Function

    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        CheckAll()
        Height = 25
        BTNADD()

    End Sub

    Private Sub BtnUnSelect_Click(sender As Object, e As EventArgs) Handles BtnUnSelect.Click
        UNCheckAll()
        BTNADD()
        CKBTypeDoc.SelectedIndex = 0
        CKBTypeDoc.Focus()
    End Sub

    Private Sub UserBranches_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' Leaving the control collapses it and writes the current checks into TxtValue.
        Height = 25
        BTNADD()
    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged

    End Sub
End Class
