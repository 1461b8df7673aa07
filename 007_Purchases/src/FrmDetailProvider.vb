' Form for entering or showing a party's mobile, card number, address, name and tax number. Load
' uses TSave to decide whether the fields can be edited. Leaving the mobile box with more than
' nine characters fills the other fields from the first matching earlier invoice. Pressing Enter
' moves focus from mobile to card, name, address, tax number and then Save. Save closes the form
' only after the tax number passes Validations and leaves the typed values in place, while Undo
' clears them first.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmDetailProvider
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Read only in Load, so it must be set before the form is shown; True makes the form read-only
    ''' by disabling all five text boxes and Save.
    ''' </summary>
    Public TSave As Boolean = False


    ''' <summary>
    ''' Escape closes the form whichever control has focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean


        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    Private Sub FrmDetailProvider_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If TSave = False Then
            TxtCardNo.Enabled = True
            TxtMobileNo.Enabled = True
            TxtAddressCus.Enabled = True
            TxtCustomerName.Enabled = True
            TxtTaxNo.Enabled = True
            BtnSave.Enabled = True
        Else
            TxtCardNo.Enabled = False
            TxtMobileNo.Enabled = False
            TxtAddressCus.Enabled = False
            TxtCustomerName.Enabled = False
            TxtTaxNo.Enabled = False
            BtnSave.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Searches AllInvoices for rows of the current BranchID, with FrmValue 11, 12 or 13, whose
    ''' MobileCustomer exactly equals the typed mobile.
    ''' </summary>
    Private Sub GetProvoiderMobile()

        Try

            Dim ConnLoc As New SqlConnection
            ConnLoc.ConnectionString = SqlConstring
            Dim Cmd1 As New SqlCommand
            Cmd1.Connection = ConnLoc
            Dim Rs As SqlDataReader

            ConnLoc.Open()
            ' The query has no ORDER BY, so the row that Read returns first is whatever the
            ' database yields first.
            Cmd1.CommandText = "Select * from AllInvoices Where BranchID=@BranchID and FrmValue in (11,12,13) and MobileCustomer=@MobileCustomer"
            Cmd1.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd1.Parameters.AddWithValue("@MobileCustomer", TxtMobileNo.Text)
            Rs = Cmd1.ExecuteReader
            ' Only that first row is copied; with no match, the fields keep what was typed.
            If Rs.Read Then

                TxtCardNo.Text = Rs("CardNoCustomer").ToString
                TxtMobileNo.Text = Rs("MobileCustomer").ToString
                TxtAddressCus.Text = Rs("AddressCustomer").ToString
                TxtCustomerName.Text = Rs("CustomerName").ToString
                TxtTaxNo.Text = Rs("PCTaxNo").ToString

            End If
            Rs.Close()
            Cmd1.Dispose()
            ConnLoc.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Name and address both switch the keyboard layout to match currentLanguage; any other
    ''' language value leaves the layout unchanged.
    ''' </summary>
    Private Sub TxtCustomerName_GotFocus(sender As Object, e As EventArgs) Handles TxtCustomerName.GotFocus, TxtAddressCus.GotFocus

        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub
    Private Sub TxtCustomerName_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtCustomerName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter advances only when the name is not blank.
                If TxtCustomerName.Text.Trim <> "" Then
                    TxtAddressCus.Focus()
                End If
        End Select


    End Sub
    Private Sub TxtCustomerName_TextChanged(sender As Object, e As EventArgs) Handles TxtCustomerName.TextChanged

    End Sub
    Private Sub TxtMobileNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtMobileNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Moving focus away raises TxtMobileNo_Leave, which may run the lookup.
                If TxtMobileNo.Text <> "" Then
                    TxtCardNo.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtMobileNo_TextChanged(sender As Object, e As EventArgs) Handles TxtMobileNo.TextChanged

    End Sub
    Private Sub TxtCardNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtCardNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Unlike name and mobile, the card number may be empty and still move on.
                TxtCustomerName.Focus()
        End Select

    End Sub
    Private Sub TxtCardNo_TextChanged(sender As Object, e As EventArgs) Handles TxtCardNo.TextChanged

    End Sub

    Private Sub TxtAddressCus_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAddressCus.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxNo.Focus()
        End Select

    End Sub
    Private Sub TxtTaxNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select

    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click

        CloseForm()


    End Sub
    ''' <summary>
    ''' Clears all five fields before closing, so a caller reading them afterwards sees empty text.
    ''' </summary>
    Public Sub CloseForm()

        TxtCardNo.Text = ""
        TxtMobileNo.Text = ""
        TxtAddressCus.Text = ""
        TxtCustomerName.Text = ""
        TxtTaxNo.Text = ""
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If Validations() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' An empty tax number passes; otherwise its trimmed length must be 15 and its first and last
    ''' characters must be 3. For example, 300000000000003 passes, while 310000000000002 fails the
    ''' end check.
    ''' </summary>
    Public Function Validations()
        Validations = True
        If TxtTaxNo.Text.Trim <> "" Then
            If Len(TxtTaxNo.Text.Trim) <> 15 Then
                MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                TxtTaxNo.Focus()
                Validations = False
                Exit Function
            Else
                Dim FirstDigit As String = TxtTaxNo.Text.Substring(0, 1)
                Dim LastDigit As String = TxtTaxNo.Text.Substring(Len(TxtTaxNo.Text) - 1, 1)
                ' Or checks both sides, so a wrong first or last digit shows the same message.
                If Val(FirstDigit) <> 3 Or Val(LastDigit) <> 3 Then
                    MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                    TxtTaxNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
        End If

    End Function


    Private Sub TxtMobileNo_Leave(sender As Object, e As EventArgs) Handles TxtMobileNo.Leave
        ' Ten or more characters, such as 0501234567, run the lookup; anything shorter pulls focus
        ' back, so the user cannot leave the box until the mobile has at least ten characters.
        If Len(TxtMobileNo.Text) > 9 Then
            GetProvoiderMobile()
        Else
            TxtMobileNo.Focus()
        End If
    End Sub

    Private Sub TxtMobileNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMobileNo.KeyPress, TxtTaxNo.KeyPress
        ' Lets through Enter (13), code 0 and Backspace (8), and discards any other character that
        ' IsNumeric rejects, for both mobile and tax number.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 Then
            If Asc(e.KeyChar) <> 8 Then
                If Not IsNumeric(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub TxtTaxNo_Leave(sender As Object, e As EventArgs) Handles TxtTaxNo.Leave
        ' Focus may leave only when the length is exactly 15, so an empty tax box also pulls focus
        ' back here even though Validations accepts it.
        If Len(TxtTaxNo.Text) = 15 Then
        Else
            TxtTaxNo.Focus()
        End If
    End Sub

    Private Sub TxtTaxNo_TextChanged(sender As Object, e As EventArgs) Handles TxtTaxNo.TextChanged

    End Sub

End Class
