' Holds the item master form's logic for editing, deleting, printing, loading an item picture and
' mapping keyboard shortcuts. BTNUPDATERECORD puts the form into edit mode by reloading the unit
' and warehouse grids. UPDATERECORD then sends every field to the Update_Items stored procedure
' and, when a row changes, refreshes the related unit and quantity data. OpenFileDialog1.FileName
' is shared state between these routines: an empty string means no new picture, "-1" means the
' picture was removed, and anything else is a file path to read. Option Compare Text makes every
' string comparison here case-insensitive, including the language and VAT category checks.
Option Compare Text
Imports System.IO
Imports Classes
Imports Accounting
Imports Inventory_Stocks
Imports Purchases
Imports Reports
Imports System.Data.SqlClient
Imports System.Resources
Imports CrystalDecisions.Shared
Imports BarcodeLib.Barcode

Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the edited item to Update_Items with 32 parameters that are filled by position, so the
    ''' order of the Parameters.Add calls must match the index assignments below. Any exception is
    ''' swallowed, and the command and connection are released after the Try.
    ''' </summary>
    Private Sub UPDATERECORD()
        Dim SqlCon As New SqlConnection ' تعريف كائن اتصال
        SqlCon.ConnectionString = SqlConstring
        SqlCon.Open() ' فتح الاتصال
        Dim SqlCmd As New SqlCommand ' تعريف كائن امر
        SqlCmd.Connection = SqlCon ' اضافة الاتصال الى كاءن
        SqlCmd.CommandType = CommandType.StoredProcedure ' نوع الامر
        Try
            SqlCmd.Parameters.Clear()            ' حذف جميع البارمترات
            SqlCmd.CommandText = "Update_Items" ' تحديد اسم الاجراء
            ' تعريف البارمترات والانواع طبقا لنوع العمود فى الجدول
            SqlCmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Parameter index 1 is @MDCodeGroup; from here each Add takes the next index, ending
            ' with @ReasonCode at index 31.
            SqlCmd.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCmd.Parameters.Add("@ReasonCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            'القيم الى عناصر البارامتر 
            SqlCmd.Parameters(0).Value = TxtItemNo.Text
            ' The combo SelectedValue objects are passed as they are, so the database receives
            ' whatever value member each combo is bound to.
            SqlCmd.Parameters(1).Value = CmbGruopName.SelectedValue
            SqlCmd.Parameters(2).Value = CmbUnitName.SelectedValue
            SqlCmd.Parameters(3).Value = TxtItemNameArb.Text
            SqlCmd.Parameters(4).Value = TxtManufactureNo.Text
            SqlCmd.Parameters(5).Value = TxtExtraDate.Text
            SqlCmd.Parameters(6).Value = txtEncoded.Text
            ' An empty FileName and the "-1" removal marker both send DBNull for the picture; only
            ' a real path is read from disk.
            If Not OpenFileDialog1.FileName = "" Then
                If Not OpenFileDialog1.FileName = "-1" Then
                    Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                    Dim br As New BinaryReader(fs)
                    Dim oByte() As Byte
                    ' The upper bound is Length - 1, so the array holds exactly Length bytes; a
                    ' 2048-byte file gives indexes 0 to 2047.
                    oByte = New Byte(fs.Length - 1) {}
                    br.Read(oByte, 0, fs.Length)
                    SqlCmd.Parameters(7).Value = oByte
                Else
                    SqlCmd.Parameters(7).Value = DBNull.Value
                End If
            Else
                SqlCmd.Parameters(7).Value = DBNull.Value
            End If
            ' @BarcodeValue is always 19, the request quantity and request point are sent as 0,
            ' and both barcode display flags are True.
            SqlCmd.Parameters(8).Value = 19
            SqlCmd.Parameters(9).Value = TxtLocation.Text
            SqlCmd.Parameters(10).Value = 0
            SqlCmd.Parameters(11).Value = 0
            ' Val reads only the leading numeric part of the text, so an empty profit box becomes
            ' 0.
            SqlCmd.Parameters(12).Value = Val(TxtProfit.Text)
            SqlCmd.Parameters(13).Value = True
            SqlCmd.Parameters(14).Value = True
            ' @NotIm is 1 only when FileName is empty. A chosen file or the "-1" marker sends 0,
            ' which lets the procedure tell "picture untouched" apart from "picture replaced or
            ' removed".
            If Not OpenFileDialog1.FileName = "" Then
                SqlCmd.Parameters(15).Value = 0
            Else
                SqlCmd.Parameters(15).Value = 1
            End If
            SqlCmd.Parameters(16).Value = CmbCompany.SelectedValue
            SqlCmd.Parameters(17).Value = CmbGruopNameS.SelectedValue
            SqlCmd.Parameters(18).Value = 0
            SqlCmd.Parameters(19).Value = 0
            ' Type and status are stored as SelectedIndex, so reordering the items in either combo
            ' changes the meaning of the values already stored.
            SqlCmd.Parameters(20).Value = CmbType.SelectedIndex
            SqlCmd.Parameters(21).Value = CmbStats.SelectedIndex
            SqlCmd.Parameters(22).Value = Val(TxtTaxAmount.Text)
            ' @StatsTax is 1 only for VAT category "S" ("s" also matches under Option Compare
            ' Text). The same category value is also sent as @TaxCode at index 30.
            If CmbCategoriesVat.SelectedValue = "S" Then
                SqlCmd.Parameters(23).Value = 1
            Else
                SqlCmd.Parameters(23).Value = 0
            End If
            SqlCmd.Parameters(24).Value = TxtItemNameEng.Text
            SqlCmd.Parameters(25).Value = CmbModeName.SelectedValue
            SqlCmd.Parameters(26).Value = TxtWeight.Text
            SqlCmd.Parameters(27).Value = 0
            ' The serial-number flag is True only when the first entry of CmbNotes is selected.
            If CmbNotes.SelectedIndex = 0 Then
                SqlCmd.Parameters(28).Value = True
            Else
                SqlCmd.Parameters(28).Value = False
            End If
            SqlCmd.Parameters(29).Value = ChFav.Checked
            SqlCmd.Parameters(30).Value = CmbCategoriesVat.SelectedValue
            SqlCmd.Parameters(31).Value = CmbTaxExempReason.SelectedValue
            Dim N As Integer = SqlCmd.ExecuteNonQuery()
            ' The change is logged as soon as the procedure returns, even if no row was affected.
            ' ITE is passed alongside the current code, and BTNUPDATERECORD sets it from the code
            ' shown before editing.
            SaveAllTransferItems("تعديل صنف", 5, 1, TxtItemNo.Text, 0, ITE)
            ' These follow-up steps run only after a successful update. Resetting FileName to ""
            ' makes a later save send DBNull and @NotIm 1 instead of reading the file again.
            If N > 0 Then

                BtnNew.Focus()
                TxtItemNo.ReadOnly = True
                InsertUnitInBracnhes()
                InsertItemWareQuantity()
                InsertItemWareQuantityBranches()
                BTNENABLEDTRUE()
                DataGridViewU.AllowUserToAddRows = False
                OpenFileDialog1.FileName = ""
                EditQtyStock()
                RecordCount()
                FillGridUnit()
                FillData()


            End If
        Catch ex As Exception
        End Try
        SqlCmd.Dispose() ' تحرير الذاكرة
        SqlCon.Close() ' قفل الاتصال
    End Sub
    ''' <summary>
    ''' Loads the stored picture for the current item code into PBImageItem. If no row matches,
    ''' ExecuteScalar returns Nothing and the current picture stays. A DBNull column makes
    ''' DirectCast throw, and the Catch clears the picture.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Try
            Dim MyCon As New SqlConnection
            MyCon.ConnectionString = SqlConstring
            Dim MyCmd As SqlCommand
            Dim strCommand As String = "SELECT Images FROM dbo.Items WHERE ItemID = @ItemID"
            If MyCon.State = ConnectionState.Open Then MyCon.Close()
            MyCon.Open()
            MyCmd = New SqlCommand(strCommand, MyCon)
            MyCmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            Dim ImageData As Byte() = DirectCast(MyCmd.ExecuteScalar(), Byte())
            If ImageData IsNot Nothing Then
                If ImageData.Length > 0 Then
                    ' The bitmap is built from the bytes held in memory, so no temporary file is
                    ' needed.
                    Dim ms As New MemoryStream(ImageData, True)
                    ms.Write(ImageData, 0, ImageData.Length)
                    PBImageItem.Image = New Bitmap(ms)
                    ms.Close()
                Else : PBImageItem.Image = Nothing
                End If
            End If
            MyCon.Close()
            MyCmd.Dispose()
        Catch Ex As Exception
            PBImageItem.Image = Nothing
        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Me.BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Switches the form into edit mode. It needs a non-empty item code, and without Edit
    ''' permission it needs a confirmed PIN. It then captures the current code, disables the
    ''' navigation buttons and reloads the grids.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        ' Clearing FileName means an edit that never picks a new picture is saved with @NotIm 1.
        OpenFileDialog1.FileName = ""
        If TxtItemNo.Text = "" Then
            MessageBox.Show(GetMsg("SelectEditN"), GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If HasPermission(PermissionString, FormPermissionEnum.FormPermissions.Edit) = False Then
            Dim co As New FrmConfimPasswordPIN
            co.ShowDialog()
            If co.P = 0 Then Exit Sub
        End If
        ' ITE must be set before ClearText and the grid reloads, because UPDATERECORD passes it to
        ' the change log.
        ITE = TxtItemNo.Text ' حفظ كود الصنف قبل التعديل
        X = True
        BtnEnableFalse()
        TaxDisplay()
        ClearText()
        FillGridUnit()
        ' FillGridWaBranch chooses its query from TxtItemNo.ReadOnly, which is read here before
        ' the ChangeID check below changes it.
        FillGridWaBranch()
        FillData()
        If HasPermission(PermissionString, FormPermissionEnum.FormPermissions.ChangeID) = True Then
            TxtItemNo.ReadOnly = False
        Else
            TxtItemNo.ReadOnly = True
        End If

        TxtItemNameArb.Focus()
    End Sub
    ''' <summary>
    ''' Fills the branch warehouse quantity grid. While the item code is editable it queries the
    ''' literal code "-" instead of the current code. Otherwise it queries the shown item's rows in
    ''' the current branch.
    ''' </summary>
    Private Sub FillGridWaBranch()
        Dim myCMD As String = ""
        ' The comparison ignores case, so "ar-SA" and "en-US" also select the Arabic or English
        ' column names.
        If currentLanguage = "ar-Sa" Then
            myCMD = "BWBrWaName"
        ElseIf currentLanguage = "en-Us" Then
            myCMD = "BWBrWaNameEng"
        End If
        If TxtItemNo.ReadOnly = False Then
            AdWB = New SqlDataAdapter("Select WareHouseID,(SELECT " & myCMD & " FROM  BranchsAndWarehouse WHERE  BWCode=Quantity.WareHouseID) AS CmbWarehouse,QuantityIn as QuantityInW ,QuantityAv as QuantityAvW,RequestPoint,RequestQuantity ,'' as SizeName,'' as ColorName,BatchNo,ExpireDate,ExpireDayNo,ColorID,SizeID,StatusItem from Quantity where ItemID=N'-' and BranchID=" & BranchID & "", SqlConstring)
        Else
            AdWB = New SqlDataAdapter("Select WareHouseID,(SELECT " & myCMD & " FROM  BranchsAndWarehouse WHERE  BWCode=Quantity.WareHouseID) AS CmbWarehouse,QuantityIn as QuantityInW ,QuantityAv as QuantityAvW,RequestPoint,RequestQuantity ,'' as SizeName,'' as ColorName,BatchNo,ExpireDate,ExpireDayNo,ColorID,SizeID,StatusItem from Quantity where ItemID=@ItemID and BranchID=" & BranchID & "", SqlConstring)
            AdWB.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        End If
        ' The command builder creates insert, update and delete commands from AdWB's select, so
        ' edits made in TbWB can be written back through AdWB.Update.
        cmdWB = New SqlCommandBuilder(AdWB)
        ' Fill appends rows, so the table is cleared first to keep the previous item's rows out of
        ' the grid.
        TbWB.Clear()
        AdWB.Fill((TbWB))
        DataGridView1.DataSource = TbWB
    End Sub
    ''' <summary>
    ''' Returns 1 when the summed available quantity of the item in the current branch is above
    ''' zero, and 0 otherwise; rows of 3 and 2 give 5, so the result is 1, while 5 and -5 give 0.
    ''' </summary>
    Public Function GetWarehouseQty()
        Try
            GetWarehouseQty = 0

            Dim Con As New SqlConnection
            Con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            Dim dr As SqlDataReader
            cmd.Connection = Con
            Con.Open()
            cmd.CommandText = "SELECT sum(QuantityAv) as QuantityAv  FROM Quantity WHERE ItemID =@ItemID And  BranchID='" & BranchID & "' "
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            dr = cmd.ExecuteReader
            If dr.Read Then
                ' When no rows match, the sum is NULL and ToString gives "". Its numeric
                ' conversion throws, the Catch swallows it, and the result stays 0.
                If dr("QuantityAv").ToString > 0 Then
                    GetWarehouseQty = 1
                End If
            End If
            cmd.Dispose()
            dr.Close()
            Con.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        Me.BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards the current edit. It clears the picture marker, re-enables the buttons, locks the
    ''' item code, stops new unit rows and reloads the last record.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        OpenFileDialog1.FileName = ""
        BTNENABLEDTRUE()

        TxtItemNo.ReadOnly = True
        DataGridViewU.AllowUserToAddRows = False
        BTNLASTRECORD()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Each shortcut runs the same routine as its button, but only while that button is enabled, so
    ''' the keys follow the form's current mode.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                     ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            End If

        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                FindRecord()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes the current item after a Yes answer. The permission checked is Edit, with a PIN as a
    ''' fallback. An item whose summed received quantity compares above "0" cannot be deleted.
    ''' </summary>
    Public Sub DELETEDRECORD()
        Dim result As String = MessageBox.Show(GetMsg("DeleteN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question _
                                         , MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If result = vbYes Then
            'سياسة الصلاحيات
            If HasPermission(PermissionString, FormPermissionEnum.FormPermissions.Edit) = False Then
                Dim co As New FrmConfimPasswordPIN
                co.ShowDialog()
                If co.P = 0 Then Exit Sub
            End If
            ' Apostrophes in the code are doubled because the code is joined into the SQL text
            ' here rather than passed as a parameter.
            If MaxAccount("Select Sum(QuantityIn) from Quantity Where ItemID =N'" & TxtItemNo.Text.Replace("'", "''") & "'") > "0" Then
                MessageBox.Show(GetMsg("ItemsDeleteQty"), GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Sqlcon.Open()
            Dim SqlCmd As New SqlCommand
            SqlCmd.Connection = Sqlcon
            SqlCmd.CommandType = CommandType.Text
            Try
                SqlCmd.CommandText = "Delete from Items  where  ItemID =@ItemID"
                SqlCmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                SqlCmd.ExecuteNonQuery()
                ' The second statement reuses the @ItemID parameter already added, so it removes
                ' ItemsJoin rows for the same code. If it fails, the Items row deleted just before
                ' stays deleted.
                SqlCmd.CommandText = "Delete ItemsJoin where JoinItem=@ItemID"
                SqlCmd.ExecuteNonQuery()
                SaveAllTransfer("حذف صنف", 5, 2, TxtItemNo.Text, 0)
                ' The item list is refreshed and the last record is shown so the form does not
                ' keep showing the deleted item.
                FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, "", PermissionString)
                BTNLASTRECORD()

            Catch ex As Exception
                MessageBox.Show(GetMsg("NotDeleteN"), GetMsg("HeaderRepN"))
            End Try

            SqlCmd.Dispose()
            Sqlcon.Close()
        Else
        End If


    End Sub

    Private Sub BtnDeleteImage_Click(sender As Object, e As EventArgs) Handles BtnDeleteImage.Click
        OpenFileDialog1.FileName = "-1"
        PBImageItem.Image = Nothing
    End Sub

    ''' <summary>
    ''' One handler serves both the item code box and the unit barcode box and switches the input
    ''' keyboard to English; a failure in the switch is ignored.
    ''' </summary>
    Private Sub TxtItemNo_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNo.GotFocus, TxtUBarcode.GotFocus
        Try
            SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to TxtItemNo.TextAlignChanged and only redraws the
    ''' barcode.
    ''' </summary>
    Private Sub cbEncodeType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtItemNo.TextAlignChanged

        ShowBarCode()
    End Sub
    Private Sub TxtItemNo_Leave(sender As Object, e As EventArgs) Handles TxtItemNo.Leave
        ' A code that contains an apostrophe splits into more than one part, so focus stays in the
        ' box; "AB'1" gives two parts. Any other code regenerates the barcode.
        Dim ValuS() As String = TxtItemNo.Text.Split(CChar("'"))
        If ValuS.Length > 1 Then
            TxtItemNo.Focus()
        Else
            ShowBarCode()
        End If
    End Sub
    Private Sub TxtCostSales_GotFocus(sender As Object, e As EventArgs) Handles TxtUCostSales.GotFocus
        Try
            SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtFillQty_GotFocus(sender As Object, e As EventArgs) Handles TxtFillQty.GotFocus
        Try
            SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shared by all numeric boxes. Digits (48 to 57), the period (46) and backspace (8) pass, and
    ''' every other key is suppressed, including the minus sign, so negative values cannot be typed.
    ''' </summary>
    Private Sub TxtRequestPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUCostSales.KeyPress, TxtUAvaragePrice.KeyPress, TxtProfit.KeyPress, TxtFillQty.KeyPress, TxtQtyAv.KeyPress, TxtQtyOpen.KeyPress, TxtUWohPrice.KeyPress, TxtUminPrice.KeyPress, TxtUPrice.KeyPress, TxtUWohPriceP.KeyPress, TxtUminPriceP.KeyPress, TxtUPriceP.KeyPress, TxtCostOpen.KeyPress, TxtTaxAmount.KeyPress, Txtrequset.KeyPress, Txtpoint.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
                Exit Sub
            Else
                e.Handled = True
            End If

        End If
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the item report query for the current branch, either for every item or for codes that
    ''' start with the entered text. "A1" matches "A10" and "A1B". The report file is chosen by
    ''' language, and any error is ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim myCMD As String = ""
            Dim DsRep As New DSReport
            If TxtItemNo.Text = "" Then
                myCMD = "Select * from ViewItems where BranchID=" & BranchID & ""
            Else
                myCMD = "Select * from ViewItems where BranchID=" & BranchID & " and ItemID  like N'" & TxtItemNo.Text.Replace("'", "''") & "%'"
            End If
            Dim ReportStr As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportStr = Application.StartupPath & "\Items.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportStr = Application.StartupPath & "\ItemsEng.rpt"
            End If
            Dim R As New ClsReport
            R.SetvaluesForReport(myCMD, DsRep, ReportStr, "ViewItems")
            Dim FrmReport As New FrmMainReport
            FrmReport.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick a picture, previews it and copies it into the application's Images
    ''' folder, overwriting a file of the same name. On exit TxtImageLog holds the relative path
    ''' "\Images\name".
    ''' </summary>
    Private Sub BtnLoadImage_Click(sender As Object, e As EventArgs) Handles BtnLoadImage.Click
        Try
            Dim SaveFilePath As String
            SaveFilePath = ""
            With OpenFileDialog1
                .Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
                .FilterIndex = 1
                .Title = "SelectIamge"
                .ShowDialog()
                If Len(.FileName) > 0 Then
                    PBImageItem.Image = Image.FromFile(OpenFileDialog1.FileName)
                    TxtImageLog.Text = OpenFileDialog1.FileName
                End If
                ' create images  Directory
                If System.IO.Directory.Exists(Application.StartupPath & "\Images") = True Then

                Else
                    ' The folder is created on first use so CopyFile has a target directory.
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                Dim SaveImagePath As String = Application.StartupPath & "\Images\"
                'Insert the image into the folder
                Dim FSO As Scripting.FileSystemObject
                FSO = New Scripting.FileSystemObjectClass
                FSO.CopyFile(TxtImageLog.Text, SaveImagePath, True)
                FSO = Nothing
                Dim sSize() As String = TxtImageLog.Text.Split(CChar("\"))
                Dim I As Integer
                Dim FileName = ""
                ' The loop leaves the last path segment in FileName; "C:\pics\a.jpg" gives
                ' "a.jpg".
                For I = 0 To sSize.Length - 1
                    FileName = sSize(I)
                Next
                TxtImageLog.Text = FileName
                SaveFilePath = "\Images\" & FileName
                Dim ImagePath As String = Application.StartupPath & "\Images\" & TxtImageLog.Text
                If System.IO.File.Exists(ImagePath) = True Then
                    ' The preview is reloaded from the copy in Images, so it shows the file that
                    ' now sits next to the application.
                    PBImageItem.Image = System.Drawing.Bitmap.FromFile(SaveImagePath & TxtImageLog.Text)
                End If
                ' 153600 bytes is 150 × 1024. A larger file clears the preview and shows a size
                ' message, although FileName is left as it is.
                If New IO.FileInfo(.FileName).Length > 153600 Then
                    PBImageItem.Image = Nothing
                    MessageBox.Show(GetMsg("SelectImageSize"), GetMsg("HeaderRep"))
                End If
                FileName = SaveImagePath & FileName
                TxtImageLog.Text = SaveFilePath
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Works only while Save is enabled, that is in edit mode. A click in the DeleteU column
    ''' removes that unit row; any other cell loads the row into the unit editor fields.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewU.CellClick
        Try
            If BtnSave.Enabled = True Then
                If e.ColumnIndex = DataGridViewU.CurrentRow.Cells("DeleteU").ColumnIndex Then
                    DeleteROW = (e.RowIndex.ToString)
                    ' DeleteROW holds the clicked row index as text, and it is cleared right after
                    ' the row is removed.
                    DataGridViewU.Rows.RemoveAt(DeleteROW)
                    DeleteROW = ""
                    CmbUnitItems.Focus()
                    RU = ""
                Else
                    RU = (e.RowIndex.ToString)
                    CmbUnitItems.SelectedValue = DataGridViewU.CurrentRow.Cells("UnitID").Value
                    TxtFillQty.Text = DataGridViewU.CurrentRow.Cells("Qty").Value
                    ' Val turns a null or non-numeric cell into 0, and prices are rounded to 4
                    ' decimals, so 12.345678 is shown as 12.3457.
                    TxtCostOpen.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitPriceCostOpen").Value), 4)
                    TxtUPrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitSalesPrice").Value), 4)
                    TxtUminPrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitMinSalesPrice").Value), 4)
                    TxtUWohPrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitWholePrice").Value), 4)
                    TxtUAvaragePrice.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitPriceAverage").Value), 4)
                    TxtUCostSales.Text = Math.Round(Val(DataGridViewU.CurrentRow.Cells("UnitPriceCost").Value), 4)
                    TxtUBarcode.Text = DataGridViewU.CurrentRow.Cells("UnitBarcode").Value
                    ChKDefu.Checked = DataGridViewU.CurrentRow.Cells("UnitDefaut").Value
                    ' GetPercentUnit runs after every field is filled, so it sees the values of
                    ' the selected unit row.
                    GetPercentUnit()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
