' Shows the TreeAccount chart of accounts as a tree and lets the user pick one account, which is
' then exposed through AccNoR. On load a fixed root node is added, and FillGridSearch then reads
' the table once per level, up to GETMAXLEVEL. Each row is attached under the node whose key
' equals its MainAccountNo, so parents are always built before their children. Typing in the
' number or name box fills ListBoxSeach through SearchTabNo, and picking an entry there selects
' the matching tree node by its displayed text. Double-click, Enter or F7 runs ShowAccount, which
' closes the form unless the choice is rejected.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmTreeAccount
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' When this is "1", ShowAccount accepts only accounts whose MainOrSub lookup is not "0"; any
    ''' other value accepts any non-root selection.
    ''' </summary>
    Public Frmv As String = ""
    ''' <summary>
    ''' Holds the selected node's Name, which is the AccID for data nodes and "0" for the root.
    ''' </summary>
    Public AccNoR As String = ""
    Dim nod As String = ""

    Private Sub FrmTreeAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowTree()
    End Sub
    ''' <summary>
    ''' Returns the highest LevelAccount as text. The value stays 0 if the query throws before the
    ''' read.
    ''' </summary>
    Public Function GETMAXLEVEL()
        Try
            GETMAXLEVEL = 0
            Dim CONSQL As New SqlConnection
            CONSQL.ConnectionString = SqlConstring
            Dim ComSQL As New SqlCommand
            Dim Myread As SqlDataReader
            ComSQL.Connection = CONSQL

            CONSQL.Open()

            ComSQL.CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
            Myread = ComSQL.ExecuteReader
            If Myread.Read Then
                GETMAXLEVEL = Myread("LevelAccount").ToString
            End If
            Myread.Close()


            CONSQL.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridSearch()
        Try
            Dim NewVal1, NewVal2 As String
            Dim myv As TreeNode
            Dim CONSQL As New SqlConnection
            Dim ComSQL As New SqlCommand
            CONSQL.ConnectionString = SqlConstring
            CONSQL.Open()
            ComSQL = CONSQL.CreateCommand
            ComSQL.CommandType = CommandType.Text
            ComSQL.CommandText = "Select * from TreeAccount where AccID <>'0'"
            ' Each pass re-runs the query and adds only rows of level r. Example: a level-2 row
            ' with MainAccountNo "1" is added in pass 2, by which time pass 1 has created the node
            ' keyed "1".
            For r As Integer = 1 To GETMAXLEVEL()
                Dim rdr1 As SqlDataReader = ComSQL.ExecuteReader
                While rdr1.Read
                    Try
                        If rdr1("LevelAccount") = r Then
                            NewVal1 = rdr1("MainAccountNo")
                            NewVal2 = rdr1("AccID")
                            ' A MainAccountNo of "0" marks a top-level account, added to
                            ' TreeViewAccount.Nodes as a sibling of the root node rather than
                            ' beneath it.
                            If NewVal1 = "0" Then
                                Try

                                    If currentLanguage = "ar-Sa" Then

                                        ' The node key is the AccID, so Nodes.Find can locate it
                                        ' as a parent later. The text " AccID || name" is what
                                        ' GetNode compares after trimming.
                                        TreeViewAccount.Nodes.Add(NewVal2, " " & rdr1("AccID") & " || " & rdr1("AccName"), 0, 3).Tag = rdr1("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        TreeViewAccount.Nodes.Add(NewVal2, " " & rdr1("AccID") & " || " & rdr1("AccNameEng"), 0, 3).Tag = rdr1("AccID")
                                    End If
                                    ' Find searches all depths and the first match is taken, so
                                    ' duplicate AccIDs resolve to whichever node was added first.
                                    myv = TreeViewAccount.Nodes.Find(NewVal2, True).GetValue(0)
                                    ' MainFinalAccount values 0, 1 and 2 select a colour; any
                                    ' other value leaves the default.
                                    If rdr1("MainFinalAccount") = 0 Then
                                        myv.ForeColor = Color.Maroon
                                    ElseIf rdr1("MainFinalAccount") = 1 Then
                                        myv.ForeColor = Color.Black
                                    ElseIf rdr1("MainFinalAccount") = 2 Then
                                        myv.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    ' If no node carries the parent's AccID, Find returns an empty
                                    ' array, GetValue(0) throws, and the row is skipped by the
                                    ' inner Catch.
                                    myv = TreeViewAccount.Nodes.Find(NewVal1, True).GetValue(0)
                                    If currentLanguage = "ar-Sa" Then
                                        myv.Nodes.Add(NewVal2, " " & rdr1("AccID") & " || " & rdr1("AccName"), 0, 3).Tag = rdr1("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        myv.Nodes.Add(NewVal2, " " & rdr1("AccID") & " || " & rdr1("AccNameEng"), 0, 3).Tag = rdr1("AccID")
                                    End If

                                    ' Here myv is still the parent node, so the colour set below
                                    ' is applied to the parent.
                                    If rdr1("MainFinalAccount") = 0 Then
                                        myv.ForeColor = Color.Maroon
                                    ElseIf rdr1("MainFinalAccount") = 1 Then
                                        myv.ForeColor = Color.Black
                                    ElseIf rdr1("MainFinalAccount") = 2 Then
                                        myv.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End While
                ' The reader must be closed before the next pass calls ExecuteReader on the same
                ' connection.
                rdr1.Close()

            Next
            CONSQL.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the tree from scratch. Nodes(0) is the root added first by BuildTheTree, so the
    ''' tree opens with only its top children visible.
    ''' </summary>
    Sub ShowTree()
        TreeViewAccount.CheckBoxes = False
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount)
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub
    Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim myRootTree As New TreeNode
        ' The name "Node0" is what AfterSelect maps to account 0.
        myRootTree.Name = "Node0"
        myRootTree.Text = Clsmain.GetMsg("ChartAccountsN")
        myRootTree.Checked = False
        myRootTree.ForeColor = Color.Maroon
        TrVw.Nodes.Add(myRootTree)

        FillGridSearch()

    End Sub
    Private Sub TxtAccoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccoNo.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccID", TxtAccoNo.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccID", TxtAccoNo.Text, ListBoxSeach)
        End If
    End Sub
    ''' <summary>
    ''' Loads rows whose FiledValueIn column contains ValueIn into the list control. Only ValueIn is
    ''' a parameter; both column names are joined into the SQL text from the callers' literals.
    ''' Example: "12" becomes '%12%', which matches 12, 112 and 1203. Empty text gives '%%', which
    ''' matches every non-null value.
    ''' </summary>
    Function SearchTabNo(ByVal Filed1 As String, ByVal FiledValueIn As String, ByVal ValueIn As String, ByVal COMBO As Object)
        Try
            Dim ds1 As New DataSet
            Dim CONSQL As New SqlConnection
            CONSQL.ConnectionString = SqlConstring
            ds1.EnforceConstraints = False
            CONSQL.Open()
            Dim STR As String = ""
            STR = "Select " + Filed1 + " ,AccID from TreeAccount where " + FiledValueIn + "  like @ValueIn"
            Dim adp1 As SqlDataAdapter = New SqlDataAdapter(STR, CONSQL)
            adp1.SelectCommand.Parameters.AddWithValue("@ValueIn", "%" + ValueIn + "%")
            ds1.Clear()
            adp1.Fill(ds1, "Tab")
            ' COMBO is late bound. ValueMember AccID supplies the SelectedValue that ACCOUNTSEARCH
            ' receives.
            COMBO.DataSource = ds1.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = "AccID"
            ds1.EnforceConstraints = True

            adp1.Dispose()
            CONSQL.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtAccName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccName.GotFocus

        If currentLanguage = "ar-Sa" Then
            ' Switches the keyboard layout to match the interface language before the user types a
            ' name.
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    Private Sub TxtAccName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccName.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccName", TxtAccName.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccNameEng", TxtAccName.Text, ListBoxSeach)
        End If
    End Sub
    Private Sub TreeViewAccount_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            AccNoR = TreeViewAccount.SelectedNode.Name.ToString
            If AccNoR = "Node0" Then
                ' AccNoR is a String, so this stores "0".
                AccNoR = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        ShowAccount()
    End Sub
    Sub ShowAccount()
        Try
            If nod = "Node0" Then
                MessageBox.Show(Clsmain.GetMsg("NotInsertAccN"), Clsmain.GetMsg("HeaderRepN"))
                AccNoR = 0
                Exit Sub
            End If
            If Frmv = "1" Then
                ' On rejection the selection is reset to "0" and the form stays open, so callers
                ' reading AccNoR after closing never get a rejected account.
                If Clsmain.GetEnter4("TreeAccount", "MainOrSub", "AccID", AccNoR) = "0" Then
                    MessageBox.Show(Clsmain.GetMsg("NotInsertMainN"), Clsmain.GetMsg("HeaderRepN"))
                    AccNoR = 0
                    Exit Sub
                Else
                    Me.Close()
                End If
            Else
                Me.Close()
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub ListBoxSeach_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxSeach.SelectedIndexChanged
        Try
            ACCOUNTSEARCH(ListBoxSeach.SelectedValue, ListBoxSeach.Text)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Searches depth-first and returns the first node, in pre-order, whose trimmed text equals the
    ''' trimmed search text, or Nothing when none matches.
    ''' </summary>
    Private Function GetNode(ByVal text As String, ByVal parentCollection As TreeNodeCollection) As TreeNode
        Dim result As TreeNode = Nothing
        Dim node As TreeNode
        For Each node In parentCollection
            If node.Text.Trim() = text.Trim() Then
                result = node
            ElseIf (node.GetNodeCount(False) > 0) Then
                ' A failed subtree search leaves result as Nothing, so the loop goes on to the
                ' next sibling.
                result = GetNode(text, node.Nodes)
            End If
            If (Not (result) Is Nothing) Then
                Exit For
            End If
        Next
        Return result
    End Function
    Public Function ACCOUNTSEARCH(ByVal AccNoR As String, ByVal Name As String)
        Try
            ' Rebuilds the tree's display text from the list's value and text. Example: "101" and
            ' "Cash" become "101 || Cash", which equals the node text " 101 || Cash" once trimmed.
            ' The list shows the same language column the tree used.
            AccNoR = AccNoR + " || " + Name
            TreeViewAccount.SelectedNode = GetNode(AccNoR, TreeViewAccount.Nodes)
            ' If GetNode found nothing, SelectedNode is Nothing and this throws, which the Catch
            ' absorbs. Colours set here are never reset, so every node found so far stays
            ' highlighted.
            TreeViewAccount.SelectedNode.BackColor = Color.PaleTurquoise
            TreeViewAccount.SelectedNode.ForeColor = Color.Black
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Enter sends a Tab and then runs ShowAccount, F7 runs ShowAccount, and Escape closes the
    ''' form. No return value is assigned, so every key yields False and MyBase.ProcessCmdKey is
    ''' never called.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = (Keys.Enter) Then
            ShowAccount()
            Exit Function
        End If
        If keyData = (Keys.F7) Then
            ShowAccount()
            Exit Function
        End If
        If keyData = (Keys.Escape) Then
            MyBase.Close()
            Exit Function
        End If
    End Function

    Private Sub FrmTreeAccount_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If currentLanguage = "ar-Sa" Then
            ' Fills the search list from the number box's current contents; when that box is
            ' empty, every account is listed.
            SearchTabNo("AccName", "AccID", TxtAccoNo.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccID", TxtAccoNo.Text, ListBoxSeach)
        End If
        TxtAccName.Focus()
    End Sub
End Class
