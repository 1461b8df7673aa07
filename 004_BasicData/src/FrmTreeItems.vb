' Builds a tree of item groups with their items and lets the user pick a group, handing back the
' group code and the next free item number through shared variables. On load it caches every Items
' row, then reads MainData rows with MFrmValue=2 and recurses from parent code 0, adding each
' group's items beneath it. Selecting a node records the number after "Node" in its name, and
' double-click, Enter or F7 then computes the next ItemID for that group and closes the form.
Option Compare Text
Imports Classes
Imports PointOfSales.Classes
Imports BasicData.ModBaiscData
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class FrmTreeItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Filled once by FillItems and only read by LoadChildsItems, so it must be filled before
    ''' FillList runs.
    ''' </summary>
    Dim DStItems As New DataSet
    Dim nod As String = ""
    Private Sub FrmTreeItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FillItems comes first because CreateTreeView calls LoadChildsItems, which selects from
        ' the cached "Item" table.
        Call FillItems()
        Call FillList()

    End Sub
    Public Sub FillList()

        Try
            Dim sSqlTable As String = "Select * from MainData where MFrmValue=2"
            Dim dtaTable As New SqlDataAdapter(sSqlTable, SqlConstring)
            Dim tblTable As New DataTable
            dtaTable.Fill(tblTable)
            dtaTable.Dispose()
            TreeViewAccount.BeginUpdate()
            TreeViewAccount.Nodes.Clear()
            ' The root is named "Node0", so selecting it yields group 0.
            Dim rootNode As TreeNode = TreeViewAccount.Nodes.Add(Clsmain.GetMsg("TreeItems"))
            rootNode.ForeColor = Color.DarkOrange
            rootNode.Name = "Node0"
            rootNode.Checked = False
            ' Top-level groups are the rows whose PerNo is 0; each level recurses with the
            ' parent's MDCode.
            CreateTreeView(rootNode.Nodes, 0, tblTable)
            TreeViewAccount.EndUpdate()
            TreeViewAccount.CollapseAll()
            TreeViewAccount.Nodes.Item(0).Expand()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub FillItems()
        Try
            Dim da As SqlClient.SqlDataAdapter
            Dim cmd As SqlClient.SqlCommand
            Dim cn As New SqlClient.SqlConnection(SqlConstring)
            If cn.State <> ConnectionState.Open Then cn.Open()
            cmd = New SqlClient.SqlCommand
            With cmd
                .Connection = cn
                .CommandText = "Select * from Items"
                .CommandType = CommandType.Text
            End With
            da = New SqlDataAdapter(cmd)
            da.Fill(DStItems, "Item")

        Catch ex As Exception

        End Try

    End Sub
    Public Sub CreateTreeView(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal mytab As DataTable)
        Try
            For Each row As DataRow In mytab.Rows
                ' Rows with a null PerNo are never placed in the tree.
                If IsDBNull(row("PerNo")) Then
                Else
                    If Convert.ToInt32(row("PerNo")) = parentID Then
                        ' MDCode 15 gives "Node15", which the AfterSelect handler turns back into
                        ' 15.
                        Dim NewName As String = "Node" & row("MDCode").ToString()
                        ' Option Compare Text makes this comparison case-insensitive.
                        If currentLanguage = "ar-Sa" Then
                            Dim s As String = row("MDCodeID").ToString() & " || " & row("MName").ToString()
                            Dim newNodes As TreeNodeCollection = parentNode.Add(NewName, s).Nodes
                            CreateTreeView(newNodes, Convert.ToInt32(row("MDCode")), mytab)
                            ' Subgroups are added before the group's own items, so they appear
                            ' first under each group.
                            LoadChildsItems(newNodes, parentID, Convert.ToInt32(row("MDCode")))
                        Else
                            Dim s As String = row("MDCodeID").ToString() & " || " & row("MNameEng").ToString()
                            Dim newNodes As TreeNodeCollection = parentNode.Add(NewName, s).Nodes
                            CreateTreeView(newNodes, Convert.ToInt32(row("MDCode")), mytab)
                            LoadChildsItems(newNodes, parentID, Convert.ToInt32(row("MDCode")))
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadChildsItems(ByVal parentNode As TreeNodeCollection, ByVal parentID As Integer, ByVal id As Integer)
        Dim strWhere = " MDCodeGroup =" & id & ""
        Dim dRows As DataRow() = DStItems.Tables("Item").Select(strWhere)
        For Each Row As DataRow In dRows
            If currentLanguage = "ar-Sa" Then
                ' Item nodes are named after their group code rather than their ItemID, so
                ' selecting an item selects its group; an item in group 15 is also "Node15".
                Dim NewName As String = "Node" & Row("MDCodeGroup").ToString()
                Dim s As String = Row("ItemID").ToString() & " || " & Row("ItemName").ToString()
                Dim newNodes As TreeNodeCollection = parentNode.Add(NewName, s, ImageList1.Images.Keys(1).ToString()).Nodes
            Else
                Dim NewName As String = "Node" & Row("MDCodeGroup").ToString()
                Dim s As String = Row("ItemID").ToString() & " || " & Row("ItemNameEng").ToString()
                Dim newNodes As TreeNodeCollection = parentNode.Add(NewName, s, ImageList1.Images.Keys(1).ToString()).Nodes
            End If
        Next
    End Sub
    Private Sub TreeViewAccount_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            ' Mid from position 5 skips the four letters of "Node"; if the conversion fails,
            ' ItemNoTree keeps its earlier value.
            ItemNoTree = CStr(CInt(Mid(TreeViewAccount.SelectedNode.Name.ToString(), 5)))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        ShowAccount()
    End Sub

    Public Sub ShowAccount()
        Try
            GRTREE = CInt(ItemNoTree)
            ' ItemID is cast to Int so the maximum is numeric; if the largest ItemID in the group
            ' is 41, ITTREE becomes "42".
            ITTREE = CStr(Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items where MDCodeGroup=" & ItemNoTree & "") + 1)
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter both sends a Tab and picks the selected group.
        If (Keys.Enter = keyData) Then System.Windows.Forms.SendKeys.Send("{TAB}")
        If (Keys.Enter = keyData) Then ShowAccount()
        If (keyData = Keys.F7) Then ShowAccount()
        If (keyData = Keys.Escape) Then Close()
        ' handled stays False, so the method reports every key as unhandled.
        Dim handled As Boolean
        Return handled
    End Function
End Class
