' Provides a type-ahead search box for customer names that fills a drop-down list from the
' database and collapses back to a single row once a name is picked. Every change to the search
' text expands the control to 313 pixels and runs Customer(). Customer() combines names from two
' sources into one list. Choosing an entry by double-click or Enter copies its name into the
' search box and its id into TxtValue, then shrinks the control to 25 pixels. BtnShow switches
' between the two heights.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Public Class UserCustomer
    Public Cl As New ClsClasses

    ' Define a constant for the border thickness
    Private Const BorderThickness As Integer = 1

    ' Define a private field for the Calendar class
    Private Cal As Calendar
    Public Event TextChanged(sender As Object, e As EventArgs)

    Dim CalT As Integer = 0
    ''' <summary>
    ''' Reads and writes the inner search box. Setting it raises TxtSearchItem.TextChanged, so
    ''' assigning Text from outside also re-queries and expands the list.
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

    Sub Customer()

        Dim Ds3 As New DataSet

        Dim Ds4 As New DataSet


        Dim str3 As String
        Dim str4 As String


        ' str3 takes names from ProviderCustomers whose FrmValueCust is '0'. str4 takes names
        ' typed directly on invoices with the listed FrmValue codes that have no linked record
        ' (PrCuID=0). Both queries name their columns CustomerName and PrCuID so the two tables
        ' line up in Merge.
        str3 = "SELECT DISTINCT PCName as CustomerName,ProviderCustomerID as PrCuID FROM ProviderCustomers WHERE   (PCName LIKE N'%' + @Search + '%') and FrmValueCust='0' and BranchID=@BranchID"
        str4 = "SELECT DISTINCT CustomerName,PrCuID FROM AllInvoices WHERE   (CustomerName LIKE N'%' + @Search + '%') and FrmValue in (8,9,10,30,38) and BranchID=@BranchID and CustomerName<>'' and PrCuID=0"

        Dim da4 = New SqlDataAdapter(str3, SqlConstring)
        da4.SelectCommand.Parameters.AddWithValue("@Search", TxtSearchItem.Text)
        da4.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Dim da3 = New SqlDataAdapter(str4, SqlConstring)
        da3.SelectCommand.Parameters.AddWithValue("@Search", TxtSearchItem.Text)
        da3.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)

        ' DISTINCT removes duplicates only within each query. Merge appends the invoice rows to
        ' the first table, and the filled tables carry no primary key, so a name returned by both
        ' queries appears twice.
        da4.Fill(Ds3, "TBL")
        da3.Fill(Ds4, "TBL")
        Ds3.Tables("TBL").Merge(Ds4.Tables("TBL"))


        ' The list shows the name and keeps PrCuID as its value, so names found only on invoices
        ' carry the value 0.
        LisBSearch.DataSource = Ds3.Tables("TBL")
        LisBSearch.DisplayMember = "CustomerName"
        LisBSearch.ValueMember = "PrCuID"

        da4.Dispose()
        da3.Dispose()
    End Sub
    Private Sub TxtSearchItem_GotFocus(sender As Object, e As EventArgs) Handles TxtSearchItem.GotFocus


        ' Only these two culture strings change the keyboard layout. For any other value the
        ' current layout stays as it is.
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
    Private Sub TxtSearchItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSearchItem.KeyPress

    End Sub
    Private Sub TxtSearchItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSearchItem.KeyUp
        ' Pressing Down moves focus into the result list so the user can move through it with the
        ' arrow keys.
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Down
                LisBSearch.Focus()

        End Select

    End Sub

    Private Sub TxtSearchItem_TextChanged(sender As Object, e As EventArgs) Handles TxtSearchItem.TextChanged

        Try
            ' The list is expanded and refilled on every keystroke. Any failure is swallowed,
            ' which leaves the previous results on screen.
            Me.Height = 313
            Customer()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub UserCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSearchItem.Focus()
    End Sub

    Private Sub LisBSearch_DoubleClick(sender As Object, e As EventArgs) Handles LisBSearch.DoubleClick
        ' Writing the search box fires TextChanged, which re-queries and sets the height to 313.
        ' Setting the height to 25 afterwards is what leaves the control collapsed, so these lines
        ' must stay in this order.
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
        ' 25 is the collapsed height and 313 the expanded one. Any other height is treated as
        ' expanded and collapses to 25.
        If Me.Height = 25 Then
            Me.Height = 313
        Else
            Me.Height = 25
        End If
        TxtSearchItem.Focus()
    End Sub
End Class
