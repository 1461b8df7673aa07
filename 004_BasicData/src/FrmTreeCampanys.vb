' Lets the user pick a company-item group from a tree and hands its code back through GroNo. On
' load, FillList reads every MainData row with form value 6 once. CreateTreeView then nests those
' rows under their PerNo parent, starting from PerNo 0 beneath a single root. Selecting a node
' stores its code. Double-click, Enter or F7 closes the form so the caller can read GroNo
' afterwards.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmTreeCampanys
    Public GroNo As String = ""
    Private Clsmain As New ClsClasses
    Private nod As String = ""
    Private Sub FrmTreeCampanys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillList()
    End Sub

    Sub FillList()
        Dim Str = "select * from MainData where MFrmValue=6"
        Dim da As SqlDataAdapter = New SqlDataAdapter(Str, SqlConstring)
        Dim mytab As DataTable = New DataTable()
        da.Fill(mytab)
        da.Dispose()

        TreeViewAccount.BeginUpdate()
        TreeViewAccount.Nodes.Clear()

        Dim tvNode As TreeNode
        tvNode = Me.TreeViewAccount.Nodes.Add(Clsmain.GetMsg("TreeCompanyItems"))
        tvNode.ForeColor = Color.DarkOrange
        ' Naming the root Node0 means selecting it yields code 0 through the same prefix-stripping
        ' as every other node.
        tvNode.Name = "Node0"
        tvNode.Checked = False
        ' call procedure
        CreateTreeView(tvNode.Nodes, 0, mytab)
        TreeViewAccount.EndUpdate()
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()


    End Sub

    ''' <summary>
    ''' Adds a node for each row whose PerNo equals parentID, names it Node plus MDCode, then
    ''' recurses with that MDCode as the new parent. For example, MDCode 12 with PerNo 0 becomes
    ''' Node12 under the root, and MDCode 15 with PerNo 12 goes under Node12. Each level rescans the
    ''' whole table, and any error silently stops the build where it occurred.
    ''' </summary>
    Public Sub CreateTreeView(ByVal parentNode As System.Windows.Forms.TreeNodeCollection, ByVal parentID As Int32, ByVal mytab As DataTable)

        Try
            For Each dr As DataRow In mytab.Rows
                If IsDBNull(dr.Item("PerNo")) Then

                Else
                    If Convert.ToInt32(dr.Item("PerNo")) = parentID Then
                        Dim nodeID As String = "Node" & dr("MDCode").ToString()
                        If currentLanguage = "ar-Sa" Then
                            Dim text As String = dr("MName").ToString()

                            Dim newParentNode As TreeNodeCollection = parentNode.Add(nodeID, text).Nodes

                            CreateTreeView(newParentNode, Convert.ToInt32(dr.Item("MDCode")), mytab)
                        Else
                            Dim text As String = dr("MNameEng").ToString()

                            Dim newParentNode As TreeNodeCollection = parentNode.Add(nodeID, text).Nodes

                            CreateTreeView(newParentNode, Convert.ToInt32(dr.Item("MDCode")), mytab)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeViewAccount_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            nod = TreeViewAccount.SelectedNode.Name.ToString()
            ' Mid is 1-based, so taking from character 5 drops the four-letter Node prefix: Node12
            ' gives 12 and Node0 gives 0.
            GroNo = Mid(nod, 5)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        ShowAccount()
    End Sub

    Sub ShowAccount()
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter first queues a Tab and then closes the form.
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.Enter Then ShowAccount()
        If keyData = Keys.F7 Then ShowAccount()
        If keyData = Keys.Escape Then Me.Close()
    End Function
End Class
