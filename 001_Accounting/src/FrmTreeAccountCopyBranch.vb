' Shows the TreeAccount chart of accounts as a checkable tree and copies the ticked accounts into
' balance records for the current FinancialID and BranchID. FillGridSearch builds the tree one
' level at a time. It re-runs the same query once for each level, up to the highest LevelAccount,
' and hangs each row under the node keyed by its MainAccountNo. When the tree loses focus, the
' checked account IDs are gathered into the comma-separated Sql field. The copy button splits that
' field and saves each ID, so it acts on the selection as it stood at the last focus loss.
Imports BasicData.ClsBasicData
Imports Classes
Imports System.Data.SqlClient

Public Class FrmTreeAccountCopyBranch
    Dim Clsmain As New ClsClasses
    Dim strArr() As String 'Declare strArr as array string
    Dim Sql As String = ""
    Dim AccALL As Array

    Private Sub FrmTreeAccountCopyBranch_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowTree()
    End Sub
    ''' <summary>
    ''' Returns the highest LevelAccount in the table. If an error occurs before the value is read,
    ''' the result stays 0, and the level loop then adds nothing below the root.
    ''' </summary>
    Function GETMAXLEVEL()
        Try
            GETMAXLEVEL = 0
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            Dim dr As SqlClient.SqlDataReader
            cn.Open()
            cmd.CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                GETMAXLEVEL = dr.Item("LevelAccount").ToString
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Function

    Private Sub FillGridSearch()
        Try
            Dim ParentMainID As String
            Dim MainAccountNo As String
            Dim chldNode As TreeNode
            Dim cn As New SqlClient.SqlConnection
            Dim cmd As New SqlClient.SqlCommand
            cn.ConnectionString = SqlConstring
            cn.Open()
            cmd = cn.CreateCommand
            cmd.CommandType = CommandType.Text
            ' AccID '0' is left out because key "0" is the root node added below.
            cmd.CommandText = "Select * from TreeAccount where AccID <>'0'"
            ParentMainID = 0
            MainAccountNo = 0
            ' The root has key "0" and Tag 0, so top-level accounts whose MainAccountNo is 0
            ' attach to it.
            TreeViewAccount.Nodes.Add(MainAccountNo, Clsmain.GetMsg("ChartAccountsN"), 0, 3).Tag = 0
            chldNode = CType(TreeViewAccount.Nodes.Find(MainAccountNo, True).GetValue(0), TreeNode)
            chldNode.ForeColor = Color.Navy
            ' Levels run in ascending order so a parent node exists before its children are added.
            ' For example, a level-2 row under account 1 finds key "1" only after the k=1 pass has
            ' added it.
            For k As Integer = 1 To GETMAXLEVEL()
                Dim dr As SqlDataReader
                dr = cmd.ExecuteReader()
                While dr.Read
                    Try
                        If dr.Item("LevelAccount") = k Then
                            ParentMainID = dr.Item("MainAccountNo")
                            MainAccountNo = dr.Item("AccID")
                            Try
                                ' Find searches the whole tree by key. If the parent is missing,
                                ' GetValue(0) throws, and the inner Catch skips that row.
                                chldNode = CType(TreeViewAccount.Nodes.Find(ParentMainID, True).GetValue(0), TreeNode)
                                ' Node text is " ID||Name". A language other than these two adds
                                ' no node for the row.
                                If currentLanguage = "ar-Sa" Then
                                    chldNode.Nodes.Add(MainAccountNo, " " & dr.Item("AccID") & "||" & dr.Item("AccName"), 0, 3).Tag = dr.Item("AccID")
                                ElseIf currentLanguage = "en-Us" Then
                                    chldNode.Nodes.Add(MainAccountNo, " " & dr.Item("AccID") & "||" & dr.Item("AccNameEng"), 0, 3).Tag = dr.Item("AccID")
                                End If
                                ' The colour is set on the parent node, chosen by this row's
                                ' MainFinalAccount value.
                                If dr.Item("MainFinalAccount") = 0 Then
                                    chldNode.ForeColor = Color.Maroon
                                ElseIf dr.Item("MainFinalAccount") = 1 Then
                                    chldNode.ForeColor = Color.Black
                                ElseIf dr.Item("MainFinalAccount") = 2 Then
                                    chldNode.ForeColor = Color.DarkGreen
                                End If
                            Catch ex As Exception

                            End Try
                        End If
                    Catch ex As Exception

                    End Try
                End While
                dr.Close()
            Next

            cn.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the whole tree, then leaves only the root expanded.
    ''' </summary>
    Public Sub ShowTree()
        TreeViewAccount.CheckBoxes = True
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount) 'pointer
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub

    Public Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim NewNode As New TreeNode
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Walks every descendant recursively. Splitting " 101||Cash" on "|" gives " 101", "" and
    ''' "Cash", so the trimmed first piece "101" is appended with a trailing comma.
    ''' </summary>
    Private Sub SetDgBundle1(nod As TreeNode)
        For Each child As TreeNode In nod.Nodes
            If child.Checked = True Then
                Dim str As String = child.Text
                strArr = str.Split("|")
                Sql = Sql & strArr(0).Trim & ","
            End If
            SetDgBundle1(child)
        Next
    End Sub

    ''' <summary>
    ''' Setting a child's Checked raises this event again for that child, so the state cascades to
    ''' every descendant.
    ''' </summary>
    Private Sub TreeViewAccount_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeViewAccount.AfterCheck
        For Each child As TreeNode In e.Node.Nodes
            child.Checked = e.Node.Checked
        Next
    End Sub
    ''' <summary>
    ''' Sql is reset and rebuilt on each focus loss, so it reflects only the current ticks.
    ''' </summary>
    Private Sub TreeViewAccount_LostFocus(sender As Object, e As EventArgs) Handles TreeViewAccount.LostFocus
        Sql = ""
        For Each NodeX As TreeNode In TreeViewAccount.Nodes
            SetDgBundle1(NodeX)
        Next
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab and Escape closes the form. The function returns False in every
    ''' case, so the key still goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnCopyAcc_Click(sender As Object, e As EventArgs) Handles BtnCopyAcc.Click
        ' A list such as "101,102," splits into "101", "102" and "", and the empty last item is
        ' skipped below.
        AccALL = Sql.Split(",")
        If Sql <> "" Then
            For x As Integer = 0 To AccALL.Length - 1
                If AccALL(x).ToString <> "" Then
                    Clsmain.SAVERECORDBALANCE(AccALL(x).ToString, FinancialID, BranchID, Clsmain.GetMainNo(AccALL(x).ToString))
                End If
            Next
            MessageBox.Show(Clsmain.GetMsg("FinishCopay"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub TreeViewAccount_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewAccount.AfterSelect

    End Sub
End Class
