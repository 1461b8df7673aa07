''' <summary>
''' A collapsible branch picker. A checked list holds the BranchsAndWarehouse rows with BWType 0,
''' and TxtValue holds the checked BWCode values joined by commas. On load the list is filled and
''' TxtValue is seeded from BranchID. Each change to TxtValue refreshes the caption in TxtSearchItem
''' and checks the matching items. Collapsing the control to height 25, through the show button,
''' select-all or leaving the control, writes the checked codes back into TxtValue through BTNADD.
''' The Text property reads and writes TxtValue.
''' </summary>
Public Class UserBranches
    Public Cl As New ClsClasses
    Public Event TextChanged(sender As Object, e As EventArgs)
    Const BorderThickness = 1
#Region "Class Cal"
    Protected Class Calendar

    End Class
    Private Cal As Calendar
#End Region

#Region "Contsctor"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Show Branch"
    Public Sub ShowBranch()

        ' Splitting "3,7" gives "3" and "7", and CheckValues checks each one. Items already
        ' checked are never unchecked here.
        Dim words As Array = TxtValue.Text.Split(New Char() {","c})
        For r As Integer = 0 To words.Length - 1

            CheckValues(words(r))
        Next r
    End Sub
#End Region

#Region "Fill All Branch"
    Sub FillBranch()
        Try
            Dim DTH As New DataSet
            Dim S As String
            S = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse WHERE BWType=0"
            Dim ad As New SqlClient.SqlDataAdapter(S, SqlConstring)
            ad.Fill(DTH, "TBL")
            CKBBranches.DataSource = DTH.Tables("TBL")
            ' DisplayMember follows currentLanguage, and for any value other than these two it is
            ' left unset. ValueMember BWCode is what every SelectedValue read in this class
            ' returns.
            If currentLanguage = "ar-Sa" Then
                CKBBranches.DisplayMember = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                CKBBranches.DisplayMember = "BWBrWaNameEng"
            End If
            CKBBranches.ValueMember = "BWCode"
            ad.Dispose()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Form Load"
    Private Sub UserControl2_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillBranch()
        ' This must run after FillBranch, because the TextChanged it raises checks items only when
        ' the list is already bound.
        TxtValue.Text = BranchID
        CKBBranches.Focus()
    End Sub
#End Region

#Region "Validation"
    Function Valdtion() As String
        Valdtion = ""
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            ' Moving SelectedIndex onto each row is how the loop reads that row's BWCode through
            ' SelectedValue, and it leaves the last row selected. Checked codes 2 and 5 give
            ' "2,5", in list order.
            CKBBranches.SelectedIndex = i
            If CKBBranches.GetItemChecked(i) Then
                If Valdtion = "" Then
                    Valdtion = CKBBranches.SelectedValue
                Else
                    Valdtion = Valdtion & "," & CKBBranches.SelectedValue
                End If
            End If
        Next
    End Function
#End Region

#Region "Check & UnCheck Text"

    Sub CheckAll()
        For C As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SetItemChecked(C, True)
        Next
    End Sub
    Sub UNCheckAll()
        For C As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SetItemChecked(C, False)
        Next
    End Sub
#End Region

#Region "Check Values"
    Sub CheckValues(ByVal s As String)
        Try
            Dim l As Integer

            For l = 0 To CKBBranches.Items.Count - 1

                ' The same selection trick is used for reading. Exit For stops at the first match,
                ' so if a code appears twice only its first row is checked, and any error is
                ' swallowed.
                CKBBranches.SelectedIndex = l

                If s = CKBBranches.SelectedValue Then
                    CKBBranches.SetItemChecked(l, True)
                    Exit For
                End If

            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Show & Hide Button"
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' Height 25 is collapsed and 401 is expanded. Collapsing commits the checks to TxtValue.
        If Me.Height = 25 Then
            Me.Height = 401
            Me.CKBBranches.SelectedIndex = 0
            CKBBranches.Focus()
        Else
            Me.Height = 25
            BTNADD()
            BtnShow.Focus()
        End If
    End Sub


    Private Sub TxtValue_TextChanged(sender As Object, e As EventArgs) Handles TxtValue.TextChanged
        ShowSelectBranch()
    End Sub
#End Region

#Region "Show Select Branch Name"
    Sub ShowSelectBranch()
        If TxtValue.Text = "" Then
            TxtSearchItem.Text = Cl.GetMsg("SelectBranch")
        Else
            Dim words As Array = TxtValue.Text.Split(New Char() {","c})
            If words.Length = 1 Then
                If currentLanguage = "ar-Sa" Then
                    TxtSearchItem.Text = Cl.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", words(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    TxtSearchItem.Text = Cl.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", words(0), "BWType", "0")
                End If
            ElseIf words.Length > 1 Then
                TxtSearchItem.Text = Cl.GetMsg("MultiBranch")
            End If
            ' If the checked list gives "2,5" but TxtValue reads "5,2" or "2", ShowBranch
            ' re-checks the listed codes without first clearing the others.
            If Not Valdtion() = TxtValue.Text Then
                ShowBranch()
            End If
        End If
    End Sub
#End Region

#Region "List Value Box & Txt Value"
    Function BTNADD() As String
        BTNADD = ""
        For i As Integer = 0 To CKBBranches.Items.Count - 1
            CKBBranches.SelectedIndex = i
            If CKBBranches.GetItemChecked(i) Then
                If BTNADD = "" Then
                    BTNADD = CKBBranches.SelectedValue
                Else
                    BTNADD = BTNADD & "," & CKBBranches.SelectedValue
                End If
            End If
        Next
        ' The assignment raises TextChanged when the text differs, which refreshes the caption.
        ' The same string is returned.
        TxtValue.Text = BTNADD

    End Function
#End Region

#Region "Select All"
    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        CheckAll()
        ' The control collapses first, then the checks are committed.
        Me.Height = 25
        BTNADD()
    End Sub
#End Region

#Region "UnSelect All"
    Private Sub BtnUnSelect_Click(sender As Object, e As EventArgs) Handles BtnUnSelect.Click
        UNCheckAll()
        BTNADD()
        Me.CKBBranches.SelectedIndex = 0
        CKBBranches.Focus()
    End Sub
#End Region

#Region "Leave User"
    Private Sub UserBranches_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        Me.Height = 25
        BTNADD()
    End Sub
#End Region

#Region "Property"
    Public Overrides Property Text() As String
        Get
            ' Reading Text also refreshes the caption and the checks.
            ShowSelectBranch()
            Return TxtValue.Text
        End Get
        Set(ByVal value As String)
            ' This call acts on the old value. When the new value differs, the assignment's
            ' TextChanged runs it again for the new one.
            ShowSelectBranch()
            TxtValue.Text = value
        End Set
    End Property

#End Region

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged

    End Sub
End Class
