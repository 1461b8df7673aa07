' Shows the chart of accounts from the TreeAccount table as a checkable tree and collects the
' checked account IDs into SqlAcc, a quoted, comma-separated list that starts as '0'. Load resets
' the list and builds the tree by reading the table once per level, so each parent node exists
' before its children look it up by key. When the tree loses focus, the checked nodes are added to
' SqlAcc. The copy button then closes the form so a caller can read SqlAcc.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmTreeAccountSelect
    Dim Clsmain As New ClsClasses
    Public SqlAcc As String = "'0'"
    Dim strArr() As String
    Private Sub FrmTreeAccountSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SqlAcc = "'0'"
        ShowTree()

    End Sub
    ''' <summary>
    ''' Returns the deepest LevelAccount value, which sets how many passes FillGridSearch makes over
    ''' the table. If the query fails, it stays at 0 and no levels are loaded.
    ''' </summary>
    Function GETMAXLEVEL()
        Try

            GETMAXLEVEL = 0
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = Cn
            Cn.Open()
            cmd.CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.Read = True Then
                GETMAXLEVEL = rd.Item("LevelAccount").ToString
            End If
            rd.Close()

            Cn.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridSearch()
        Try
            '' The Code t fetch Accounts Data by Level
            Dim strMainAccNo, strSubAccNo As String
            Dim mNode As TreeNode

            Dim Cn As New SqlConnection
            Dim cmd As New SqlCommand
            Cn.ConnectionString = SqlConstring
            Cn.Open()
            cmd = Cn.CreateCommand
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Select * from TreeAccount where AccID <>'0'"
            strMainAccNo = 0
            strSubAccNo = 0

            ' The root node's key is "0", because strSubAccNo holds 0 converted to a string.
            ' Accounts whose MainAccountNo is "0" attach directly under this root.
            Me.TreeViewAccount.Nodes.Add(strSubAccNo, Clsmain.GetMsg("ChartAccountsN"), 0, 3).Tag = 0
            mNode = CType(TreeViewAccount.Nodes.Find(strSubAccNo, True).GetValue(0), TreeNode)
            mNode.ForeColor = Color.Navy
            ' One reader pass is made per level, so that a level-2 row such as AccID 1101 with
            ' MainAccountNo 11 finds node "11", which was added in the level-1 pass.
            For i As Integer = 1 To GETMAXLEVEL()
                Dim sdr As SqlDataReader = cmd.ExecuteReader
                Do While sdr.Read
                    Try
                        If sdr.Item("LevelAccount") = i Then

                            strMainAccNo = sdr.Item("MainAccountNo")
                            strSubAccNo = sdr.Item("AccID")
                            Try
                                ' Find searches every depth by key. If no parent matches,
                                ' GetValue(0) throws, the inner Catch swallows it, and the row
                                ' gets no node.
                                mNode = CType(TreeViewAccount.Nodes.Find(strMainAccNo, True).GetValue(0), TreeNode)

                                ' Nodes are added only for these two language codes. Any other
                                ' value adds nothing.
                                If currentLanguage = "ar-Sa" Then
                                    mNode.Nodes.Add(strSubAccNo, " " & sdr.Item("AccID") & "||" & sdr.Item("AccName"), 0, 3).Tag = sdr.Item("AccID")
                                ElseIf currentLanguage = "en-Us" Then
                                    mNode.Nodes.Add(strSubAccNo, " " & sdr.Item("AccID") & "||" & sdr.Item("AccNameEng"), 0, 3).Tag = sdr.Item("AccID")
                                End If
                                ' The colour is set on the parent node found above, not on the
                                ' child node just added.
                                If sdr.Item("MainFinalAccount") = 0 Then
                                    mNode.ForeColor = Color.Maroon
                                ElseIf sdr.Item("MainFinalAccount") = 1 Then
                                    mNode.ForeColor = Color.Black
                                ElseIf sdr.Item("MainFinalAccount") = 2 Then
                                    mNode.ForeColor = Color.DarkGreen
                                End If
                            Catch ex As Exception

                            End Try

                        End If
                    Catch ex As Exception

                    End Try
                Loop
                sdr.Close()
            Next
            '' End The Code t fetch Accounts Data by Level
            Cn.Close()
        Catch ex As Exception

        End Try
    End Sub
    Sub ShowTree()
        TreeViewAccount.CheckBoxes = True
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount)
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub
    Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim ND As New TreeNode
        FillGridSearch()
    End Sub
    Private Sub SetDgBundle1(ByVal nod As TreeNode)
        For Each tn As TreeNode In nod.Nodes

            If tn.Checked Then
                Dim strResult As String
                strResult = tn.Text

                ' For a node text of " 1101||Cash", splitting on "|" gives " 1101", "" and "Cash".
                ' Trimming the first part leaves 1101, so SqlAcc "'0'" becomes "'1101','0'".
                strArr = strResult.Split("|")
                SqlAcc = "'" & strArr(0).Trim & "'," & SqlAcc
            End If
            ' Recursion reaches checked nodes at every depth, not just the direct children.
            SetDgBundle1(tn)
        Next
    End Sub

    Private Sub TreeViewAccount_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeViewAccount.AfterCheck
        Dim tn As TreeNode

        ' Setting Checked raises AfterCheck again for each child, so a check or uncheck cascades
        ' down the whole branch.
        For Each tn In e.Node.Nodes
            tn.Checked = e.Node.Checked
        Next

    End Sub

    Private Sub TreeViewAccount_LostFocus(sender As Object, e As EventArgs) Handles TreeViewAccount.LostFocus

        ' SqlAcc is not reset here, so each loss of focus prepends the checked IDs again. Only
        ' Load restores it to '0'.
        For Each tn As TreeNode In TreeViewAccount.Nodes
            SetDgBundle1(tn)
        Next


    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into Tab to move focus, and Escape closes the form. Returning the
            ' default False leaves normal key handling in place.
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnCopyAcc_Click(sender As Object, e As EventArgs) Handles BtnCopyAcc.Click
        If SqlAcc <> "" Then
            Me.Close()
        End If
    End Sub

    Private Sub TreeViewAccount_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewAccount.AfterSelect

    End Sub
End Class
