''' <summary>
''' A search box for customer or provider names. Typing expands the control to height 313 and reruns
''' two parameterised LIKE queries for the current BranchID: one on ProviderCustomers, and one on
''' AllInvoices names whose PrCuID is 0. Their rows are merged into LisBSearch. Choosing an entry by
''' double-click or Enter copies its name into TxtSearchItem and its PrCuID into TxtValue, then
''' collapses the control to height 25. The Text property exposes the search text, not the chosen
''' ID.
''' </summary>
Public Class UserCusProv
    Public Cl As New ClsClasses
    Dim CalT As Integer = 0
    Public Event TextChanged(sender As Object, e As EventArgs)
    Const BorderThickness = 1
#Region "Class Calendar"
    Protected Class Calendar
        Public Cl As New ClsClasses
    End Class
    Private Cal As Calendar
#End Region


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "All Provider or Customer"
    Sub AllProviderOrCustomer()

        Dim DTH As New DataSet
        Dim DTHFC As New DataSet
        Dim S As String
        Dim F As String
        ' Both queries alias their columns to CustomerName and PrCuID so Merge lines the rows up
        ' by column name. DISTINCT applies within each query only, so the merged list can repeat a
        ' name.
        S = "SELECT DISTINCT PCName as CustomerName,ProviderCustomerID as PrCuID  FROM ProviderCustomers WHERE   (PCName LIKE N'%' + @Search + N'%') and BranchID=@BranchID"
        ' These are non-empty invoice names that have no customer ID, so each of them comes back
        ' with value 0.
        F = "SELECT DISTINCT CustomerName,PrCuID  FROM AllInvoices WHERE   (CustomerName LIKE N'%' + @Search + N'%') and BranchID=@BranchID and CustomerName<>'' and PrCuID=0"
        Dim ad As New SqlClient.SqlDataAdapter(S, SqlConstring)
        ' The text is wrapped in % on both sides, so "ali" matches anywhere in a name, and empty
        ' text matches every non-null name.
        ad.SelectCommand.Parameters.AddWithValue("@Search", TxtSearchItem.Text)
        ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim adF As New SqlClient.SqlDataAdapter(F, SqlConstring)
        adF.SelectCommand.Parameters.AddWithValue("@Search", TxtSearchItem.Text)
        adF.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ad.Fill(DTH, "TBL")
        adF.Fill(DTHFC, "TBL")
        ' The invoice rows are appended after the ProviderCustomers rows.
        DTH.Tables("TBL").Merge(DTHFC.Tables("TBL"))
        LisBSearch.DataSource = DTH.Tables("TBL")
        LisBSearch.DisplayMember = "CustomerName"
        LisBSearch.ValueMember = "PrCuID"
        ad.Dispose()
        adF.Dispose()
    End Sub

#End Region

#Region "Text Got Focus"
    Private Sub TxtSearchItem_GotFocus(sender As Object, e As EventArgs) Handles TxtSearchItem.GotFocus
        If currentLanguage = "ar-Sa" Then
            Try
                ' Only the Arabic switch has its errors swallowed.
                Cl.SetKeyboardLanguage("AR")
            Catch ex As Exception
            End Try
        ElseIf currentLanguage = "en-Us" Then
            Cl.SetKeyboardLanguage("EN")
        End If
    End Sub
#End Region

#Region "Text Key Down"
    Private Sub TxtSearchItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSearchItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Down
                LisBSearch.Focus()
        End Select
    End Sub
#End Region

#Region "Text Changed"
    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged
        Try
            ' The control expands before the query runs. If the query fails, the exception is
            ' swallowed and the previous list stays.
            Me.Height = 313
            AllProviderOrCustomer()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Form Load"
    Private Sub UserCusProv_Load(sender As Object, e As EventArgs) Handles Me.Load
        TxtSearchItem.Focus()
    End Sub
#End Region

#Region "Combo Double Click"
    Private Sub LisBSearch_DoubleClick(sender As Object, e As EventArgs) Handles LisBSearch.DoubleClick
        ' Setting the text raises TextChanged, which expands the control and re-queries. The
        ' height assignment must stay last so the control ends up collapsed.
        TxtSearchItem.Text = LisBSearch.Text
        TxtValue.Text = LisBSearch.SelectedValue
        Me.Height = 25
    End Sub
#End Region

#Region "Internal List Key Up"
    Private Sub LisBSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles LisBSearch.KeyUp
        ' Errors are skipped, so Enter on an empty list does nothing visible.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSearchItem.Text = LisBSearch.Text
                TxtValue.Text = LisBSearch.SelectedValue
                Me.Height = 25
        End Select
    End Sub
#End Region

#Region "Show and Hide Button"
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        If Me.Height = 25 Then
            Me.Height = 313
        Else
            Me.Height = 25
        End If
        ' Focus returns to the search box whether the control opened or closed.
        TxtSearchItem.Focus()
    End Sub
#End Region

#Region "Text Property"
    Public Overrides Property Text() As String
        Get
            Return TxtSearchItem.Text
        End Get
        Set(ByVal value As String)
            TxtSearchItem.Text = value
        End Set
    End Property
#End Region
End Class
