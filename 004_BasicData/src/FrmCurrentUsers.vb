' Shows active users with their login date, time, server and a status label, reloading when the
' form is shown, when BtnDetails is clicked, or when F7 is pressed while that button is enabled.
' FillGridSearch refills the shared DataSet table "CountsData" and binds it to D2 while a wait
' form is open. The CellPainting handler colors the StatsUser column from the numeric StatsUser1
' value.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmCurrentUsers
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmCurrentUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub FillGridSearch()
        Dim PleaseWait As New FrmPleaseWait
        PleaseWait.Show()
        Application.DoEvents()
        Try
            ' Clearing first keeps repeated refreshes from appending the same rows again.
            Tb.Clear()
            ' Each login field comes from a subquery on UsersLogin. A user without a login row
            ' shows '=====' and status 0. Status 1 selects the @Con1 message and anything else
            ' selects @Con2.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY UserID) as S,UserName,isnull((Select DateLogin from UsersLogin where UsersLogin.UserID=UsersData.UserID),'=====') as DateLogin,isnull((Select TimeLogin from UsersLogin where UsersLogin.UserID=UsersData.UserID),'=====') as TimeLogin,isnull((Select ServerName from UsersLogin where UsersLogin.UserID=UsersData.UserID),'=====') as ServerName,isnull((Select StatsUser from UsersLogin where UsersLogin.UserID=UsersData.UserID),0) as StatsUser1,case when isnull((Select StatsUser from UsersLogin where UsersLogin.UserID=UsersData.UserID),0)=1 then @Con1 else @Con2 end as StatsUser from UsersData where NoActive='False' ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@Con1", Clsmain.GetMsg("Con1"))
            Ad.SelectCommand.Parameters.AddWithValue("@Con2", Clsmain.GetMsg("Con2"))
            cmd = New SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "CountsData")
            D2.DataSource = Tb.Tables("CountsData")
        Catch ex As Exception

        End Try
        ' Runs after a successful fill and also after a swallowed failure.
        Clsmain.DBOperation()
        PleaseWait.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' F7 refreshes only when BtnDetails is enabled, matching a click on it.
        If keyData = Keys.F7 Then
            If BtnDetails.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnDetails_Click(sender As Object, e As EventArgs) Handles BtnDetails.Click
        FillGridSearch()
    End Sub

    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles D2.CellPainting
        Try
            Dim Clr1 = Color.Green
            If D2 IsNot Nothing AndAlso D2.CurrentRow IsNot Nothing Then
                If e.ColumnIndex = D2.CurrentRow.Cells("StatsUser").ColumnIndex Then
                    ' Green by default. For example, a user with no UsersLogin row gets 0 from
                    ' isnull and is painted red.
                    If Val(D2.Rows(e.RowIndex).Cells("StatsUser1").Value) = 0 Then Clr1 = Color.Red
                    ' Marking the event handled suppresses default painting so only the gradient
                    ' shows.
                    e.Handled = True
                    Bar.PintaDegradado(Clr1, e, 100)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub D2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles D2.CellContentClick

    End Sub

    Private Sub FrmCurrentUsers_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub
End Class
