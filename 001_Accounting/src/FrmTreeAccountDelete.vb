' Lets the user tick accounts in a tree built from the TreeAccount table and delete the ticked
' ones through a stored procedure. On load, ShowTree builds the tree level by level in
' FillGridSearch, hanging each account under the node keyed by its MainAccountNo. Ticking a node
' cascades to its descendants through AfterCheck. Whenever the tree loses focus, the checked
' account IDs are collected into the shared Sql field as a comma-separated list. The delete button
' splits that list, asks for confirmation, passes each ID to DELETEDRECORD and then closes the
' form.
Imports System.Data.SqlClient
Public Class FrmTreeAccountDelete
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Sql holds the checked account IDs, each followed by a comma, e.g. "1101,1102,"; the
    ''' LostFocus handler rebuilds it and the delete button reads it.
    ''' </summary>
    Dim strArr() As String, Sql As String = ""
    Dim AccALL As Array

    Private Sub FrmTreeAccountDelete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowTree()
    End Sub
    ''' <summary>
    ''' Returns the highest LevelAccount as a string, or 0 if the query throws. On an empty table
    ''' the value is DBNull, whose ToString is "", so the caller's CInt fails.
    ''' </summary>
    Function GETMAXLEVEL()
        Dim MaxLevel As Object
        Try
            MaxLevel = 0
            Dim SqlCon As New SqlConnection
            SqlCon.ConnectionString = SqlConstring
            Dim com As New SqlCommand
            com.Connection = SqlCon
            SqlCon.Open()
            com.CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
            Dim dr As SqlDataReader = com.ExecuteReader
            If dr.Read Then
                MaxLevel = dr("LevelAccount").ToString
            End If
            dr.Close()
            SqlCon.Close()
        Catch ex As Exception
        End Try
        Return MaxLevel
    End Function

    Private Sub FillGridSearch()
        Try
            Dim Sqlcon As New SqlConnection
            Dim Com As New SqlCommand
            Sqlcon.ConnectionString = SqlConstring
            Sqlcon.Open()
            Com = Sqlcon.CreateCommand()
            Com.CommandType = CommandType.Text
            Com.CommandText = ("Select * from TreeAccount where AccID <>'0'")
            Dim MainAccountNumber, CHAccountNumber As String
            MainAccountNumber = 0
            CHAccountNumber = 0
            ' The root gets key "0", so accounts whose MainAccountNo is 0 are found under it by
            ' Nodes.Find.
            TreeViewAccount.Nodes.Add(CHAccountNumber, Clsmain.GetMsg("ChartAccountsN"), 0, 3).Tag = 0
            Dim TNodes As TreeNode = TreeViewAccount.Nodes.Find(CHAccountNumber, True).GetValue(0)
            TNodes.ForeColor = Color.Navy
            Dim MaxLevelNumber As Integer
            ' If this conversion throws, e.g. on the empty string from an empty table, the outer
            ' Catch leaves only the root in the tree.
            MaxLevelNumber = CInt(GETMAXLEVEL())
            ' There is one pass per level, and the query runs again on each pass, so every parent
            ' node exists before its children look it up. For example, a level-2 account with
            ' MainAccountNo 11 is added only after pass 1 has created node 11.
            For I As Integer = 1 To MaxLevelNumber
                Dim DR As SqlDataReader = Com.ExecuteReader()
                While DR.Read()
                    Try
                        If DR("LevelAccount") = I Then
                            MainAccountNumber = CStr(DR("MainAccountNo"))
                            CHAccountNumber = CStr(DR("AccID"))
                            Try
                                ' Find returns an empty array when no node has that key,
                                ' GetValue(0) then throws, and the inner Catch skips the row.
                                TNodes = TreeViewAccount.Nodes.Find(MainAccountNumber, True).GetValue(0)
                                ' Any language other than these two adds no node.
                                If currentLanguage = "ar-Sa" Then
                                    ' Node text has the form " AccID||name", and SetDgBundle1
                                    ' relies on this form to recover the ID.
                                    TNodes.Nodes.Add(CHAccountNumber, " " & DR("AccID") & "||" & DR("AccName"), 0, 3).Tag = DR("AccID")
                                ElseIf currentLanguage = "en-Us" Then
                                    TNodes.Nodes.Add(CHAccountNumber, " " & DR("AccID") & "||" & DR("AccNameEng"), 0, 3).Tag = DR("AccID")
                                End If
                                If DR("MainFinalAccount") = 0 Then
                                    TNodes.ForeColor = Color.Maroon
                                ElseIf DR("MainFinalAccount") = 1 Then
                                    TNodes.ForeColor = Color.Black
                                ElseIf DR("MainFinalAccount") = 2 Then
                                    TNodes.ForeColor = Color.DarkGreen
                                End If
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                End While
                DR.Close()
            Next
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Sub
    Sub ShowTree()
        TreeViewAccount.CheckBoxes = True
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount)
        TreeViewAccount.CollapseAll()
        ' Nodes(0) exists only if FillGridSearch got past opening its connection and added the
        ' root.
        TreeViewAccount.Nodes(0).Expand()
    End Sub
    Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim NewTreeNode As New TreeNode
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Walks all descendants depth-first, parent before children, and appends the ID of each
    ''' checked node. For " 1101||Cash", Split("|") yields " 1101", "" and "Cash", and element 0
    ''' trimmed gives "1101". The node passed in is never tested itself, so the root never
    ''' contributes.
    ''' </summary>
    Private Sub SetDgBundle1(ByVal nod As TreeNode)
        For Each nod1 As TreeNode In nod.Nodes
            If nod1.Checked Then
                Dim str As String
                str = nod1.Text
                strArr = str.Split("|")
                Sql = Sql & strArr(0).Trim & ","
            End If
            SetDgBundle1(nod1)

        Next
    End Sub

    Private Sub TreeViewAccount_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterCheck
        For Each item As TreeNode In e.Node.Nodes
            ' Setting Checked on a child raises AfterCheck for that child too, so the change
            ' cascades through the whole subtree.
            item.Checked = e.Node.Checked
        Next
    End Sub

    Private Sub TreeViewAccount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeViewAccount.LostFocus
        ' Clearing first means the list holds only the boxes checked at the moment focus left the
        ' tree.
        Sql = ""
        For Each nod1 As TreeNode In TreeViewAccount.Nodes
            SetDgBundle1(nod1)
        Next
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab and Escape closes the form. The function returns False because no
    ''' value is assigned.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Close()
        End If
    End Function

    Private Sub BtnCopyAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyAcc.Click
        ' The trailing comma yields an empty last element, e.g. "1101,1102," gives "1101", "1102"
        ' and "", and the loop below skips the empty one.
        AccALL = Sql.Split(",")
        If Sql <> "" Then
            Dim MSG As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If MSG = vbYes Then
                Dim Value As Integer
                For Value = 0 To AccALL.Length - 1
                    If AccALL(Value).ToString <> "" Then
                        Dim AccIDR As String = AccALL(Value).ToString
                        Dim AccMainID As String = Clsmain.GetMainNo(AccALL(Value).ToString)
                        DELETEDRECORD(AccIDR, AccMainID)
                    End If
                Next
            End If
            ' The form closes whether or not the user confirmed, but only when at least one ID was
            ' collected.
            Me.Close()
        End If
    End Sub
    Public Sub DELETEDRECORD(ByRef AccID As String, ByRef AccMainID As String)
        Try
            ' Deletion goes ahead only when GetCount3 returns 0 for this AccID against
            ' TreeAccount.MainAccountNo. Otherwise nothing happens and no message is shown.
            If Val(Clsmain.GetCount3("TreeAccount", "MainAccountNo", AccID)) = 0 Then
                Dim Sqlcon As New SqlConnection
                Sqlcon.ConnectionString = SqlConstring
                Sqlcon.Open()
                Dim Sqlcom As New SqlCommand
                Sqlcom.Connection = Sqlcon
                Sqlcom.CommandType = CommandType.StoredProcedure
                Sqlcom.Parameters.Clear()
                Sqlcom.CommandText = ("Delete_CardAcc")
                Sqlcom.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcom.Parameters.Add("@FinancialID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcom.Parameters(0).Value = AccID
                ' FinancialID is not a parameter of this method and is taken from outside the
                ' form.
                Sqlcom.Parameters(1).Value = FinancialID
                Dim Result As Integer = Sqlcom.ExecuteNonQuery()
                ' The two follow-up ClsClasses calls run only when the procedure reports at least
                ' one affected row.
                If Result > 0 Then
                    Clsmain.UpadteMainAccNo(AccID, AccMainID)
                    Clsmain.SaveAllTransfer("حذف حساب", 9, 2, AccID, 0)
                End If
                Sqlcom.Dispose()
                Sqlcon.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TreeViewAccount_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewAccount.AfterSelect

    End Sub

End Class
