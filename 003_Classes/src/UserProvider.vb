' Provides the same type-ahead search as the customer control, but for supplier names. Each text
' change expands the control to 313 pixels and calls Provider(), which merges two name queries
' into the list. Picking an entry writes its name and id back and collapses the control to 25
' pixels, and BtnShow toggles between the two heights.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class UserProvider

    Public Cl As New ClsClasses

    ' Define a constant for the border thickness
    Private Const BorderThickness As Integer = 1

    ' Define a private field for the Calendar class
    Private Cal As Calendar
    Public Event TextChanged(sender As Object, e As EventArgs)

    Dim CalT As Integer = 0
    ''' <summary>
    ''' Proxies the inner search box, so setting Text from outside triggers a query and expands the
    ''' list.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return TxtSearchItem.Text
        End Get
        Set(value As String)
            TxtSearchItem.Text = value
        End Set
    End Property

    Protected Class Calendar
        Public Cl As New ClsClasses

        Public Sub New()
        End Sub
    End Class

    Sub Provider()

        Dim Ds3 As New DataSet

        Dim Ds4 As New DataSet


        Dim str3 As String
        Dim str4 As String


        ' Rows with FrmValueCust '1' come from ProviderCustomers. Invoice names come only from
        ' FrmValue codes 11, 12 and 13 and only where no linked record exists (PrCuID=0). The
        ' aliases keep both tables' columns matching for Merge.
        str3 = "SELECT DISTINCT PCName as CustomerName,ProviderCustomerID as PrCuID FROM ProviderCustomers WHERE   (PCName LIKE N'%' + @Search + '%') and FrmValueCust='1' and BranchID=@BranchID"
        str4 = "SELECT DISTINCT CustomerName,PrCuID  FROM AllInvoices WHERE   (CustomerName LIKE N'%' + @Search + '%') and FrmValue in (11,12,13) and BranchID=@BranchID and CustomerName<>'' and PrCuID=0"

        Dim da4 = New SqlDataAdapter(str3, SqlConstring)
        da4.SelectCommand.Parameters.AddWithValue("@Search", TxtSearchItem.Text)
        da4.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim da3 = New SqlDataAdapter(str4, SqlConstring)
        da3.SelectCommand.Parameters.AddWithValue("@Search", TxtSearchItem.Text)
        da3.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)

        ' Merge appends rows without removing duplicates, so a name present in both sources is
        ' listed twice, with its record id and with 0.
        da4.Fill(Ds3, "TBL")
        da3.Fill(Ds4, "TBL")
        Ds3.Tables("TBL").Merge(Ds4.Tables("TBL"))


        LisBSearch.DataSource = Ds3.Tables("TBL")
        LisBSearch.DisplayMember = "CustomerName"
        LisBSearch.ValueMember = "PrCuID"

        da4.Dispose()
        da3.Dispose()
    End Sub

    Private Sub TxtSearchItem_GotFocus(sender As Object, e As EventArgs) Handles TxtSearchItem.GotFocus


        ' Only the two culture strings shown switch the keyboard, and an Arabic switch failure is
        ' ignored.
        If currentLanguage = "ar-Sa" Then
            ' Set keyboard to Arabic when the control is focused
            Try

                Cl.SetKeyboardLanguage("AR")
            Catch ex As Exception
            End Try
        ElseIf currentLanguage = "en-Us" Then
            ' Set keyboard to English when the control is focused
            Cl.SetKeyboardLanguage("EN")
        End If

    End Sub

    Private Sub TxtSearchItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSearchItem.KeyUp
        ' Down moves focus from the search box into the list.
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Down
                LisBSearch.Focus()

        End Select

    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged

        Try
            ' Every keystroke re-runs both queries. Errors are swallowed, which keeps the last
            ' list.
            Me.Height = 313
            Provider()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub UserProvider_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSearchItem.Focus()
    End Sub

    Private Sub LisBSearch_DoubleClick(sender As Object, e As EventArgs) Handles LisBSearch.DoubleClick
        ' Setting the search text re-fires TextChanged, which expands the control to 313. The
        ' following height of 25 must come last to leave it collapsed.
        TxtSearchItem.Text = LisBSearch.Text
        TxtValue.Text = LisBSearch.SelectedValue
        Me.Height = 25
    End Sub

    Private Sub LisBSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles LisBSearch.KeyUp

        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtSearchItem.Text = LisBSearch.Text
                TxtValue.Text = LisBSearch.SelectedValue
                Me.Height = 25
        End Select
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' Only an exact height of 25 counts as collapsed. Any other height collapses to 25.
        If Me.Height = 25 Then
            Me.Height = 313
        Else
            Me.Height = 25
        End If
        TxtSearchItem.Focus()
    End Sub
End Class
