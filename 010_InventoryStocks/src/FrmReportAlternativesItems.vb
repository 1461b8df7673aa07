' Builds a report of items that act as alternatives, each followed by the items listed against it
' in ItemsAlternative, and shows it in a grid that can be printed. FillGridSearch builds a
' filtered query into Tb, then copies each parent row into Tb1 and calls GetAllGids right away, so
' each parent's linked items come directly after it with ProductItem "1". Tb1 is both the grid's
' data source and the dataset handed to the report. On Shown, the permission string is loaded
' before the first search. Print rights are applied after that search.
Imports System.Data.SqlClient
Imports Classes.ClsMain.Types
Imports BasicData
Imports Classes
Public Class FrmReportAlternativesItems

    Private Clsmain As New Classes.ClsClasses
    Dim ClsPer As New ClsPermissions

#Region "Local Variables"
    ''' <summary>
    ''' Holds the raw result of the main search in table "T"; it is cleared before each fill so
    ''' searches do not pile up rows.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Holds "View_ItemsProductionUnit", the parent-and-child table shown in DGVINVOICE and passed
    ''' to the report; its columns come from the main search's schema.
    ''' </summary>
    Dim Tb1 As New DataSet

#End Region

#Region "FormSettings"
    ''' <summary>
    ''' Reads the first SettingSystem row and sets the shared Price3 and Price3D; errors are
    ''' swallowed, so both keep their earlier values if the read fails.
    ''' </summary>
    Public Sub GetSetting()
        Try


            Dim Con As New SqlConnection
            Con.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Con
            Con.Open()

            Cmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim RD As SqlDataReader = Cmd.ExecuteReader

            If RD.Read Then
                Price3 = RD("PriceDeci")
                ' Price3D is the length of the stored text minus two, e.g. a four-character
                ' PriceDeci gives 2.
                Price3D = Val(Len(Price3)) - 2
            End If
            Cmd.Dispose()
            RD.Close()
            Con.Close()

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Form KeyPreview"

#End Region

#Region "Class DGVINVOICE Methods"


    ''' <summary>
    ''' Colours the ItemID cell by ProductItem, red for parent rows ("0") and green for linked rows,
    ''' and always colours the Sr cell dark blue.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting


        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("ProductItem").Value = "0" Then
                DGVINVOICE(DGVINVOICE.Columns("ItemID").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 129, 129) 'Red
            Else
                DGVINVOICE(DGVINVOICE.Columns("ItemID").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
            End If

            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123) 'Blue DarkBlue

        Catch ex As Exception

        End Try

    End Sub

#End Region


#Region "forms"
#End Region

#Region "form Load"
    Private Sub FrmReportAlternativesItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FillComboBoxes()

        CmbType.SelectedIndex = 0
        GetSetting()

    End Sub
#End Region

#Region "Search methods"

#Region "GotFocus"
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub
#End Region


#Region "Search KeyUp"

    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData with code "29" and copies its NOR and NAMER back into both
    ''' item boxes; On Error Resume Next hides any failure.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim Frm As New FrmSearchData
                Frm.Frm = "29"
                Frm.ShowDialog()

                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER

        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim Frm As New FrmSearchData
                Frm.Frm = "29"
                Frm.ShowDialog()

                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER

        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the lookup with code "10"; a returned NOR of "0" leaves the current group
    ''' unchanged. The class and company handlers below follow the same pattern with codes "11" and
    ''' "13".
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()

                If Not Frm.NOR = "0" Then
                    CmbGroups.SelectedValue = Frm.NOR

                End If
        End Select
    End Sub


    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()

                If Not Frm.NOR = "0" Then
                    CmbClass.SelectedValue = Frm.NOR

                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.ControlKey

                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()

                If Not Frm.NOR = "0" Then
                    CmbCompany.SelectedValue = Frm.NOR

                End If
        End Select
    End Sub

#End Region

#End Region

#Region "Local Methods"

    ''' <summary>
    ''' Fills the three filter combos from MainData by MFrmValue (2 groups, 17 classes, 6
    ''' companies), reusing one DataSet.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Qry As String
        Dim ComboDb As DataSet

        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")

        ComboDb = New DataSet
        Qry = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ComboDb, Qry, "1")
        ' Value 0 is the "no filter" value that FillGridSearch tests for, so each combo starts
        ' unfiltered.
        CmbGroups.SelectedValue = 0

        Qry = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ComboDb, Qry, "1")
        CmbClass.SelectedValue = 0

        Qry = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ComboDb, Qry, "1")
        CmbCompany.SelectedValue = 0

    End Sub
#End Region

#Region "DATAGRIDVIEW"

    ''' <summary>
    ''' Opens the parent row's item in FrmItemAlternative, or a linked row's item in FrmItems, as a
    ''' child of the same MDI parent; the chosen number is kept in the shared ItemNo.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            ' Rows with an empty ItemID open nothing.
            If ItemNo = "" Then Exit Sub

            If DGVINVOICE.CurrentRow.Cells("ProductItem").Value = "0" Then

                Dim F As New FrmItemAlternative
                F.MdiParent = Me.MdiParent
                F.GetItemNo(ItemNo)
                F.Show()
            Else

                Dim F As New FrmItems
                F.MdiParent = Me.MdiParent
                F.GetItemNo(ItemNo)
                F.Show()
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Renumbers every row on each add so Sr stays continuous; rows whose ItemName is the
    ''' "================" separator get no number, e.g. rows A, separator, B are numbered 1, blank,
    ''' 2.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim x As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then

                    If r.Cells("ItemName").Value <> "================" Then
                        r.Cells("Sr").Value = x
                        x = x + 1
                    End If
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region ":: FillGridSearch"

    ''' <summary>
    ''' Runs the search: builds the filter text, loads parents into Tb, rebuilds Tb1 with parents
    ''' and their linked items, and binds the grid.
    ''' </summary>
    Private Sub FillGridSearch()

        Dim frmPlease As New Classes.FrmPleaseWait
        frmPlease.Show()
        ' DoEvents lets the wait form paint before the blocking database work starts.
        Application.DoEvents()

        Dim Scirpt1 As String = ""
        Dim Scirpt2 As String = ""

        Try

            ' LoadTreeGroup is called with the same MFrmValue that filled the combo (2 for groups,
            ' 6 for companies), and its result is placed inside an IN list.
            If (CmbGroups.SelectedValue = "0") Then
            Else
                Dim Tree1 As String
                Tree1 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Scirpt1 = Scirpt1 & " And MDCodeGroup  in (" & Tree1 & ") "
            End If

            If (CmbCompany.SelectedValue = "0") Then
            Else
                Dim Tree1 As String
                Tree1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Scirpt1 = Scirpt1 & " And MDCodeGroup1  in (" & Tree1 & ") "
            End If

            ' These two conditions must match the parameter additions further down, or the command
            ' will reference a parameter that was never supplied.
            If CmbItemNo.Text.Trim <> "" Then
                Scirpt1 = Scirpt1 & " And ItemID = @ItemID "
            End If

            If CmbItemName.Text.Trim <> "" Then
                Scirpt1 = Scirpt1 & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                Scirpt1 = Scirpt1 & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' Index 0 means all types; any other index n filters TypeItems = n - 1, e.g. index 2
            ' gives TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Scirpt1 = Scirpt1 & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If


            Dim ItemName As String = ""
            Dim Unit As String = ""
            ' Picks the Arabic or English name columns used for ItemName and Unit in the main
            ' query.
            If currentLanguage = "ar-Sa" Then

                ItemName = "ItemName"
                Unit = "MName"

            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Unit = "MNameEng"

            End If

            Dim Con As New SqlConnection
            Dim Cmd As New SqlCommand
            Con.ConnectionString = SqlConstring
            Con.Open()
            Cmd = Con.CreateCommand
            Cmd.CommandType = CommandType.Text
            If CmbItemNo.Text.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                Cmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            End If
            ' Selects only items that appear as AlterItem in ItemsAlternative. Unit and group
            ' names come from MainData, and the quantity is summed from Quantity for the current
            ' BranchID. A missing sum becomes 0, and every row is marked ProductItem '0'.
            Cmd.CommandText = "Select ItemID," & ItemName & " as ItemName," & "" & _
           "(Select " & Unit & " from MainData Where MDCode=Items.MDCodeUnit) as Unit," & "" & _
           "(Select " & Unit & " from MainData Where MDCode=Items.MDCodeGroup) as Groups," & "" & _
            "" & _
            "" & _
            "" & _
           " isnull((Select Sum(QuantityAv) from Quantity" & "" & _
           " Where BranchID=" & BranchID & " and ItemID=Items.ItemID),0) as Quantity, '0' as ProductItem from Items where ItemID In (Select AlterItem from ItemsAlternative) " & _
            Scirpt1 & " Order By ItemID"

            ' The adapter's command is replaced by Cmd so the added parameters are used.
            Dim DA As New SqlClient.SqlDataAdapter(Cmd.CommandText, Con)
            DA.SelectCommand = Cmd

            Tb.Clear()
            DA.Fill(Tb, "T")

            ' Filling Tb1 and then clearing it keeps only the table's columns, giving an empty
            ' table with the main query's shape to copy rows into.
            DA.Fill(Tb1, "View_ItemsProductionUnit")
            Tb1.Clear()

            '   Fill in the data area
            For I = 0 To Tb.Tables("T").Rows.Count - 1

                ' Each parent is copied with ProductItem "0" and added before GetAllGids runs, so
                ' its linked items follow it in the grid and report.
                Dim R4 As DataRow = Tb1.Tables("View_ItemsProductionUnit").NewRow
                R4("ItemID") = Tb.Tables("T").Rows(I).Item("ItemID")
                R4("ItemName") = Tb.Tables("T").Rows(I).Item("ItemName")
                R4("Unit") = Tb.Tables("T").Rows(I).Item("Unit")
                R4("Groups") = Tb.Tables("T").Rows(I).Item("Groups")
                R4("Quantity") = Tb.Tables("T").Rows(I).Item("Quantity")
                R4("ProductItem") = "0"

                Tb1.Tables("View_ItemsProductionUnit").Rows.Add(R4)
                GetAllGids(Tb.Tables("T").Rows(I).Item("ItemID"))

            Next

            ' Binding happens after all rows are added; MoveRow then selects the last row.
            Me.DGVINVOICE.DataSource = Tb1.Tables("View_ItemsProductionUnit")

            Con.Close()
            MoveRow()

        Catch ex As Exception

        End Try
        ' These run outside the Try, so the wait form closes even when the search fails.
        Clsmain.DBOperation()
        frmPlease.Close()

    End Sub

    ''' <summary>
    ''' Appends to Tb1's "View_ItemsProductionUnit" every item whose ItemsAlternative row has
    ''' AlterItem equal to ItemNo. The table must already exist, so it only works after
    ''' FillGridSearch has shaped Tb1; no value is returned.
    ''' </summary>
    Public Function GetAllGids(ItemNo As String)
        Try

            Dim Getqry As String = ""

            Dim Con As New SqlConnection
            Con.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Con
            Con.Open()


            ' Quantity is summed over ViewItems grouped by item and its name, group and unit
            ' columns, with no branch condition.
            Cmd.CommandText = "Select ItemID,ItemName,ItemNameEng,Groups,GroupsEng,Units as Unit ,UnitsEng as UnitEng,Sum(QuantityAv) as Quantity from ViewItems Where ItemID in (Select ItemID from  ItemsAlternative where AlterItem=@AlterItem) Group By ItemID,ItemName,ItemNameEng,Groups,GroupsEng,Units,UnitsEng"
            Cmd.Parameters.AddWithValue("@AlterItem", ItemNo)
            Dim RD As SqlDataReader = Cmd.ExecuteReader

            Do While RD.Read

                Dim R As DataRow = Tb1.Tables("View_ItemsProductionUnit").NewRow

                R("ItemID") = RD("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    R("ItemName") = RD("ItemName").ToString
                    R("Unit") = RD("Unit").ToString
                    R("Groups") = RD("Groups").ToString

                ElseIf currentLanguage = "en-Us" Then
                    R("ItemName") = RD("ItemNameEng").ToString
                    R("Unit") = RD("UnitEng").ToString
                    R("Groups") = RD("GroupsEng").ToString

                End If

                ' Val turns an empty or null sum into 0.
                R("Quantity") = Val(RD("Quantity").ToString)
                R("ProductItem") = "1"

                Tb1.Tables("View_ItemsProductionUnit").Rows.Add(R)

            Loop
            Cmd.Dispose()
            RD.Close()
            Con.Close()

        Catch
        End Try
    End Function

#Region ":: MoveRow"
    ''' <summary>
    ''' Puts the current cell on the last row's ItemID, which also scrolls the grid to the end.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region ":: FillInvoicesFromDB ColumnMouseDoubleClick"
    ''' <summary>
    ''' Double-clicking a column header toggles the grid between filling the form and its designed
    ''' size.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVINVOICE.ColumnHeaderMouseDoubleClick

        Try
            If DGVINVOICE.Dock = DockStyle.Fill Then
                DGVINVOICE.Dock = DockStyle.None
            Else
                DGVINVOICE.Dock = DockStyle.Fill
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#End Region

#Region "Control buttons"

#Region "Exit"
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        ' Clears the shared CmdR before closing.
        CmdR = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints only while their buttons are enabled, and Escape closes the form.
    ''' Nothing is returned, so the result is False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

#End Region
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
#End Region

#Region "Control buttons"
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Sends Tb1, as filled by the last search, to the report under "View_ItemsProductionUnit",
    ''' then opens the report viewer; the values must be set before the viewer is shown.
    ''' </summary>
    Public Function BTNPRINTED()

        Try

            Dim selectionFormula As String = ""

            Dim Rpt As New Reports.DSReport

            Dim PathName As String = ""
            ' The report file is chosen by language from the application folder, with a separate
            ' English layout.
            If currentLanguage = "ar-Sa" Then
                PathName = Application.StartupPath & "\ItemsAlternativesItems.rpt"

            ElseIf currentLanguage = "en-Us" Then
                PathName = Application.StartupPath & "\ItemsAlternativesItemsEng.rpt"
            End If

            Dim ClsRpt As New Reports.ClsReport

            ClsRpt.SetvaluesForReport(selectionFormula, Tb1, PathName, "View_ItemsProductionUnit")

            Dim F As New Reports.FrmMainReport
            F.Show()

        Catch ex As Exception

        End Try

    End Function
#End Region

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")

        End If
    End Sub

    Private Sub FrmReportAlternativesItems_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' The user's permission string for this branch must be loaded before
        ' SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        FillGridSearch()

        SetThisFormPermissions()
    End Sub

    Private Sub SetThisFormPermissions()
        ' Print is enabled only when the permission string grants permission 850.
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 850)

    End Sub

End Class
