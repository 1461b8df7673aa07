Imports System.Data.SqlClient
Imports Classes
''' <summary>
''' A customer's gift for loyalty points (CustomerGiftPoint), as the approvals report opens it:
''' GetTypeAddj(Addj, number) before Show(). With Addj "1" (the report's approve action) a gift not
''' yet given can be approved here, which marks it done.
''' </summary>
Public Class FrmCustomerGiftsPoints
    Dim Clsmain As New ClsClasses
    Dim adjuR As String = ""
    Dim DocNoR As String = ""

    ''' <summary>
    ''' The caller sets the mode ("1" to approve) and the gift's number (InvoiceID) here before the
    ''' form is shown.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
        Return Nothing
    End Function

    Private Sub FrmCustomerGiftsPoints_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadGift()
    End Sub

    Sub LoadGift()
        Try
            Dim conn As New SqlConnection(SqlConstring)
            conn.Open()
            Dim cmd As New SqlCommand("Select * from CustomerGiftPoint where InvoiceID=@InvoiceID", conn)
            cmd.Parameters.AddWithValue("@InvoiceID", DocNoR)
            Dim Dr As SqlDataReader = cmd.ExecuteReader
            If Dr.Read Then
                TxtNo.Text = Dr("InvoiceID").ToString
                TxtDate.Text = Dr("DateGr").ToString
                TxtName.Text = Dr("NameGif").ToString
                TxtTypeGift.Text = Dr("TypeGift").ToString
                TxtPointCount.Text = Math.Round(Val(Dr("PointCount").ToString), 2)
                TxtPointDis.Text = Math.Round(Val(Dr("PointDis").ToString), 2)
                Dim Done As Boolean = Dr("Done").ToString = "True"
                TxtState.Text = If(Done, Clsmain.GetMsg("Done"), Clsmain.GetMsg("NotDone"))
                BtnApprove.Enabled = adjuR = "1" AndAlso Not Done
            End If
            Dr.Close()
            conn.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnApprove_Click(sender As Object, e As EventArgs) Handles BtnApprove.Click
        Try
            Dim conn As New SqlConnection(SqlConstring)
            conn.Open()
            Dim cmd As New SqlCommand("Update CustomerGiftPoint set Done=1 where InvoiceID=@InvoiceID", conn)
            cmd.Parameters.AddWithValue("@InvoiceID", TxtNo.Text)
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
        End Try
        LoadGift()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then Close()
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
