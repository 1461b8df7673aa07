' Lets the user pick a warehouse and a text file of code/quantity lines exported from a device,
' and sorts each line into two grids. ReadFileSql rebuilds both tables, then checks each code in
' turn as a stock item, a unit barcode and a batch barcode. Codes matching any of these go to the
' DGVINVOICEF grid through Tb1, and the rest go to the DGVINVOICEN grid through Tb, which is also
' what the print button sends to the report. The OK button hands the path, warehouse and separator
' back through objRe only when the matched grid has rows.
Option Compare Text
Imports Classes
Public Class FrmDeviceInventory
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the unmatched-codes table "ViewIndexOfItems", which backs DGVINVOICEN and is the data
    ''' passed to the printed report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Holds the matched-codes table "ItemFound" behind DGVINVOICEF; its columns carry an N suffix
    ''' so they stay distinct from the unmatched table.
    ''' </summary>
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlClient.SqlDataAdapter
    Dim cmd1 As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' Results for the opener: path, selected warehouse value and separator text. An empty string
    ''' in slot 0 marks a cancel or Escape.
    ''' </summary>
    Public objRe(2) As Object
    Dim ob(2) As Object
    Dim wherestr As String = ""

    Private Sub FrmDeviceInventory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Preselects the third entry of the separator list, whose text ReadFileSql uses to split
        ' each file line.
        TxtIntreval.SelectedIndex = 2
    End Sub

    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the shared search dialog in mode "14". A returned NOR of "0"
            ' means nothing was chosen, so the selection is left as it was.
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                frm.Frm = "14"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = frm.NOR
                Else
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub FrmSearchItemStocktaking_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            ' Fills the warehouse list for the current branch, showing the Arabic or English name
            ' column by current language. Any other language value leaves the list empty.
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "BranchID", BranchID, CmbWarehouse)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "BranchID", BranchID, CmbWarehouse)
        End If
        ' When a fixed warehouse is set for this point of sale, it is forced and locked so the
        ' count cannot target another warehouse.
        If WarehousePosID <> "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean

        ' Enter is turned into Tab so keyboard entry moves through the fields. The function
        ' returns its default False, so the key is still processed normally.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            objRe(0) = ""
            Me.Close()
        End If
    End Function

    Private Sub FillGridSearchFound()
        ' The BranchID=0 filter gives the table its column layout, plus whatever rows match that
        ' filter. Clear then Fill resets the grid before each read.
        Ad = New SqlClient.SqlDataAdapter("Select ItemID,ItemName,BatchNo,QuantityAv from dbo.ViewItems where  BranchID=0", SqlConstring)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb, "ViewIndexOfItems")
        DGVINVOICEN.DataSource = Tb.Tables("ViewIndexOfItems")
    End Sub


    Private Sub FillGridSearchNotFound()
        Ad1 = New SqlClient.SqlDataAdapter("Select ItemID as ItemIDN,ItemName as ItemNameN,BatchNo as BatchNoN,QuantityAv as QuantityAvN from dbo.ViewItems where  BranchID=0", SqlConstring)
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        Tb1.Clear()
        Ad1.Fill(Tb1, "ItemFound")
        DGVINVOICEF.DataSource = Tb1.Tables("ItemFound")
    End Sub

    Private Sub ADDItemsNotFound(ItemNoR As String, QtyR As String, BatchNoR As String)
        Try
            Dim NewRow As DataRow
            ' Any failure, such as the table not yet being filled, is swallowed, so the line is
            ' silently dropped.
            NewRow = Tb.Tables("ViewIndexOfItems").NewRow
            NewRow("ItemID") = ItemNoR
            NewRow("ItemName") = "==="
            NewRow("BatchNo") = BatchNoR
            ' Val reads the leading number of the quantity text, so "5x" gives 5 and text with no
            ' leading digits gives 0.
            NewRow("QuantityAv") = Val(QtyR)
            Tb.Tables("ViewIndexOfItems").Rows.Add(NewRow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ADDItemsFound(ItemNoR As String, QtyR As String, BatchNoR As String)
        Try
            Dim NewRow As DataRow
            NewRow = Tb1.Tables("ItemFound").NewRow
            NewRow("ItemIDN") = ItemNoR
            NewRow("ItemNameN") = "==="
            NewRow("BatchNoN") = BatchNoR
            NewRow("QuantityAvN") = Val(QtyR)
            Tb1.Tables("ItemFound").Rows.Add(NewRow)
        Catch ex As Exception

        End Try
    End Sub

    Public Function ReadFileSql()
        Try
            FillGridSearchFound()
            FillGridSearchNotFound()
            Dim Str() As String
            Dim Barcode As String = ""
            Dim FileReader As IO.StreamReader = IO.File.OpenText(TxtPath.Text)
            Dim j As Integer = 1
            Dim DisciprtionTRN As String
            Do
                DisciprtionTRN = FileReader.ReadLine
                If IsNothing(DisciprtionTRN) = False Then
                    ' Splits on the first character of the separator text. Lines with fewer than
                    ' two fields, such as blank lines, are skipped.
                    Str = DisciprtionTRN.Split(CType(TxtIntreval.Text, Char))
                    If Str.Length > 1 Then
                        ' Checks in this order: an item already stocked in this branch and
                        ' warehouse, then a unit barcode, then a batch barcode. Otherwise the line
                        ' goes to the unmatched list.
                        If ChechItemNo(Str(0)) = True Then
                            ADDItemsFound(Str(0), Str(1), "")
                        Else
                            Barcode = Clsmain.GetUnitBarcode(Str(0), "I")
                            If Barcode <> "" Then
                                Dim uNITBARC As String = Clsmain.GetUnitBarcode(Str(0), "U")
                                Str(0) = Barcode
                                ' The code is replaced by the item value from GetUnitBarcode with
                                ' "I", and the quantity is scaled by the unit factor from "U". For
                                ' example, line "123,5" with a factor of 12 records a quantity of
                                ' 60.
                                ADDItemsFound(Str(0), (Str(1) * Val(uNITBARC)), "")
                            Else
                                Barcode = Clsmain.GetBatchBarcode(Str(0))
                                If Barcode <> "" Then
                                    Dim BatchNo As String = Barcode
                                    ' For a batch barcode, the value returned by GetBatchBarcode
                                    ' goes in the item column and the scanned code is kept as the
                                    ' batch number.
                                    ADDItemsFound(BatchNo, Str(1), Str(0))
                                Else
                                    ADDItemsNotFound(Str(0), Str(1), "")
                                End If
                            End If
                        End If
                    End If
                End If
            Loop Until DisciprtionTRN Is Nothing
            FileReader.Close()
            FileClose(1)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns True only if a Quantity row exists for this item, branch and selected warehouse. If
    ''' no warehouse is selected, DBNull is sent and no row matches. On an exception the function
    ''' falls through to its default False.
    ''' </summary>
    Public Function ChechItemNo(ByVal ItemID As String) As Boolean
        Try
            Dim myconnection As New SqlClient.SqlConnection
            myconnection.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = myconnection
            myconnection.Open()
            cmd.CommandText = "select ItemID FROM Quantity where ItemID=@ItemID and BranchID=@BranchID And WareHouseID=@WareHouseID"
            cmd.Parameters.AddWithValue("@ItemID", ItemID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@WareHouseID", If(CmbWarehouse.SelectedValue, DBNull.Value))
            Dim Reader2 As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If Reader2.Read Then
                Reader2.Close()
                myconnection.Close()
                Return True
            Else
                Reader2.Close()
                myconnection.Close()
                Return False
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub BtnOkDevice_Click(sender As Object, e As EventArgs) Handles BtnOkDevice.Click
        ' Results are only returned when at least one code was matched; otherwise a message is
        ' shown and the form stays open.
        If DGVINVOICEF.Rows.Count > 0 Then
            objRe(0) = TxtPath.Text
            objRe(1) = CmbWarehouse.SelectedValue
            objRe(2) = TxtIntreval.Text
            Me.Close()
        Else
            MessageBox.Show(Clsmain.GetMsg("NotReaderDivN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click

        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If (OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim strPath As String = (OpenFileDialog1.FileName)
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        ' Validation runs even if the dialog was cancelled, so a path chosen earlier is read
        ' again.
        If Validations() = True Then
            ReadFileSql()
        End If
    End Sub

    ''' <summary>
    ''' Checks both the path and the warehouse, showing a message for each one that is empty, and
    ''' returns False if either is missing.
    ''' </summary>
    Function Validations() As Boolean
        Dim flag As Boolean = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            flag = False
        Else
        End If

        If (CmbWarehouse.Text = "") Then
            MessageBox.Show(Clsmain.GetMsg("WareStockN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehouse.Focus()
            flag = False
        Else
        End If
        Return flag
    End Function

    Private Sub BbtCancelDevice_Click(sender As Object, e As EventArgs)
        ' Same cancel signal as Escape: an empty path tells the opener nothing was chosen.
        objRe(0) = ""
        Me.Close()
        Exit Sub
    End Sub

    Private Sub DGVINVOICEF_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEF.CellContentClick

    End Sub

    Private Sub DGVINVOICEF_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEF.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub DGVINVOICEN_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEN.CellContentClick

    End Sub

    Private Sub DGVINVOICEN_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEN.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


    Private Sub DGVINVOICEF_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEF.RowsAdded
        Try
            ' Renumbers every real row each time rows are added, so the serial column stays 1, 2,
            ' 3 and so on. The new-row placeholder is skipped.
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICEF.Rows
                If Not row.IsNewRow Then
                    row.Cells("SrN").Value = rowNumber
                    rowNumber = rowNumber + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICEN_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEN.RowsAdded
        Try
            ' Same renumbering for the unmatched grid's Sr column.
            Dim rowNumber As Integer = 1
            For Each row As DataGridViewRow In Me.DGVINVOICEN.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = rowNumber
                    rowNumber = rowNumber + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub


    Public Function BTNPRINTED()
        Try
            ' The report file is expected next to the executable and is bound to the unmatched
            ' table Tb under the table name "ViewIndexOfItems". Errors are swallowed, so a missing
            ' report simply shows nothing.
            Dim printName As String = System.Windows.Forms.Application.StartupPath & "\" & "NotItemsInventory.rpt"
            Dim obj As New Reports.ClsReport
            obj.SetvaluesForReport("", Tb, printName, "ViewIndexOfItems")
            Dim frm As New Reports.FrmMainReport
            frm.Show()

        Catch ex As Exception

        End Try
    End Function
End Class
