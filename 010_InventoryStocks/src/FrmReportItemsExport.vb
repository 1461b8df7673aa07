' Lets a user filter items by group, item number and name, shows the matches in a grid, and
' exports them to an Excel workbook. FillGridSearch builds the filter from the three combo boxes,
' fills the shared DataSet Tb under the table name ViewIndexOfItems, binds it to the grid and
' enables export only when rows came back. BtnExport_Click reads that same table, so it writes
' whatever the last search returned. Pressing Ctrl in a combo box opens FrmSearchData to pick a
' value, F7 runs the search and Escape closes the form.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading
Imports BasicData
Imports Microsoft.Office.Interop
Imports Classes

Public Class FrmReportItemsExport
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the last search result; it is filled by FillGridSearch and read by BtnExport_Click.
    ''' </summary>
    Dim Tb As New DataSet
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Any failure while switching the keyboard layout is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try


    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        ' With On Error Resume Next, a failure in the search dialog leaves the combo boxes as they
        ' were. The picked number and name are copied into both boxes together.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "6"
                frm.ShowDialog()
                CmbItemNo.Text = frm.NOR
                CmbItemName.Text = frm.NAMER
        End Select

    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "6"
                frm.ShowDialog()
                CmbItemNo.Text = frm.NOR
                CmbItemName.Text = frm.NAMER
        End Select
    End Sub
    Private Sub FrmReportItemsExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call FillComboBoxes()
    End Sub
    Public Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Dim sql As String
        Dim tbGroups As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, tbGroups, sql, "1")
        ' A group value of 0 is what FillGridSearch treats as no group filter.
        CmbGroups.SelectedValue = 0

    End Sub
    Private Sub FillGridSearch()
        Try
            Dim sqlstr As String = ""
            Dim ItemNameR As String = ""
            Dim UnitsR As String = ""
            Dim GroupsR As String = ""


            ' If currentLanguage matches neither value, the column names stay empty, the query
            ' text cannot run, and the empty Catch leaves the grid unchanged.
            If currentLanguage = "ar-Sa" Then

                ItemNameR = "ItemName"
                UnitsR = "Units"
                GroupsR = "Groups"

            ElseIf currentLanguage = "en-Us" Then

                ItemNameR = "ItemNameEng"
                UnitsR = "UnitsEng"
                GroupsR = "GroupsEng"
            End If
            If CmbGroups.SelectedValue = "0" Then
            Else

                Dim codes As String
                Dim code As String = ""
                ' The returned codes are placed directly inside the IN list, so they must already
                ' form a comma-separated SQL list.
                codes = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, code, 2)
                sqlstr = sqlstr & " And MDCodeGroup  in (" & codes & ") "
            End If


            ' Every clause starts with "And" because it is appended after the fixed condition
            ' ItemID <> ''. The item number is an exact match, while the name is matched against
            ' both the Arabic and English columns.
            If CmbItemNo.Text.Trim <> "" Then
                sqlstr = sqlstr & " And ItemID = @ItemID "
            End If
            If CmbItemName.Text.Trim <> "" Then

                sqlstr = sqlstr & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"

            End If
            ' This condition is added on every search, whatever the other filters are.
            sqlstr = sqlstr & "  And TypeItems=2"

            Dim sconstr As New SqlConnection
            Dim Scmd As New SqlCommand

            sconstr.ConnectionString = SqlConstring
            sconstr.Open()

            Scmd = sconstr.CreateCommand
            Scmd.CommandType = CommandType.Text

            ' Group By collapses duplicate view rows that share these columns, and ROW_NUMBER
            ' numbers the remaining rows 1, 2, 3… in ItemID order as Sr.
            Scmd.CommandText = "Select ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID," & ItemNameR & " as ItemName," & UnitsR & " as Units," & GroupsR & " as Groups,PriceSales  from dbo.ViewItems where  ItemID <>''  " & sqlstr & " Group By ItemID," & ItemNameR & "," & UnitsR & "," & GroupsR & ",PriceSales  Order by ItemID"
            If CmbItemNo.Text.Trim <> "" Then
                Scmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The text is wrapped in %, so typing "pen" also matches "Pencil" or "Open".
                Scmd.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            End If
            Dim SCmdget_details As New SqlDataAdapter(Scmd.CommandText, sconstr)
            ' The adapter's command is replaced with Scmd so that the added parameters are sent
            ' with the query.
            SCmdget_details.SelectCommand = Scmd

            ' Clearing first stops Fill from appending a new result to the previous one.
            Tb.Clear()

            SCmdget_details.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            sconstr.Close()

            ' Export is possible only after a search that returned at least one row.
            If DGVINVOICE.Rows.Count > 0 Then
                BtnExport.Enabled = True
            Else
                BtnExport.Enabled = False
            End If
            Call MoveRow()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the grid's current cell to the ItemID column of the last row.
                DGVINVOICE.CurrentCell() = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Because the function returns without a value, it returns False, so these keys are still
        ' passed on to normal processing.
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub
    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click

        Dim xlstr As String = ""
        Dim folderBrowserDialog1 As New System.Windows.Forms.FolderBrowserDialog
        Try
            If (folderBrowserDialog1.ShowDialog = DialogResult.OK) Then

                ' The thread culture is switched to en-US before the Excel automation calls and is
                ' not restored afterwards.
                Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")

                Dim app As Microsoft.Office.Interop.Excel.Application
                app = CreateObject("Excel.Application")

                Dim excelWorkBook As Microsoft.Office.Interop.Excel.Workbook = app.Workbooks.Add()
                Dim xlWorkSheet1 As Microsoft.Office.Interop.Excel.Worksheet = excelWorkBook.Worksheets(1)
                Dim misValue As Object = System.Reflection.Missing.Value


                Dim rowcounter As Integer = 0
                ' Each data row becomes one sheet row, starting at row 1 with no header row.
                ' Columns 2 and 3 take five characters starting at index 2 of ItemID, so "9912345"
                ' gives "12345". An ItemID shorter than 7 characters throws, and the Catch below
                ' reports it.
                For Each rows As DataRow In Tb.Tables("ViewIndexOfItems").Rows
                    Dim x As String = rows("ItemID")
                    x = x.Substring(2, 5)
                    xlWorkSheet1.Cells(rowcounter + 1, 1) = rows("ItemName")
                    xlWorkSheet1.Cells(rowcounter + 1, 2) = x
                    xlWorkSheet1.Cells(rowcounter + 1, 3) = x
                    xlWorkSheet1.Cells(rowcounter + 1, 4) = 2
                    xlWorkSheet1.Cells(rowcounter + 1, 5) = rows("PriceSales")
                    xlWorkSheet1.Cells(rowcounter + 1, 6) = 4
                    xlWorkSheet1.Cells(rowcounter + 1, 7) = 0
                    xlWorkSheet1.Cells(rowcounter + 1, 8) = 99
                    xlWorkSheet1.Cells(rowcounter + 1, 9) = 0
                    xlWorkSheet1.Cells(rowcounter + 1, 10) = 15
                    xlWorkSheet1.Cells(rowcounter + 1, 11) = 0
                    xlWorkSheet1.Cells(rowcounter + 1, 12) = 0
                    xlWorkSheet1.Cells(rowcounter + 1, 13) = 5
                    xlWorkSheet1.Cells(rowcounter + 1, 14) = 0
                    xlWorkSheet1.Cells(rowcounter + 1, 15) = 0
                    xlWorkSheet1.Cells(rowcounter + 1, 16) = 1
                    xlWorkSheet1.Cells(rowcounter + 1, 17) = 0
                    rowcounter += 1

                Next
                Dim filename As String = "\ExportedItems.xls"

                ' The file is always named ExportedItems.xls inside the chosen folder and is saved
                ' in the older workbook format.
                Dim Path As String = folderBrowserDialog1.SelectedPath & filename
                xlstr = Path
                xlWorkSheet1.Columns.AutoFit()
                excelWorkBook.SaveAs(Path, Microsoft.Office.Interop.Excel.XlFileFormat.xlWorkbookNormal, _
                    misValue, misValue, misValue, misValue, _
                    Microsoft.Office.Interop.Excel.XlSaveAsAccessMode.xlExclusive, _
                    misValue, misValue, misValue, misValue, misValue)
                ' Cleanup runs in this order: release the sheet, close the workbook without saving
                ' again, release it, quit Excel, release the application, and then collect garbage
                ' so the COM references are freed.
                ReleaseObject(xlWorkSheet1)


                excelWorkBook.Close(False, misValue, misValue)
                ' Release object references.
                ReleaseObject(excelWorkBook)

                app.Quit()
                ReleaseObject(app)

                ' Force garbage collector cleanup.
                GC.Collect()

                MessageBox.Show("Export Done Successfully!" & vbCrLf & "تمت عملية تصدير الاصناف بنجاح", Clsmain.GetMsg("HeaderRepN"))

            End If
        Catch ex As Exception
            ' Every export exception, whatever its cause, shows this message about the required
            ' item number format.
            MessageBox.Show("ضروري ان أيكون رقم الصنف مكون من 7 أرقام ومبتدئاً بالرقم 99", Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK)


        End Try

    End Sub
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            ' Calls ReleaseComObject repeatedly until the reference count reaches zero, and any
            ' error is ignored.
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard layout follows the interface language; for any other value it is left
        ' unchanged.
        If currentLanguage = "ar-Sa" Then

            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub


    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        ' ItemNo is set from the current row and then passed to a new item form, which opens as a
        ' child of the same MDI parent.
        ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
        Dim frmtypes As New BasicData.FrmItems
        frmtypes.MdiParent = Me.MdiParent
        frmtypes.GetItemNo(ItemNo)
        frmtypes.Show()
    End Sub

    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "10"
                frm.ShowDialog()
                ' A result of "0" from the dialog leaves the current group selection unchanged.
                If frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = frm.NOR

                End If
        End Select

    End Sub
End Class
