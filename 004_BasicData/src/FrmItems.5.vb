' Maintains the item master form: it fills the lookup combos, switches the form between a locked
' browse mode and an editable entry mode, starts new or copied item records, draws the item number
' as a barcode, and writes the item's rows in the Quantity table. BTNADDRECORD and
' BTNADDRECORDCOPY set the shared flag X to False, unlock the inputs through BtnEnableFalse,
' assign an item number and redraw the barcode. BTNSAVEANDUPDATERECORD then reads X to choose an
' insert or an update. Option Compare Text makes every string comparison below case-insensitive,
' so "ar-Sa" also matches "ar-SA" and "True" matches "true".
Option Compare Text

Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports Accounting.ClsMain
Imports BarcodeLib
Imports BarcodeLib.Barcode
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports PointOfSales.ClsMain

Partial Public Class FrmItems
    Inherits Form

    ''' <summary>
    ''' Loads every lookup list from MainData; MFrmValue selects the kind of entry, for example 1
    ''' for units, 2 for groups, 6 for companies, 17 to 19 for the secondary group, colour and size
    ''' lists, and 15 for modes.
    ''' </summary>
    Sub FillCom()
        ' Unit combos are filled only for the two known language codes, showing MName or MNameEng;
        ' any other language leaves both unit lists empty.
        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", Me.CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", Me.CmbUnitItems)
        ElseIf currentLanguage = "en-Us" Then

            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", Me.CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", Me.CmbUnitItems)
        End If

        Dim str As String = ""
        Dim tb As New DataSet

        ' The NOT IN subquery drops every kind-2 code that some kind-2 row lists in PerNo, so a
        ' group is offered only when no row of the same kind names it there.
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        Clsmain.filldataset(Me.CmbGruopName, tb, str, "2")
        Me.CmbGruopName.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
        Clsmain.filldataset(Me.CmbCompany, tb, str, "2")
        Me.CmbCompany.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(Me.CmbGruopNameS, tb, str, "2")
        Me.CmbGruopNameS.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
        Clsmain.filldataset(Me.CmbColor, tb, str, "2")
        ' Colour and size each feed two controls from the same query: the header combo and the
        ' grid column bound through ColorName and SizeName.
        Clsmain.filldataset(Me.ColorName, tb, str, "2")
        Me.CmbColor.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
        Clsmain.filldataset(Me.CmbSize, tb, str, "2")
        Clsmain.filldataset(Me.SizeName, tb, str, "2")
        Me.CmbSize.SelectedValue = 0

        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(Me.CmbModeName, tb, str, "2")
        Me.CmbModeName.SelectedValue = 0

        ' Adds the day counts 0 through 100, which is 101 entries, to DUDayNo; BTNADDRECORD later
        ' sets its text from ExDayNo.
        Dim nomber As Integer = 0
        For nomber = 0 To 100
            Me.DUDayNo.Items.Add(nomber)
        Next

    End Sub

    ''' <summary>
    ''' Blanks top-level TextBoxes and ComboBoxes, plus TextBoxes placed directly on a TabPage of a
    ''' top-level container; ComboBoxes on tab pages and controls nested inside panels on a page
    ''' keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each clear As Object In Me.Controls
            If TypeOf clear Is TextBox Or TypeOf clear Is ComboBox Then clear.Text = ""
            For Each ctrl As Control In clear.Controls
                If TypeOf ctrl Is TabPage Then
                    For Each t As Control In ctrl.Controls
                        If TypeOf t Is TextBox Then t.Text = ""
                    Next
                End If
            Next
        Next
        ' The expiry date control is neither a TextBox nor a ComboBox, so it is cleared here by
        ' hand.
        DtExpireData.Text = ""
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click

        BTNADDRECORD()

    End Sub

    ''' <summary>
    ''' Prepares the form for a new item: X = False tells BTNSAVEANDUPDATERECORD to insert rather
    ''' than update.
    ''' </summary>
    Public Sub BTNADDRECORD()
        OpenFileDialog1.FileName = ""
        X = False
        Call CLEARDATA()
        Call ClearText()
        Tb1.Clear()
        Call BtnEnableFalse()
        TxtItemNo.ReadOnly = False
        PBImageItem.Image = Nothing

        ' Numbering: with group numbering off and auto numbering on, the next number is the
        ' highest numeric ItemID plus one, so a maximum of 57 gives 58; with group numbering on,
        ' SerialGroupItems assigns it; otherwise the user types it.
        If ItemGroupAuto = False Then
            If ItemAuto = True Then
                Me.TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items") + 1
                ' A result of "1" (the query gave 0) or "0" is treated as no usable maximum, and
                ' the box is left blank for manual entry.
                If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then TxtItemNo.Text = ""
            End If
        Else
            Call SerialGroupItems()
        End If
        ' The barcode is drawn after the number is set so that it encodes the new number; the
        ' grids are then reloaded for the blank record.
        Call ShowBarCode()
        FillGridUnit()
        FillGridWaBranch()
        FillGridJoin()
        FillGridAlter()
        Me.TabControl1.SelectedIndex = 0
        Me.CmbType.SelectedIndex = 0
        Me.CmbStats.SelectedIndex = 0
        Me.BtnTreeAcc.Enabled = True
        Me.CmbNotes.SelectedIndex = 1
        Me.CmbCategoriesVat.SelectedIndex = 0
        Me.ChFav.Checked = False
        Me.ChActiveItems.Checked = False
        Call TaxDisplay()
        TxtItemNo.Focus()
        ' Val turns a non-numeric ExDayNo into 0, so the day count never receives text it cannot
        ' parse.
        Me.DUDayNo.Text = Val(ExDayNo)
    End Sub
    ''' <summary>
    ''' Starts a new item from the one on screen: fields and grids are not cleared, so they become
    ''' the template, and the number is always max plus one, whatever the numbering settings are.
    ''' </summary>
    Public Sub BTNADDRECORDCOPY()
        OpenFileDialog1.FileName = ""
        X = False
        Call BtnEnableFalse()
        TxtItemNo.ReadOnly = False
        PBImageItem.Image = Nothing
        TxtItemNo.Focus()
        TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items") + 1
        If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then TxtItemNo.Text = ""
        Call ShowBarCode()
        ' The copied warehouse rows keep their settings but start with zero stock.
        Call ZeroQtyAddItems()
        Me.TabControl1.SelectedIndex = 0
        Me.CmbType.SelectedIndex = 0
        Me.CmbStats.SelectedIndex = 0
        Me.CmbNotes.SelectedIndex = 1
        TxtItemNo.Focus()
        BtnTreeAcc.Enabled = True
        TaxDisplay()
        Me.DUDayNo.Text = Val(ExDayNo)

    End Sub

    Sub ZeroQtyAddItems()
        For Each row As DataGridViewRow In Me.DataGridView1.Rows
            ' The grid's placeholder row for new entries holds no data and is skipped.
            If row.IsNewRow = False Then
                row.Cells("QuantityInW").Value = 0
                row.Cells("QuantityAvW").Value = 0

            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first and disables every TextBox and ComboBox at any
    ''' nesting level; buttons and other control types are left as they are.
    ''' </summary>
    Sub EnableFalseTextBox(root As Control)

        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf (ctrl) Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If

        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it re-enables every TextBox and ComboBox in the tree.
    ''' </summary>
    Sub EnableTrueTextBox(root As Control)

        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf (ctrl) Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf (ctrl) Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If

        Next
    End Sub
    ''' <summary>
    ''' Browse mode: record actions on, Save and Undo off, all inputs locked.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        Me.BtnStopItems.Enabled = True
        Me.BtnVatItems.Enabled = True
        Me.BtnUndo.Enabled = False
        Me.BtnSave.Enabled = False
        Me.BtnNew.Enabled = True
        Me.BtnEdit.Enabled = True
        Me.BtnExit.Enabled = True
        Me.BtnDelete.Enabled = True
        Me.BtnDeleteAll.Enabled = True
        Me.BtnPrint.Enabled = True
        EnableFalseTextBox(Me)

        Call BTNCONTRALTRUE()

        Me.BtnFind.Enabled = True
        Me.BtnTreeAcc.Enabled = False
        Me.BtnLoadImage.Enabled = False
        Me.BtnDeleteImage.Enabled = False
        Me.BtnPrintBar.Enabled = True
        Me.BtnStandBarcode.Enabled = True
        Me.BtnPrintMBar.Enabled = True

        ITE = ""
        RQ = ""
        RU = ""
        ' Runs after the buttons above are enabled so that the user's permissions can switch some
        ' of them off again; calling it earlier would let those enables override it.
        SetThisFormPermissions()

        LblPerTax.Visible = False
        TxtUPriceAfter.Visible = False
        CmbCurrency.Enabled = False
        DtExpireData.Enabled = False
        Panel5.Enabled = False

        Call ClearText()
    End Sub

    ''' <summary>
    ''' Entry mode: the inputs are unlocked first, then a few controls are narrowed again by the
    ''' lines below; for example, CmbCurrency stays disabled even though the recursive enable turned
    ''' it on.
    ''' </summary>
    Private Sub BtnEnableFalse()
        Me.BtnStopItems.Enabled = False
        Me.BtnVatItems.Enabled = False
        Me.BtnSave.Enabled = True
        Me.BtnUndo.Enabled = True
        Me.BtnNew.Enabled = False
        Me.BtnEdit.Enabled = False
        Me.BtnExit.Enabled = False
        Me.BtnDelete.Enabled = False
        Me.BtnDeleteAll.Enabled = False
        Me.BtnPrint.Enabled = False
        EnableTrueTextBox(Me)

        Call BTNCONTRALFALSE()

        Me.BtnFind.Enabled = False
        Me.BtnLoadImage.Enabled = True
        Me.BtnDeleteImage.Enabled = True
        Me.BtnPrintBar.Enabled = False
        Me.BtnStandBarcode.Enabled = False
        Me.BtnPrintMBar.Enabled = False
        LblPerTax.Visible = False
        TxtUPriceAfter.Visible = False
        CmbCurrency.Enabled = False
        DtExpireData.Enabled = True
        Panel5.Enabled = True

        ' Batch number, size and colour can be edited only when the batch setting reads "True".
        If ActiveBatchNo = "True" Then
            Me.TxtNotesNo.Enabled = True
            Me.CmbSize.Enabled = True
            Me.CmbColor.Enabled = True
        Else
            Me.TxtNotesNo.Enabled = False
            Me.CmbSize.Enabled = False
            Me.CmbColor.Enabled = False
        End If

        ' This setting decides the final state of the expiry controls, overriding the DtExpireData
        ' enable a few lines above.
        If ActiveExDate = "True" Then
            Me.DtExpireData.Enabled = True
            DUDayNo.Enabled = True

        Else
            Me.DtExpireData.Enabled = False
            DUDayNo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Nothing is written when Validations returns False; otherwise X, set by the add methods,
    ''' chooses between SAVERECORD and UPDATERECORD.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then

            If X = False Then

                Call SAVERECORD()

            ElseIf X = True Then

                Call UPDATERECORD()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Draws TxtItemNo as a 190 by 100 pixel barcode in the barcode picture box; this function
    ''' returns no value, and every error is swallowed, so a failed encode leaves the previous image
    ''' in place.
    ''' </summary>
    Function ShowBarCode()
        Try

            Dim width As Integer = System.Convert.ToInt32(190.0)
            Dim height As Integer = System.Convert.ToInt32(100)


            Dim aliment As AlignmentPositions = DirectCast(AlignmentPositions.CENTER, AlignmentPositions)
            aliment = AlignmentPositions.CENTER

            Dim type__1 As TYPE = TYPE.UNSPECIFIED
            ' The selector is a fixed literal, so only the Code 128-A branch is ever taken and
            ' every other case is never reached.
            Select Case "Code 128-A"
                Case "UPC-A"
                    type__1 = TYPE.UPCA
                Case "UPC-E"
                    type__1 = TYPE.UPCE
                Case "UPC 2 Digit Ext."
                    type__1 = TYPE.UPC_SUPPLEMENTAL_2DIGIT
                Case "UPC 5 Digit Ext."
                    type__1 = TYPE.UPC_SUPPLEMENTAL_5DIGIT
                Case "EAN-13"
                    type__1 = TYPE.EAN13
                Case "JAN-13"
                    type__1 = TYPE.JAN13
                Case "EAN-8"
                    type__1 = TYPE.EAN8
                Case "ITF-14"
                    type__1 = TYPE.ITF14
                Case "Codabar"
                    type__1 = TYPE.Codabar
                Case "PostNet"
                    type__1 = TYPE.PostNet
                Case "Bookland/ISBN"
                    type__1 = TYPE.BOOKLAND
                Case "Code 11"
                    type__1 = TYPE.CODE11
                Case "Code 39"
                    type__1 = TYPE.CODE39
                Case "Code 39 Extended"
                    type__1 = TYPE.CODE39Extended
                Case "Code 93"
                    type__1 = TYPE.CODE93
                Case "LOGMARS"
                    type__1 = TYPE.LOGMARS
                Case "MSI"
                    type__1 = TYPE.MSI_Mod10
                Case "Interleaved 2 of 5"
                    type__1 = TYPE.Interleaved2of5
                Case "Standard 2 of 5"
                    type__1 = TYPE.Standard2of5
                Case "Code 128"
                    type__1 = TYPE.CODE128
                Case "Code 128-A"
                    type__1 = TYPE.CODE128A
                Case "Code 128-B"
                    type__1 = TYPE.CODE128B
                Case "Code 128-C"
                    type__1 = TYPE.CODE128C
                Case "Telepen"
                    type__1 = TYPE.TELEPEN
            End Select

            Try

                If type__1 <> TYPE.UNSPECIFIED Then
                    With b
                        .IncludeLabel = True
                        .Alignment = aliment
                        .RotateFlipType = CType(System.Enum.Parse(GetType(System.Drawing.RotateFlipType), "RotateNoneFlipNone", True), System.Drawing.RotateFlipType)

                        ' SelectedIndex is compared with string cases through implicit conversion;
                        ' index 2 gives BOTTOMRIGHT, while index 3, -1 or any other unmatched
                        ' value gives BOTTOMCENTER.
                        Select Case cbLabelLocation.SelectedIndex
                            Case "1"
                                .LabelPosition = LabelPositions.BOTTOMLEFT
                            Case "2"
                                .LabelPosition = LabelPositions.BOTTOMRIGHT
                            Case "0"
                                .LabelPosition = LabelPositions.TOPCENTER
                            Case "4"
                                .LabelPosition = LabelPositions.TOPLEFT
                            Case "5"
                                .LabelPosition = LabelPositions.TOPRIGHT
                            Case Else
                                .LabelPosition = LabelPositions.BOTTOMCENTER
                        End Select


                        Dim below As String = ""
                        below = TxtItemNo.Text

                        ' The caption under the bars is the item number and then, on a new line,
                        ' the item name looked up by that number; when the number is empty, only
                        ' the lookup result is used.
                        If below = "" Then
                            below = Clsmain.GetEnter4("Items", "ItemName", "ItemID", TxtItemNo.Text)
                        Else
                            below = below & vbNewLine & Clsmain.GetEnter4("Items", "ItemName", "ItemID", TxtItemNo.Text)
                        End If

                        .Txtbelow = below
                        barcode.Image = b.Encode(type__1, TxtItemNo.Text, Color.Black, Color.White, width, height)

                        lblEncodingTime.Text = "(" & Math.Round(b.EncodingTime, 0, MidpointRounding.AwayFromZero).ToString & "ms)"
                        txtEncoded.Text = b.EncodedValue
                    End With
                End If

                ' The picture box is resized to the generated image; this runs even when no type
                ' was chosen, and any error here is caught by the inner handler.
                barcode.Width = barcode.Image.Width

                barcode.Height = barcode.Image.Height

                ' Centres the image in groupBox2: a box at X 10 with width 300 and an image width
                ' of 190 gives 10 + 150 - 95 = 65.
                barcode.Location = New Point(groupBox2.Location.X + groupBox2.Width / 2 - barcode.Width / 2, groupBox2.Location.Y + groupBox2.Height / 2 - barcode.Height / 2)
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Runs only when the AddItemWare setting is on; it then creates one zero-stock Quantity row
    ''' for the current item for each warehouse and branch pair returned by ViewWarwHouseRelted.
    ''' </summary>
    Private Sub InsertItemWareQuantityBranches()
        If Clsmain.GetEnter2("SettingSystem", "AddItemWare") = True Then
            AdBR = New SqlClient.SqlDataAdapter("Select * from ViewWarwHouseRelted", SqlConstring)
        Else
            Exit Sub
        End If

        cmdBR = New SqlClient.SqlCommandBuilder(AdBR)
        ' The table is emptied before Fill so that pairs from an earlier call are not inserted
        ' twice.
        TbBR.Clear()

        Dim affected As Integer
        AdBR.Fill(TbBR)

        Dim cn As New SqlConnection

        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn

        cmd.CommandType = CommandType.Text

        For r As Integer = 0 To TbBR.Rows.Count - 1

            ' Each insert has its own handler and no transaction, so a failing row, for example a
            ' duplicate, is skipped while the rows already inserted stay.
            Try

                cmd.Parameters.Clear()
                cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) VALUES (@WareHouseID,@ItemID,@BranchID,0,0,'','',0,0,0,'',0,0) "
                cmd.Parameters.AddWithValue("@WareHouseID", TbBR.Rows(r)("WarehouseID").ToString)
                cmd.Parameters.AddWithValue("@ItemID", Me.TxtItemNo.Text)
                cmd.Parameters.AddWithValue("@BranchID", TbBR.Rows(r)("BranchID").ToString)

                affected = cmd.ExecuteNonQuery

            Catch ex As Exception
                Exit Try
            End Try

        Next
        cmd.Dispose()
        cn.Close()

    End Sub


    ''' <summary>
    ''' Replaces the item's stock rows for the current BranchID inside one transaction: it deletes
    ''' them all, then inserts one row per grid row. If any insert fails, the rollback also restores
    ''' the deleted rows.
    ''' </summary>
    Private Sub InsertItemWareQuantity()
        Dim affected As Integer
        Dim cn As New SqlConnection

        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        Dim TR As SqlTransaction
        cmd.Connection = cn
        TR = cn.BeginTransaction
        cmd.Transaction = TR
        cmd.CommandType = CommandType.Text


        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "DELETE FROM [Quantity]   WHERE [ItemID]=@ItemID and BranchID=@BranchID "
            cmd.Parameters.AddWithValue("@ItemID", Me.TxtItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            affected = cmd.ExecuteNonQuery

            cmd.Parameters.Clear()

            ' Every cell is read with ToString and numeric cells go through Val, so an empty
            ' quantity or request cell is stored as 0.
            For Each row As DataGridViewRow In Me.DataGridView1.Rows
                If row.IsNewRow = False Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID],[StatusItem]) VALUES (@WareHouseID,@ItemID,@BranchID,@QuantityAv,@QuantityIn,'',@ExpireDate,@RequestQuantity,@RequestPoint,@ExpireDayNo,@BatchNo,@ColorID,@SizeID,@StatusItem) "
                    cmd.Parameters.AddWithValue("@WareHouseID", row.Cells("WareHouseID").Value.ToString)
                    cmd.Parameters.AddWithValue("@ItemID", Me.TxtItemNo.Text)
                    cmd.Parameters.AddWithValue("@BranchID", BranchID)
                    cmd.Parameters.AddWithValue("@QuantityAv", Val(row.Cells("QuantityAvW").Value.ToString))
                    cmd.Parameters.AddWithValue("@QuantityIn", Val(row.Cells("QuantityInW").Value.ToString))
                    cmd.Parameters.AddWithValue("@ExpireDate", row.Cells("ExpireDate").Value.ToString)
                    cmd.Parameters.AddWithValue("@RequestQuantity", Val(row.Cells("RequestQuantity").Value.ToString))
                    cmd.Parameters.AddWithValue("@RequestPoint", Val(row.Cells("RequestPoint").Value.ToString))
                    cmd.Parameters.AddWithValue("@ExpireDayNo", Val(row.Cells("ExpireDayNo").Value.ToString))
                    cmd.Parameters.AddWithValue("@BatchNo", row.Cells("BatchNo").Value.ToString)
                    cmd.Parameters.AddWithValue("@ColorID", row.Cells("ColorID").Value.ToString)
                    cmd.Parameters.AddWithValue("@SizeID", row.Cells("SizeID").Value.ToString)
                    cmd.Parameters.AddWithValue("@StatusItem", row.Cells("StatusItem").Value.ToString)
                    affected = cmd.ExecuteNonQuery

                End If
            Next
            ' Rows.Count includes the new-row placeholder when the grid lets users add rows, so
            ' this branch runs only when the grid holds no rows at all; it then adds one
            ' zero-stock row for the chosen warehouse.
            If DataGridView1.Rows.Count = 0 Then
                If Me.CmbWarehouseNAme.Text.Trim <> "" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Insert into [Quantity]  ([WareHouseID] ,[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) VALUES (@WareHouseID,@ItemID,@BranchID,0,0,'','',0,0,0,'',0,0) "
                    cmd.Parameters.AddWithValue("@WareHouseID", CmbWarehouseNAme.SelectedValue)
                    cmd.Parameters.AddWithValue("@ItemID", Me.TxtItemNo.Text)
                    cmd.Parameters.AddWithValue("@BranchID", BranchID)
                    affected = cmd.ExecuteNonQuery

                End If
            End If
            TR.Commit()
            ' affected holds only the count from the last statement run, and the grid is reloaded
            ' only when that count is positive.
            If affected > 0 Then
                FillGridWaBranch()
            End If
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ' Any failure undoes the delete and every insert of this call, and the exception is
            ' not reported.
            TR.Rollback()

        End Try
    End Sub

    ''' <summary>
    ''' When one name is blank, the name in the current language is copied into it, so an item saved
    ''' in Arabic mode without an English name gets the Arabic text in both; other language codes
    ''' change nothing.
    ''' </summary>
    Sub TestLanguege()

        If currentLanguage = "ar-Sa" And Me.TxtItemNameEng.Text.Trim = "" Then
            Me.TxtItemNameEng.Text = Me.TxtItemNameArb.Text
        ElseIf currentLanguage = "en-Us" And Me.TxtItemNameArb.Text.Trim = "" Then
            Me.TxtItemNameArb.Text = Me.TxtItemNameEng.Text
        End If
    End Sub


End Class
