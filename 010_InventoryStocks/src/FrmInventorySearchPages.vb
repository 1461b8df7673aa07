' Lists the inventories recorded for the current branch, each with its latest date, and lets the
' user tick rows to pick some. Loading the form fills the grid. F7 or the show button joins the
' ticked inventory IDs into the public Sql field, but closes the form only when at least one row
' is ticked. If a new form is closed with Escape or the exit button, Sql stays empty.
Imports System.Data.SqlClient
Public Class FrmInventorySearchPages
    Dim Clsmain As New Classes.ClsClasses

    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Public Sql As String = ""

    Private Sub FrmInventorySearchPages_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGridSearch()
    End Sub

    Private Sub FillGridSearch()
        Try
            ' Grouping by InventoryID gives one row per inventory, paired with its most recent
            ' DateGr.
            Ad = New SqlClient.SqlDataAdapter("Select InventoryID,Max(DateGr) as DateGr from PagesNo where BranchID = @BranchID Group By InventoryID Order By InventoryID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing the dataset first keeps a refill from appending duplicate rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the comma-separated list from the ChIn checkbox column. For example, ticked rows with
    ''' IDs 3 and 7 give "3,7", and no ticked rows give "".
    ''' </summary>
    Public Function CHECKANYCOULMES() As String
        Dim Text As String = ""

        For Each row As DataGridViewRow In DGVINVOICE.Rows

            If row.Cells("ChIn").Value = True Then


                If Text = "" Then
                    Text = row.Cells("InventoryID").Value
                Else
                    Text = Text & "," & row.Cells("InventoryID").Value
                End If
            End If
        Next

        Return Text
    End Function
    Private Sub CmdSerachItems()
        Sql = CHECKANYCOULMES()
        If Sql <> "" Then
            Close()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so that it moves focus to the next control.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            ' F7 acts only while the show button is enabled, so it follows the same rule as a
            ' mouse click.
            If BtnShow.Enabled = True Then
                CmdSerachItems()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        CmdSerachItems()
    End Sub

    Private Sub SelectALLTrue()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("ChIn").Value = True
        Next
    End Sub
End Class
