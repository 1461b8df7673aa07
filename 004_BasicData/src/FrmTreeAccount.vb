' Shows the chart of accounts from the TreeAccount table as a tree, lets the user find an account
' by a number or name prefix, and records the chosen account in ModBaiscData.AccNoR for the
' caller. Load builds the tree through ShowTree, BuildTheTree and FillGridSearch. FillGridSearch
' adds rows one level per pass, so each parent exists before its children are attached. Typing in
' either text box fills ListBoxSeach through SearchTabNo, and picking an entry calls
' ACCOUNTSEARCH, which finds and highlights the matching node with GetNode. Selecting a node
' writes its AccID to AccNoR, and ShowAccount checks the choice on double-click, Enter, F7 or
' close; Option Compare Text makes the VB string comparisons here case-insensitive.
Option Compare Text
Imports Classes
Imports BasicData.ModBaiscData
Imports System.Data.SqlClient
Public Class FrmTreeAccount
    ''' <summary>
    ''' Supplies the localized message texts, the keyboard layout switch and the MainOrSub lookup
    ''' used by ShowAccount.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim nod As String = ""
    ''' <summary>The account picked; it is ModBaiscData.AccNoR, which the callers also read.</summary>
    Public Property AccNoR As String
        Get
            Return ModBaiscData.AccNoR
        End Get
        Set(value As String)
            ModBaiscData.AccNoR = value
        End Set
    End Property
    ''' <summary>
    ''' Runs the selection check on every close, including Escape and the window's close button.
    ''' </summary>
    Private Sub FrmTreeAccount_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ShowAccount()
    End Sub
    Private Sub FrmTreeAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowTree()
    End Sub
    ''' <summary>
    ''' Returns the deepest LevelAccount in TreeAccount, which FillGridSearch uses as its pass
    ''' count. It stays 0 when no row is read or an error is swallowed; on an empty table MAX gives
    ''' NULL, whose ToString is an empty string. The return type is Object, so the caller converts
    ''' it.
    ''' </summary>
    Public Function GETMAXLEVEL()
        Try
            GETMAXLEVEL = 0
            Dim Conn As SqlConnection = New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim cmd As SqlCommand = New SqlCommand
            Dim dr As SqlDataReader
            With cmd
                .Connection = Conn
                Conn.Open()
                .CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
                dr = .ExecuteReader
                If dr.Read Then
                    GETMAXLEVEL = dr("LevelAccount").ToString
                End If
                dr.Close()
            End With
            Conn.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridSearch()
        Dim mainacc, Subacc As String
        Dim Treechild As TreeNode

        Try
            Dim Conn As SqlConnection = New SqlConnection
            Dim myCommand As SqlCommand = New SqlCommand
            Conn.ConnectionString = SqlConstring
            Conn.Open()
            myCommand = Conn.CreateCommand
            myCommand.CommandType = CommandType.Text
            myCommand.CommandText = "Select * from TreeAccount where AccID <>'0'"
            Dim dr As SqlDataReader
            ' One pass per level re-runs the same query and keeps only rows of that level. A
            ' level-2 row whose MainAccountNo is 11 therefore finds the node keyed 11 added in
            ' pass 1. Each reader is closed before the next ExecuteReader on this connection.
            For i As Integer = 1 To GETMAXLEVEL()
                dr = myCommand.ExecuteReader
                While dr.Read
                    Try
                        If dr("LevelAccount") = i Then
                            mainacc = dr("MainAccountNo")
                            Subacc = dr("AccID")
                            ' MainAccountNo "0" marks a top account, added to the tree's root
                            ' collection beside Node0, keyed by AccID so Nodes.Find can locate it
                            ' later.
                            If mainacc = "0" Then
                                Try
                                    If currentLanguage = "ar-Sa" Then
                                        ' Node text is " AccID || Name" in the current language;
                                        ' ACCOUNTSEARCH rebuilds this form to find a node, and
                                        ' AfterSelect reads the AccID back from the key.
                                        TreeViewAccount.Nodes.Add(Subacc, " " & dr("AccID") & " || " & dr("AccName"), 0, 3).Tag = dr("AccID") ' Main Groups
                                    ElseIf currentLanguage = "en-Us" Then
                                        TreeViewAccount.Nodes.Add(Subacc, " " & dr("AccID") & " || " & dr("AccNameEng"), 0, 3).Tag = dr("AccID") ' Main Groups
                                    End If
                                    Treechild = TreeViewAccount.Nodes.Find(Subacc, True).GetValue(0)

                                    ' MainFinalAccount 0, 1 or 2 picks the colour; any other value
                                    ' keeps the default colour.
                                    If dr("MainFinalAccount") = 0 Then
                                        Treechild.ForeColor = Color.Maroon
                                    ElseIf dr("MainFinalAccount") = 1 Then
                                        Treechild.ForeColor = Color.Black
                                    ElseIf dr("MainFinalAccount") = 2 Then
                                        Treechild.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            Else
                                Try
                                    ' Searches the whole tree by key; when the parent is missing,
                                    ' GetValue(0) on the empty result throws and the catch skips
                                    ' the row.
                                    Treechild = TreeViewAccount.Nodes.Find(mainacc, True).GetValue(0)
                                    If currentLanguage = "ar-Sa" Then
                                        Treechild.Nodes.Add(Subacc, " " & dr("AccID") & " || " & dr("AccName"), 0, 3).Tag = dr("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        Treechild.Nodes.Add(Subacc, " " & dr("AccID") & " || " & dr("AccNameEng"), 0, 3).Tag = dr("AccID")
                                    End If
                                    If dr("MainFinalAccount") = 0 Then
                                        Treechild.ForeColor = Color.Maroon
                                    ElseIf dr("MainFinalAccount") = 1 Then
                                        Treechild.ForeColor = Color.Black
                                    ElseIf dr("MainFinalAccount") = 2 Then
                                        Treechild.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try

                            End If
                        End If

                    Catch ex As Exception

                    End Try

                End While
                dr.Close()
            Next
            Conn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds from scratch; Nodes(0) is the Node0 root because BuildTheTree adds it first.
    ''' </summary>
    Public Sub ShowTree()
        TreeViewAccount.CheckBoxes = False
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount)
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub
    ''' <summary>
    ''' Adds the root labelled by the ChartAccountsN message to TrVw, then FillGridSearch adds the
    ''' accounts to TreeViewAccount whatever TrVw is.
    ''' </summary>
    Public Sub BuildTheTree(ByRef TrVw As TreeView)
        Dim TreeMain As New TreeNode

        TreeMain.Name = "Node0"
        TreeMain.Text = Clsmain.GetMsg("ChartAccountsN")
        TreeMain.Checked = False
        TreeMain.ForeColor = Color.Maroon

        TrVw.Nodes.Add(TreeMain)
        FillGridSearch()

    End Sub
    ''' <summary>
    ''' Lists accounts whose number starts with the typed text, showing names in the current
    ''' language.
    ''' </summary>
    Private Sub TxtAccoNo_TextChanged(sender As Object, e As EventArgs) Handles TxtAccoNo.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccID", TxtAccoNo.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccID", TxtAccoNo.Text, ListBoxSeach)
        End If
    End Sub
  
    ''' <summary>
    ''' Binds the list control to rows whose FiledValueIn column starts with ValueIn, displayed by
    ''' Filed1 with AccID as value. Column names are joined into the SQL, while the typed text is a
    ''' parameter with % appended, so "11" becomes LIKE '11%' and matches 11, 110 and 1101. COMBO is
    ''' late-bound, and errors are swallowed.
    ''' </summary>
    Public Function SearchTabNo(Filed1 As String, FiledValueIn As String, ValueIn As String, COMBO As Object)
        Try
            Dim DtSrh As New DataSet
            Dim ConnSearch As SqlConnection = New SqlConnection
            ConnSearch.ConnectionString = SqlConstring
            DtSrh.EnforceConstraints = False
            ConnSearch.Open()
            Dim Comand As String = ""

            Comand = "Select " & Filed1 & " ,AccID from TreeAccount where " & _
            FiledValueIn & "  like @ValueIn "
            Dim AdaptSearch As New SqlDataAdapter(Comand, ConnSearch)
            AdaptSearch.SelectCommand.Parameters.Add("@ValueIn", SqlDbType.NVarChar).Value = ValueIn & "%"

            DtSrh.Clear()
            AdaptSearch.Fill(DtSrh, "Tab")
            COMBO.DataSource = DtSrh.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = "AccID"
            DtSrh.EnforceConstraints = True
            AdaptSearch.Dispose()
            ConnSearch.Close()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Switches the keyboard layout to match the interface language, the language of the name
    ''' column being searched.
    ''' </summary>
    Private Sub TxtAccName_GotFocus(sender As Object, e As EventArgs) Handles TxtAccName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Same prefix match, applied to the name column of the current language.
    ''' </summary>
    Private Sub TxtAccName_TextChanged(sender As Object, e As EventArgs) Handles TxtAccName.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccName", TxtAccName.Text, ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccNameEng", TxtAccName.Text, ListBoxSeach)
        End If


    End Sub

    Private Sub TreeViewAccount_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            ' Node names are the AccID keys given in FillGridSearch; the root's name Node0 is
            ' stored as 0 instead.
            AccNoR = TreeViewAccount.SelectedNode.Name.ToString
            If AccNoR = "Node0" Then
                AccNoR = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TreeViewAccount_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        ShowAccount()

    End Sub
    ''' <summary>
    ''' Checks the selection before closing: if Clsmain.GetEnter4 returns "0" from MainOrSub for
    ''' this account, a message is shown, AccNoR is reset to 0 and the sub returns without closing.
    ''' Any exception is swallowed as well.
    ''' </summary>
    Sub ShowAccount()
        Try
            If nod = "Node0" Then
                MessageBox.Show(Clsmain.GetMsg("NotInsertAccN"), Clsmain.GetMsg("HeaderRepN"))
                AccNoR = 0
                Exit Sub
            ElseIf Clsmain.GetEnter4("TreeAccount", "MainOrSub", "AccID", AccNoR) = "0" Then
                MessageBox.Show(Clsmain.GetMsg("NotInsertMainN"), Clsmain.GetMsg("HeaderRepN"))
                AccNoR = 0
                Exit Sub
            End If
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ListBoxSeach_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxSeach.SelectedIndexChanged
        Try

            ' SelectedValue is the AccID and Text the displayed name, as bound in SearchTabNo; any
            ' error here is swallowed.
            ACCOUNTSEARCH(ListBoxSeach.SelectedValue, ListBoxSeach.Text)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Depth-first search in tree order for the first node whose trimmed text equals the trimmed
    ''' target, case-insensitive under Option Compare Text; returns Nothing when none matches.
    ''' </summary>
    Private Function GetNode(ByVal text As String, ByVal parentCollection As TreeNodeCollection) As TreeNode
        Dim result As TreeNode = Nothing
        For Each current As TreeNode In parentCollection
            If current.Text.Trim() = text.Trim() Then
                result = current
            ElseIf current.GetNodeCount(False) > 0 Then
                result = GetNode(text, current.Nodes)
            End If
            If result IsNot Nothing Then
                Exit For
            End If
        Next current
        Return result
    End Function

    Public Function ACCOUNTSEARCH(AccNoR As String, Name As String)
        Try
            ' AccID 1101 with name Cash gives "1101 || Cash", which matches node text " 1101 ||
            ' Cash" once trimmed. The parameter shadows the form's AccNoR, so the shared value
            ' changes only through AfterSelect when the node is selected. With no match,
            ' SelectedNode becomes Nothing and the colour lines throw into the catch.
            AccNoR = AccNoR & " || " & Name
            TreeViewAccount.SelectedNode = GetNode(If(AccNoR, ""), TreeViewAccount.Nodes)
            TreeViewAccount.SelectedNode.BackColor = Color.PaleTurquoise
            TreeViewAccount.SelectedNode.ForeColor = Color.Black

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Enter sends a Tab and then runs ShowAccount, and F7 runs ShowAccount. Escape closes, which
    ''' also reaches ShowAccount through FormClosed. Returning False lets normal key processing
    ''' continue.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Enter Then
            ShowAccount()
        End If
        If keyData = Keys.F7 Then
            ShowAccount()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return False
    End Function

    Private Sub FrmTreeAccount_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Starts the user in the name search box.
        TxtAccName.Focus()
    End Sub
End Class
