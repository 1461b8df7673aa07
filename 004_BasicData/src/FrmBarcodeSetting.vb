' Designs and prints barcode labels for one stock item. It builds a barcode preview and item text
' from the Items, ViewUnits, Quantity and Currency tables, and stores a single layout row in
' SettingBarcode. Load restores the saved layout through GetBarcodeData and then draws the preview
' with BtnRun. Most option changes and drags of the preview labels redraw the preview or move it,
' and SaveBarcode writes the positions back. PrintBarcode sends the preview image to a printer,
' and the PrintPage handler draws the checked text fields at the positions of their form labels.
' With Option Compare Text, string comparisons such as currentLanguage = "ar-Sa" ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports BarcodeLib
Imports System.Data


Public Class FrmBarcodeSetting
    ''' <summary>
    ''' Shared helper for settings, registry values, filling combos and switching the keyboard
    ''' layout.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Top-left corner of the barcode image on the printed page, set in PrintPage.
    ''' </summary>
    Dim x As Integer = 0
    Dim y As Integer = 0
    ''' <summary>
    ''' Compared against "True" in GetPrice to decide whether the tax percentage is added to the
    ''' printed price.
    ''' </summary>
    Dim ShowTax As String = "False"
    Private Declare Auto Function BitBlt Lib "gdi32.dll" ( _
    ByVal hdcDest As IntPtr, _
    ByVal nXDest As Integer, _
    ByVal nYDest As Integer, _
    ByVal nWidth As Integer, _
    ByVal nHeight As Integer, _
    ByVal hdcSrc As IntPtr, _
    ByVal nXSrc As Integer, _
    ByVal nYSrc As Integer, _
    ByVal dwRop As Integer) As Boolean

    Private Const SRCCOPY As Integer = 13369376
    Private m_PrintBitmap As Bitmap
    ''' <summary>
    ''' Declared WithEvents so the PrintPage handler attaches to each new PrintDocument that
    ''' PrintBarcode assigns here.
    ''' </summary>
    Private WithEvents m_PrintDocument As Printing.PrintDocument
    ''' <summary>
    ''' One encoder reused by every BtnRun call; its settings are set again before each Encode.
    ''' </summary>
    Dim b As New BarcodeLib.Barcode
    ''' <summary>
    ''' Item text filled by GetItemData and drawn by PrintPage when its check box is set.
    ''' </summary>
    Dim ItemName As String = ""
    Dim IteWeight As String = ""
    Dim ExpiredData As String = ""

    ''' <summary>
    ''' The order matters: layout mirroring and culture come first, then item data, then list
    ''' defaults. GetBarcodeData then overwrites the defaults with the saved layout, and the final
    ''' BtnRun draws the preview from the settings that result.
    ''' </summary>
    Private Sub FrmBarcodeSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If currentLanguage = "ar-Sa" Then

        ElseIf (currentLanguage = "en-Us") Then
            ' English mode mirrors the GroupBox contents horizontally; Arabic keeps the designed
            ' layout.
            flipflop()
        End If
        My.Application.ChangeUICulture(currentLanguage)
        ' ItemNo comes from outside this form; when it is set, the unit and batch combos and the
        ' item text are loaded before the first preview.
        If ItemNo <> "" Then
            TxtItemNo.Text = ItemNo
            FillComUnit()
            GetItemData()
        End If


        ' A 1x1 image in the form's back color keeps the picture box blank until a barcode is
        ' encoded.
        Dim im As Bitmap = New Bitmap(1, 1)
        im.SetPixel(0, 0, Me.BackColor)
        barcodeNew.Image = im
        cbBarcodeAlign.SelectedIndex = 0
        cbRotateFlip.DataSource = [Enum].GetNames(GetType(RotateFlipType))

        'Set default Rotation/Flip Type
        Dim idx As Integer = 0
        ' Finds the position of RotateNoneFlipNone among the enum names so that no rotation is the
        ' default before the saved setting is applied.
        For Each oVal As Object In cbRotateFlip.Items
            If oVal.ToString.Trim.ToLower = "rotatenoneflipnone" Then Exit For
            idx = idx + 1
        Next
        ShowTax = Clsmain.GetEnter2("SettingSystem", "ChPriceTaxAdd")
        cbRotateFlip.SelectedIndex = idx
        ' Selects a fixed default entry in the encoding list; if the list order changes, the
        ' default encoding changes too.
        cbEncodeType.SelectedIndex = 18
        GetBarcodeData()

        BtnRun(TxtItemNo.Text)

    End Sub

    ''' <summary>
    ''' Shared by the four size boxes. Digits 48-57 pass, as do '.' (46) and Backspace (8); every
    ''' other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub txtHeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeight.KeyPress, txtWidth.KeyPress, txtWidthG.KeyPress, txtHeightG.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        Else

            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
                Exit Sub
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: Enter moves focus like Tab, F4 prints, F5 saves and Escape closes, each
    ''' only while its button is enabled. Nothing is assigned to the result, so False is returned
    ''' and the key is reported as not handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean


        If keyData = Keys.Enter Then


            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled Then

                PrintBarcode()
            Else

            End If
        End If

        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled Then

                SaveBarcode()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled Then

                Me.Close()
            Else

            End If
        End If

    End Function
    ''' <summary>
    ''' Returns the preview picture box's current image; the bitmap built from the form's graphics
    ''' is replaced by that image before it is returned.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim g As Graphics = Me.CreateGraphics()
        Dim img As New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height, g)
        img = barcodeNew.Image
        Return img
    End Function

    ''' <summary>
    ''' Loads the item's name in the current language and its weight into the fields PrintPage
    ''' draws. If no row matches, the previous values stay; ExpiredData is cleared only when a row
    ''' is found.
    ''' </summary>
    Sub GetItemData()
        Dim SQLConn As New SqlConnection
        SQLConn.ConnectionString = SqlConstring
        Dim command As New SqlCommand
        command.Connection = SQLConn
        SQLConn.Open()

        command.CommandText = "SELECT ItemID,ItemName,ItemNameEng,IteWeight,OtherData  FROM Items WHERE  ItemID=@ItemID "
        command.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        Dim dr As SqlDataReader = command.ExecuteReader
        If dr.Read Then
            If currentLanguage = "ar-Sa" Then
                ItemName = dr("ItemName").ToString()
            ElseIf (currentLanguage = "en-Us") Then

                ItemName = dr("ItemNameEng").ToString()
            End If
            IteWeight = dr("IteWeight").ToString()
            ExpiredData = ""
        End If
        command.Dispose()
        dr.Close()
        SQLConn.Close()
    End Sub
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        ' Centers the bitmap inside the margins. For example, margin X 0, margin width 300 and
        ' bitmap width 200 give x = 0 + 100 \ 2 = 50.
        x = e.MarginBounds.X + (e.MarginBounds.Width - m_PrintBitmap.Width) \ 2
        y = e.MarginBounds.Y + (e.MarginBounds.Height - m_PrintBitmap.Height) \ 2

        e.Graphics.DrawImage(m_PrintBitmap, x, y)
        Dim grap As Graphics = e.Graphics
        Dim font As New Font("Arial", 9)
        ' Picks the code printed as the item number: the batch if one is chosen, else the selected
        ' unit barcode, else the typed item number. It overwrites the shared ItemNo that Load also
        ' reads.
        If CmbBacthNo.Text <> "" Then
            ItemNo = CmbBacthNo.SelectedValue

        Else
            If CmbUnit.SelectedValue <> "0" Then
                ItemNo = CmbUnit.SelectedValue

            Else
                ItemNo = TxtItemNo.Text
            End If
        End If
        If ChItemName.Checked = True Then
            ' Each text field is drawn at its form label's position, shifted up by the label's
            ' height, so moving a label on the preview moves the printed text.
            grap.DrawString(ItemName, font, System.Drawing.Brushes.Black, New PointF(lblBarcodeName.Location.X, lblBarcodeName.Location.Y - (lblBarcodeName.Height)))
        End If


        If ChkTextInBarcode.Checked = True Then
            grap.DrawString(TxtBelow.Text, font, System.Drawing.Brushes.Black, New PointF(lblBarcodeNote.Location.X, lblBarcodeNote.Location.Y - (lblBarcodeNote.Height)))
        End If
        If ChPrice.Checked = True Then
            ' With no unit selected, the price comes from the item's Qty=1 unit; otherwise it
            ' comes from the unit whose barcode is selected.
            If CmbUnit.SelectedValue = 0 Then
                grap.DrawString(((CurrencyLocal() & " ") & GetPrice(ItemNo, "0")), font, System.Drawing.Brushes.Black, New PointF(lblPrice.Location.X, lblPrice.Location.Y - (lblPrice.Height)))
            Else
                grap.DrawString(((CurrencyLocal() & " ") & GetPrice(CmbUnit.SelectedValue, "1")), font, System.Drawing.Brushes.Black, New PointF(lblPrice.Location.X, lblPrice.Location.Y - (lblPrice.Height)))
            End If
        End If
        If CkShowItemNo.Checked = True Then
            grap.DrawString(ItemNo, font, System.Drawing.Brushes.Black, New PointF(lblCategoryID.Location.X, lblCategoryID.Location.Y - (lblCategoryID.Height)))
        End If
        If ChOther.Checked = True Then
            grap.DrawString(TxtOtherData.Text, font, System.Drawing.Brushes.Black, New PointF(LblOtherDate.Location.X, LblOtherDate.Location.Y - (LblOtherDate.Height)))
        End If
        If ChWeight.Checked = True Then
            grap.DrawString(IteWeight, font, System.Drawing.Brushes.Black, New PointF(LblWeight.Location.X, LblWeight.Location.Y - (LblWeight.Height)))
        End If
        If ChExpireDate.Checked = True Then
            grap.DrawString(ExpiredData, font, System.Drawing.Brushes.Black, New PointF(LblExpired.Location.X, LblExpired.Location.Y - (LblExpired.Height)))
        End If
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Returns the sale price as a number, or 0 when no ViewUnits row matches. T "0" looks up the
    ''' item's single-quantity unit and ignores CatID. Any other T matches CatID as the unit
    ''' barcode. The item always comes from TxtItemNo.
    ''' </summary>
    Function GetPrice(ByVal CatID As String, ByVal T As String)
        Dim Price As Object = 0
        Dim PriceStr As String = ""
        If ShowTax = "True" Then
            ' With tax shown, AmountVan is treated as a percentage: a price of 100 and AmountVan
            ' 15 give 100 + 100*15*0.01 = 115, rounded to 4 decimals.
            PriceStr = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),4)"
        Else
            PriceStr = "Round(UnitSalesPrice,4)"
        End If

        Dim SQLConn As New SqlConnection
        SQLConn.ConnectionString = SqlConstring
        Dim command As New SqlCommand
        command.Connection = SQLConn
        SQLConn.Open()
        If T = "0" Then
            command.CommandText = "SELECT " & PriceStr & " as UnitSalesPrice FROM ViewUnits WHERE  ItemID =@ItemID and Qty=1"
        Else
            command.CommandText = "SELECT " & PriceStr & " as UnitSalesPrice FROM ViewUnits WHERE  ItemID =@ItemID and UnitBarcode=@UnitBarcode"
            command.Parameters.AddWithValue("@UnitBarcode", If(CatID, ""))
        End If
        command.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        Dim dr As SqlDataReader = command.ExecuteReader
        If dr.Read = True Then
            Price = Val(dr("UnitSalesPrice").ToString)

        End If
        dr.Close()
        SQLConn.Close()

        Return Price
    End Function

    ''' <summary>
    ''' Returns the local currency code (LocalOrForiegn=0) in the current language, taken from the
    ''' first such row. It returns Nothing when ChCurr is unchecked or no row exists, so the
    ''' caller's &amp; concatenation then adds nothing before the space.
    ''' </summary>
    Function CurrencyLocal()
        If ChCurr.Checked = True Then
            Dim SQLConn As New SqlConnection
            SQLConn.ConnectionString = SqlConstring
            Dim command As New SqlCommand
            command.Connection = SQLConn
            SQLConn.Open()
            command.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
            Dim dr As SqlDataReader = command.ExecuteReader
            If dr.Read = True Then
                If currentLanguage = "ar-Sa" Then
                    CurrencyLocal = dr("CurrencyCode")
                ElseIf (currentLanguage = "en-Us") Then

                    CurrencyLocal = dr("CurrencyCodeEng")
                End If
            End If

            command.Dispose()
            dr.Close()
            SQLConn.Close()
        End If
    End Function

    ''' <summary>
    ''' One handler for every layout option. It redraws the preview with the most specific code
    ''' available: the batch if one is selected, else the unit barcode, else the typed item number.
    ''' </summary>
    Private Sub cbEncodeType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEncodeType.SelectedIndexChanged, cbRotateFlip.SelectedIndexChanged, cbBarcodeAlign.SelectedIndexChanged, TxtBelow.TextChanged, TxtOtherData.TextChanged, txtHeight.TextChanged, txtWidth.TextChanged, CkShowItemNo.Click, ChItemName.Click, ChkTextInBarcode.Click, ChPrice.Click, ChkTextInBarcode.Click, ChOther.Click, ChCurr.Click, ChExpireDate.Click, ChWeight.Click


        If CmbBacthNo.SelectedValue <> "0" Then
            BtnRun(CmbBacthNo.SelectedValue)
        Else
            If CmbUnit.SelectedValue <> "0" Then
                BtnRun(CmbUnit.SelectedValue)

            Else
                BtnRun(TxtItemNo.Text)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Drag state shared by the three mouse handlers below for the preview image and every text
    ''' label.
    ''' </summary>
    Dim Dragging As Boolean
    Dim cursorX, CursorY As Integer

    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barcodeNew.MouseDown, lblCategoryID.MouseDown, lblPrice.MouseDown, lblBarcodeNote.MouseDown, LblWeight.MouseDown, LblOtherDate.MouseDown, LblExpired.MouseDown, lblBarcodeName.MouseDown
        Dragging = True
        ' Stores the grab point inside the control. Mouse coordinates are relative to the control,
        ' which moves with the cursor, so moving it by the difference keeps the grab point under
        ' the pointer.
        cursorX = e.X
        CursorY = e.Y
    End Sub

    Private Sub Control_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barcodeNew.MouseUp, lblCategoryID.MouseUp, lblPrice.MouseUp, lblBarcodeNote.MouseUp, LblWeight.MouseUp, LblOtherDate.MouseUp, LblExpired.MouseUp, lblBarcodeName.MouseUp
        Dragging = False
    End Sub

    Private Sub Control_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barcodeNew.MouseMove, lblCategoryID.MouseMove, lblPrice.MouseMove, lblBarcodeNote.MouseMove, LblWeight.MouseMove, LblOtherDate.MouseMove, LblExpired.MouseMove, lblBarcodeName.MouseMove
        If Dragging Then
            Dim p As Windows.Forms.Control = sender
            p.Left += e.X - cursorX
            p.Top += e.Y - CursorY
        End If
    End Sub
    ''' <summary>
    ''' Resizes an image to an exact size.
    ''' </summary>
    Function ZoomImage(ByVal Image As Image, ByVal NewSize As Size) As Image
        Return New Bitmap(Image, NewSize.Width, NewSize.Height)
    End Function

    ''' <summary>
    ''' Scales both sides by one factor and truncates them with Int; a 200x80 image at 1.5 becomes
    ''' 300x120.
    ''' </summary>
    Function ZoomImage(ByVal Image As Image, ByVal ZoomFactor As Double) As Image
        Return New Bitmap(Image, Int(Image.Width * ZoomFactor), Int(Image.Height * ZoomFactor))
    End Function

    Private Sub TxtBelow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBelow.TextChanged


        ' The preview label mirrors the note text so its placement can be seen while designing.
        lblBarcodeNote.Text = TxtBelow.Text

    End Sub

    Private Sub TxtOtherData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOtherData.TextChanged

        LblOtherDate.Text = TxtOtherData.Text

    End Sub
    ''' <summary>
    ''' Restores the layout from the first SettingBarcode row: rotation, alignment, preview and
    ''' paper sizes, the visibility flags and every label position. The flags are stored by
    ''' SaveBarcode as "True"/"False" text, which CBool reads back. Any read or conversion error
    ''' leaves the defaults from Load.
    ''' </summary>
    Function GetBarcodeData()
        Try
            Dim SQLConn As New SqlConnection
            SQLConn.ConnectionString = SqlConstring
            Dim command As New SqlCommand
            command.Connection = SQLConn
            SQLConn.Open()
            command.CommandText = "SELECT * FROM SettingBarcode"
            Dim dr As SqlDataReader = command.ExecuteReader
            If dr.Read = True Then
                cbRotateFlip.Text = dr("RotItems").ToString
                cbBarcodeAlign.SelectedIndex = CInt(dr("Alignment").ToString)
                txtHeight.Text = dr("SizeH").ToString
                txtWidth.Text = dr("SizeW").ToString
                txtHeightG.Text = dr("SizeH1").ToString
                txtWidthG.Text = dr("SizeW1").ToString
                barcodeNew.Location = New Point(CInt(dr("BarPosX").ToString), CInt(dr("BarPosY").ToString))
                CkShowItemNo.Checked = CBool(dr("ShowItemsNo").ToString)
                lblCategoryID.Location = New Point(CInt(dr("ItemIDPosX").ToString), CInt(dr("ItemIDPosY").ToString))
                ChItemName.Checked = CBool(dr("ShowItemName").ToString)
                lblBarcodeName.Location = New Point(CInt(dr("HPosX").ToString), CInt(dr("HPosY").ToString))
                ChkTextInBarcode.Checked = CBool(dr("ShowText").ToString)
                lblBarcodeNote.Location = New Point(CInt(dr("FPosX").ToString), CInt(dr("FPosY").ToString))
                ChPrice.Checked = CBool(dr("ShowPrice").ToString)
                lblPrice.Location = New Point(CInt(dr("PricePosX").ToString), CInt(dr("PricePosY").ToString))
                ChOther.Checked = CBool(dr("ShowOtherData").ToString)
                LblOtherDate.Location = New Point(CInt(dr("OtherPosX").ToString), CInt(dr("OtherPosY").ToString))
                ChExpireDate.Checked = CBool(dr("ShowExpireDate").ToString)
                LblExpired.Location = New Point(CInt(dr("ExpirPosX").ToString), CInt(dr("ExpirPosY").ToString))
                ChWeight.Checked = CBool(dr("ShowWeight").ToString)
                LblWeight.Location = New Point(CInt(dr("WeiPosX").ToString), CInt(dr("WeiPosY").ToString))
                TxtOtherData.Text = dr("OtherData").ToString

            End If

            dr.Close()
            SQLConn.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Mirrors the controls inside each GroupBox on the form around the box's vertical center. For
    ''' example, a box 400 wide holding a control at Left 10 with Width 100 moves it to Left 290.
    ''' Controls placed directly on the form are not moved.
    ''' </summary>
    Public Sub flipflop()

        Dim ctrl As Control

        For Each ctrl In Me.Controls

            If TypeOf ctrl Is GroupBox Then


                For Each grpCtrl As Control In ctrl.Controls
                    With grpCtrl


                        .Location = New Point(Val(ctrl.Width - (.Left + .Width)), .Top)


                    End With
                Next

            End If


        Next ctrl

    End Sub
    ''' <summary>
    ''' Replaces the single settings row inside one transaction: every row is deleted, then one is
    ''' inserted from the current controls and label positions. The note text is stored under the
    ''' CompanyName user value before the commit, and the form closes when the insert affected a
    ''' row.
    ''' </summary>
    Sub SaveBarcode()
        Dim Rowcount As Integer
        Dim CmdTrans As SqlTransaction
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            CmdTrans = conn.BeginTransaction
            cmd.Transaction = CmdTrans
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "Delete from SettingBarcode"
            Rowcount = cmd.ExecuteNonQuery()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "INSERT INTO [SettingBarcode]([RotItems],[Alignment] ,[LabLocation] ,[ShowItemsNo] ,[ShowItemName] ,[ShowText] ,[ShowPrice] ,[SizeH] ,[SizeW],[HPosX],[HPosY],[FPosX],[FPosY],[PricePosX],[PricePosY],[ItemIDPosX],[ItemIDPosY],[BarPosX],[BarPosY],[SizeH1],[SizeW1],[WeiPosX],[WeiPosY],[ExpirPosX],[ExpirPosY],[OtherPosX],[OtherPosY],[ShowOtherData],[ShowExpireDate],[ShowWeight],[ShowCurrency],[OtherData]) VALUES (@RotItems," & Val(cbBarcodeAlign.SelectedIndex) & ",0,'" & CStr(CkShowItemNo.Checked) & "','" & CStr(ChItemName.Checked) & "','" & CStr(ChkTextInBarcode.Checked) & "','" & CStr(ChPrice.Checked) & "'," & Val(txtHeight.Text) & "," & Val(txtWidth.Text) & "," & Val(lblBarcodeName.Location.X) & "," & Val(lblBarcodeName.Location.Y) & "," & Val(lblBarcodeNote.Location.X) & "," & Val(lblBarcodeNote.Location.Y) & "," & Val(lblPrice.Location.X) & "," & Val(lblPrice.Location.Y) & "," & Val(lblCategoryID.Location.X) & "," & Val(lblCategoryID.Location.Y) & "," & Val(barcodeNew.Location.X) & "," & Val(barcodeNew.Location.Y) & "," & Val(txtHeightG.Text) & "," & Val(txtWidthG.Text) & "," & Val(LblWeight.Location.X) & "," & Val(LblWeight.Location.Y) & "," & Val(LblExpired.Location.X) & "," & Val(LblExpired.Location.Y) & " ," & Val(LblOtherDate.Location.X) & "," & Val(LblOtherDate.Location.Y) & ",'" & CStr(ChOther.Checked) & "','" & CStr(ChExpireDate.Checked) & "','" & CStr(ChWeight.Checked) & "','" & CStr(ChCurr.Checked) & "',@OtherData)"
            cmd.Parameters.AddWithValue("@RotItems", Me.cbRotateFlip.Text)
            cmd.Parameters.AddWithValue("@OtherData", TxtOtherData.Text)
            Rowcount = cmd.ExecuteNonQuery()
            'Save in register
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "CompanyName", TxtBelow.Text)

            ' The delete and the insert take effect together here, so a failure before this point
            ' leaves the previous layout row in place.
            CmdTrans.Commit()

            If Rowcount > 0 Then
                Me.Close()
            End If


            cmd.Dispose()

            conn.Close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Redraws the preview for the given code. It updates which labels are visible, maps the
    ''' alignment index and the encoding name to BarcodeLib values, and encodes the code into the
    ''' picture box. The ItemNo parameter hides the shared variable of the same name; Nothing
    ''' returns at once.
    ''' </summary>
    Function BtnRun(ByVal ItemNo As String)
        Try
            If ItemNo Is Nothing Then
                Exit Function
            End If
            ' Size boxes hold units of 50 pixels: a width of "4" gives 200. Non-numeric text
            ' throws and is caught by the outer handler, so the preview is left as it was.
            Dim W As Integer = Convert.ToInt32(txtWidth.Text.Trim * 50)
            Dim H As Integer = Convert.ToInt32(txtHeight.Text.Trim * 50)
            Dim align As BarcodeLib.AlignmentPositions = AlignmentPositions.CENTER
            If ChkTextInBarcode.Checked Then
                lblBarcodeNote.Visible = True
            Else
                lblBarcodeNote.Visible = False

            End If
            If ChItemName.Checked Then
                lblBarcodeName.Visible = True
            Else
                lblBarcodeName.Visible = False

            End If
            If ChPrice.Checked Then
                lblPrice.Visible = True
            Else
                lblPrice.Visible = False

            End If
            If (CkShowItemNo.Checked) Then
                lblCategoryID.Visible = True
            Else
                lblCategoryID.Visible = False

            End If
            If (ChOther.Checked) Then
                LblOtherDate.Visible = True
            Else
                LblOtherDate.Visible = False

            End If
            If (ChExpireDate.Checked) Then
                LblExpired.Visible = True
            Else
                LblExpired.Visible = False

            End If
            If (ChWeight.Checked) Then
                LblWeight.Visible = True
            Else
                LblWeight.Visible = False

            End If


            Dim barcodeType As BarcodeLib.TYPE = TYPE.UNSPECIFIED

            ' Index 0 centers, 1 aligns left, and any other index, including -1, aligns right.
            Select Case cbBarcodeAlign.SelectedIndex
                Case "0"
                    align = AlignmentPositions.CENTER
                Case "1"
                    align = AlignmentPositions.LEFT
                Case Else
                    align = AlignmentPositions.RIGHT
            End Select

            barcodeType = TYPE.UNSPECIFIED
            ' Only names listed here encode; any other entry leaves the type UNSPECIFIED, which
            ' skips encoding but still resizes the picture box.
            Select Case cbEncodeType.SelectedItem.ToString.Trim
                ' Linear
                Case "UPC-A"
                    barcodeType = TYPE.UPCA
                Case "UPC-E"
                    barcodeType = TYPE.UPCE
                Case "UPC 2 Digit Ext."
                    barcodeType = TYPE.UPC_SUPPLEMENTAL_2DIGIT
                Case "UPC 5 Digit Ext."
                    barcodeType = TYPE.UPC_SUPPLEMENTAL_5DIGIT
                Case "EAN-13"
                    barcodeType = TYPE.EAN13
                Case "JAN-13"
                    barcodeType = TYPE.JAN13
                Case "EAN-8"
                    barcodeType = TYPE.EAN8
                Case "ITF-14"
                    barcodeType = TYPE.ITF14
                Case "Codabar"
                    barcodeType = TYPE.Codabar
                Case "PostNet"
                    barcodeType = TYPE.PostNet
                Case "Bookland/ISBN"
                    barcodeType = TYPE.BOOKLAND
                Case "Code 11"
                    barcodeType = TYPE.CODE11
                Case "Code 39"
                    barcodeType = TYPE.CODE39
                Case "Code 39 Extended"
                    barcodeType = TYPE.CODE39Extended
                Case "Code 93"
                    barcodeType = TYPE.CODE93
                Case "LOGMARS"
                    barcodeType = TYPE.LOGMARS
                Case "MSI"
                    barcodeType = TYPE.MSI_Mod10
                Case "Interleaved 2 of 5"
                    barcodeType = TYPE.Interleaved2of5
                Case "Standard 2 of 5"
                    barcodeType = TYPE.Standard2of5
                Case "Code 128"
                    barcodeType = TYPE.CODE128
                Case "Code 128-A"
                    barcodeType = TYPE.CODE128A
                Case "Code 128-B"
                    barcodeType = TYPE.CODE128B
                Case "Code 128-C"
                    barcodeType = TYPE.CODE128C
                Case "Telepen"
                    barcodeType = TYPE.TELEPEN
                Case Else
            End Select
            Try
                If Not (barcodeType = TYPE.UNSPECIFIED) Then
                    b.IncludeLabel = True
                    b.Alignment = align
                    b.RotateFlipType = [Enum].Parse(GetType(RotateFlipType), cbRotateFlip.SelectedItem.ToString, True)
                    b.LabelPosition = LabelPositions.TOPCENTER
                    ' Encodes black bars on white at the computed size, with the label on top, and
                    ' shows the encoded bit string and the encoding time.
                    barcodeNew.Image = b.Encode(barcodeType, ItemNo, Color.Black, Color.White, W, H)
                    lblEncodingTime.Text = "(" & Math.Round(b.EncodingTime, 0, MidpointRounding.AwayFromZero).ToString & "ms)"
                    txtEncoded.Text = b.EncodedValue
                End If
                barcodeNew.Width = W
                barcodeNew.Height = H
                ' Kept behind the text labels so they stay visible and can be dragged over the
                ' barcode.
                barcodeNew.SendToBack()
            Catch ex As Exception
            End Try
        Catch ex2 As Exception

        End Try

    End Function

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        SaveBarcode()
    End Sub


    ''' <summary>
    ''' Fills the unit-barcode and batch combos for the typed item in the current branch, skipping
    ''' empty barcodes and batches, and then sets both selections to 0.
    ''' </summary>
    Sub FillComUnit()


        Try
            Dim DT As New DataSet
            Dim sqlstr As String = "SELECT Distinct UnitBarcode,MName,MNameEng FROM ViewUnits Where  ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "' And BranchID=" & BranchID & " and UnitBarcode<>''"
            Clsmain.filldataset(CmbUnit, DT, sqlstr, "1")
            CmbUnit.SelectedValue = 0
            ' BatchNo is selected three times so the batch query returns three columns, the same
            ' shape as the unit query above.
            sqlstr = "SELECT Distinct BatchNo,BatchNo,BatchNo FROM Quantity Where  ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "' And BranchID=" & BranchID & " and BatchNo<>''"
            Clsmain.filldataset(CmbBacthNo, DT, sqlstr, "1")
            CmbBacthNo.SelectedValue = 0
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintBarcode()
    End Sub
    Sub PrintBarcode()
        Try
            ' Asks for the number of copies; text that is not a number fails the conversion and is
            ' caught, so nothing prints.
            Dim Count As Integer = InputBox("ادخل العدد")
            If Val(Count) > 0 Then
                m_PrintBitmap = GetFormImage()

                m_PrintDocument = New Printing.PrintDocument

                m_PrintDocument.PrinterSettings.Copies = Count
                ' The printer name comes from the stored printbarcode value, read through the
                ' shared helper.
                m_PrintDocument.PrinterSettings.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode")
                m_PrintDocument.DefaultPageSettings.Margins.Top = 0
                m_PrintDocument.DefaultPageSettings.Margins.Right = 0
                m_PrintDocument.DefaultPageSettings.Margins.Bottom = 0
                m_PrintDocument.DefaultPageSettings.Margins.Left = 0
                ' PaperSize is in hundredths of an inch, so the label size boxes are scaled by 50
                ' as in the preview: a width of 4 gives 200, two inches. With zero margins,
                ' PrintPage centers the image on the whole page.
                m_PrintDocument.DefaultPageSettings.PaperSize = New Printing.PaperSize("Custom", Val(txtWidthG.Text) * 50, Val(txtHeightG.Text) * 50)
                m_PrintDocument.Print()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resizes the preview panel to the label paper size with the same factor of 50 that printing
    ''' uses, so the design area matches the printed label.
    ''' </summary>
    Private Sub txtHeightG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeightG.TextChanged, txtWidthG.TextChanged
        PMain.Width = CDbl(Val(txtWidthG.Text) * 50)
        PMain.Height = CDbl(Val(txtHeightG.Text) * 50)
    End Sub

    Private Sub TxtItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.GotFocus
        Try
            ' Switches the keyboard layout to English for typing item numbers; a failure is
            ' ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Also runs when leaving the width and height boxes. Whenever an item number is present, it
    ''' reloads the combos and item data and redraws the preview at the new size.
    ''' </summary>
    Private Sub TxtItemNo_Leave(sender As Object, e As EventArgs) Handles TxtItemNo.Leave, txtWidth.Leave, txtHeight.Leave

        Try
            If TxtItemNo.Text.Trim <> "" Then
                FillComUnit()
                GetItemData()
                BtnRun(TxtItemNo.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmBarcodeSetting_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Loads the last saved note text, which SaveBarcode stores under the same CompanyName
        ' value.
        TxtBelow.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName")
        TxtItemNo.Focus()
        ' Sizes the design panel again once the form is visible, from the label size that
        ' GetBarcodeData restored.
        txtHeightG_TextChanged(sender, e)
    End Sub

    Private Sub ChCurr_CheckedChanged(sender As Object, e As EventArgs) Handles ChCurr.CheckedChanged

    End Sub



    Private Sub TxtItemNo_TextChanged(sender As Object, e As EventArgs) Handles TxtItemNo.TextChanged

    End Sub
End Class
