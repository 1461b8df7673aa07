' Drives the item form's keyboard flow, lookup lists, price arithmetic and item image capture.
' Pressing Enter in most fields moves focus along a fixed chain of controls. Pressing Ctrl on a
' lookup combo reloads its list from MainData, restores the previous selection and, on some
' combos, opens FrmSearchData to pick a value. Percentage boxes derive unit prices from the
' average price, and the unit price and tax-inclusive price rebuild each other from the tax rate.
' BtnSave.Enabled serves as the edit-mode test that gates numbering, tax display and image
' capture. Option Compare Text makes string comparisons here, such as the currentLanguage checks,
' ignore case.
Option Compare Text

Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports Classes.ClsMain.Permissions

Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Private Sub CmbGruopName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGruopName.KeyUp
        ' Any runtime error in this handler is skipped and execution continues with the next
        ' statement, so a failed reload or search still leaves the combo usable.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbGruopNameS.Focus()
            Case Keys.ControlKey
                ' Saves the current selection before the reload, which resets it. A SelectedValue
                ' of Nothing converts to 0.
                Dim id As Integer = CmbGruopName.SelectedValue
                Dim ssql As String = ""
                Dim ds = New DataSet
                ' Lists MFrmValue 2 rows whose MDCode does not appear as PerNo on any row of the
                ' same MFrmValue.
                ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
                Clsmain.filldataset(CmbGruopName, ds, ssql, "2")

                CmbGruopName.SelectedValue = id
                Dim u As New FrmSearchData
                u.Frm = "31"
                u.ShowDialog()
                ' A NOR of "0" keeps the selection restored above. Any other value replaces it.
                If u.NOR <> "0" Then
                    CmbGruopName.SelectedValue = u.NOR
                End If
        End Select
    End Sub

    Private Sub CmbGruopName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGruopName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks an item, not when code sets
    ''' SelectedValue, so the Ctrl reload above does not renumber the item.
    ''' </summary>
    Private Sub CmbGruopName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbGruopName.SelectionChangeCommitted
        SerialGroupItems()
    End Sub

    ''' <summary>
    ''' Proposes the next item number inside the selected group, but only when group auto-numbering
    ''' is on, the form is in edit mode and X is False.
    ''' </summary>
    Sub SerialGroupItems()
        If ItemGroupAuto Then

            If BtnSave.Enabled = True Then
                If X = False Then

                    ' The CAST makes MAX compare numerically, so "10" ranks above "9". For
                    ' example, if the group's highest ItemID is 57, the box becomes 58.
                    TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items where MDCodeGroup=" & CmbGruopName.SelectedValue & "") + 1

                    ' A result of 0 or 1 means MaxAccount returned -1 or 0, and the box is left
                    ' blank instead.
                    If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then
                        TxtItemNo.Text = ""

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub TxtItemNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtItemNo.KeyPress
        ' Key code 39 is the apostrophe, and it is never accepted in the item number.
        If Asc(e.KeyChar) = 39 Then
            e.Handled = True
        End If

        If ItemAuto Then
            ' With ItemAuto on, only digits plus Enter (13), NUL (0) and Backspace (8) get
            ' through. Every other character is dropped.
            If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso
                Not IsNumeric(e.KeyChar) Then
                e.Handled = True

            End If

        End If
    End Sub

    ''' <summary>
    ''' Works only in edit mode. It takes a picture through FrmTakeImage, copies the file into an
    ''' Images folder under the startup path and leaves a relative path in TxtImageLog.
    ''' </summary>
    Private Sub BtnCamrItems_Click(sender As Object, e As EventArgs) Handles BtnCamrItems.Click
        If BtnSave.Enabled = True Then
            Dim sscam As String = ""


            Dim frmImg = New FrmTakeImage
            frmImg.ShowDialog()

            ' FileNameImage is read after the modal capture dialog closes. An empty value means
            ' there is nothing to load or copy.
            If FileNameImage <> "" Then

                OpenFileDialog1.FileName = FileNameImage
                PBImageItem.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)


                TxtImageLog.Text = OpenFileDialog1.FileName
                ' Creates the Images folder on first use so the copy below has a target.
                If System.IO.Directory.Exists(Application.StartupPath & "\Images") Then
                Else
                    System.IO.Directory.CreateDirectory(
                Application.StartupPath & "\Images")
                End If
                Dim vaPath1 As String = Application.StartupPath & "\Images\"
                Dim sr As New Scripting.FileSystemObject
                ' Copies into the folder under the same file name, overwriting any existing file
                ' with that name.
                sr.CopyFile(TxtImageLog.Text, vaPath1, True)
                sr = Nothing
                Dim parts As Array
                parts = TxtImageLog.Text.Split("\")
                Dim i As Int32
                Dim z As String = ""
                ' The loop leaves z holding the last path segment. For example, "C:\Cam\a.jpg"
                ' splits into three parts and z ends as "a.jpg".
                For i = 0 To parts.Length - 1

                    z = parts(i)
                Next
                TxtImageLog.Text = z
                sscam = "\Images\" + z
                ' Shows the image again from the copied file in the Images folder, if that file
                ' exists.
                If System.IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageLog.Text) Then
                    PBImageItem.Image = System.Drawing.Image.FromFile(vaPath1 & TxtImageLog.Text)
                End If
                z = vaPath1 + z
                ' Stores the path relative to the startup folder, such as "\Images\a.jpg", rather
                ' than the capture location.
                TxtImageLog.Text = sscam
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the minimum price to the average price plus a percentage of it, rounded to 4 places.
    ''' For example, an average of 80 with 25 percent gives 80 + 20 = 100. Val returns 0 for
    ''' non-numeric text, so a blank percentage yields the average itself.
    ''' </summary>
    Private Sub TxtUminPriceP_Leave(sender As Object, e As EventArgs) Handles TxtUminPriceP.Leave
        Try
            Dim percentAmount As String
            percentAmount = (Val(TxtUAvaragePrice.Text) * Val(TxtUminPriceP.Text)) / 100
            TxtUminPrice.Text = Math.Round((Val(TxtUAvaragePrice.Text) + Val(percentAmount)), 4)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbModeName.Focus()
            Case Keys.ControlKey
                ' Same reload pattern as the group combo, restricted to MFrmValue 6 rows and
                ' searched with FrmSearchData set to "30".
                Dim id As Integer = CmbCompany.SelectedValue
                Dim ssql As String = ""
                Dim ds = New DataSet
                ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
                Clsmain.filldataset(CmbCompany, ds, ssql, "2")

                CmbCompany.SelectedValue = id
                Dim u As New FrmSearchData
                u.Frm = "30"
                u.ShowDialog()
                If u.NOR <> "0" Then
                    CmbCompany.SelectedValue = u.NOR
                End If
        End Select
    End Sub

    Private Sub TxtQtyOpen_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQtyOpen.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtyAv.Focus()


        End Select
    End Sub

    Private Sub CmbWarehouseNAme_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouseNAme.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQtyOpen.Focus()
            Case Keys.ControlKey
                ' Reloads the warehouses of the current BranchID from ViewWarwHouseRelted, using
                ' the Arabic or English name column to match currentLanguage. Any other language
                ' leaves the list as it is.
                Dim id As Integer = CmbWarehouseNAme.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
                End If

                CmbWarehouseNAme.SelectedValue = id

        End Select
    End Sub

    ''' <summary>
    ''' Renumbers the S column 1..n on every row addition, skipping the new-row placeholder, so the
    ''' numbers stay contiguous. For example, after a third row is added the cells read 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICEJ_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEJ.RowsAdded
        Try

            Dim i As Integer = 1
            For Each Row As DataGridViewRow In DGVINVOICEJ.Rows
                If Row.IsNewRow = False Then
                    Row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Makes the first cell of the last row current. The count check avoids indexing row -1 on an
    ''' empty grid.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Int32)
        Try
            If DGVINVOICEJ.Rows.Count > 0 Then
                Dim pos As Int32
                pos = DGVINVOICEJ.Rows.Count - 1
                DGVINVOICEJ.CurrentCell = DGVINVOICEJ.Item(0, pos)

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Handling DataError at all stops DataGridView from showing its default error dialog for bad
    ''' cell values.
    ''' </summary>
    Private Sub DGVINVOICEJ_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICEJ.DataError

        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub TxtUWohPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUWohPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUBarcode.Focus()

        End Select
    End Sub

    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemNo.Focus()

        End Select
    End Sub

    Private Sub TxtItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemNameArb.Focus()

        End Select
    End Sub

    Private Sub TxtManufactureNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtManufactureNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCompany.Focus()

        End Select
    End Sub

    Private Sub TxtExtraDate_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtExtraDate.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtLocation.Focus()

        End Select
    End Sub

    Private Sub TxtLocation_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtLocation.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtManufactureNo.Focus()

        End Select
    End Sub

    Private Sub TxtUminPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUminPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUWohPriceP.Focus()

        End Select
    End Sub

    Private Sub TxtUBarcode_GotFocus(sender As Object, e As EventArgs) Handles TxtUBarcode.GotFocus

    End Sub

    Private Sub TxtUBarcode_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUBarcode.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ChKDefu.Focus()

        End Select
    End Sub

    Private Sub BtnAddUnit_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitItems.Focus()

        End Select
    End Sub

    Private Sub TxtQtyAv_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQtyAv.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Txtpoint.Focus()

        End Select
    End Sub

    Private Sub BtnSave_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnNew.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' In edit mode, moves focus to the first input on the tab just opened: the unit combo on tab 0
    ''' and the warehouse combo on tab 1.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If TabControl1.SelectedIndex = 0 Then
                CmbUnitItems.Focus()
            ElseIf TabControl1.SelectedIndex = 1 Then
                CmbWarehouseNAme.Focus()

            End If
        End If
    End Sub

    Private Sub TxtCostOpen_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtCostOpen.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUCostSales.Focus()

        End Select
    End Sub

    Private Sub TxtNotes_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNotesNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Skips the expiry date when it is disabled and goes straight to the add-warehouse
                ' button.
                If DtExpireData.Enabled = True Then
                    DtExpireData.Focus()

                Else
                    BtnAddWare.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtUminPriceP_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUminPriceP.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUminPrice.Focus()

        End Select
    End Sub

    Private Sub TxtUPriceP_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUPriceP.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUPrice.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Same markup formula as the minimum price, applied to the retail price.
    ''' </summary>
    Private Sub TxtUPriceP_Leave(sender As Object, e As EventArgs) Handles TxtUPriceP.Leave
        Try
            Dim percentAmount As String
            percentAmount = (Val(TxtUAvaragePrice.Text) * Val(TxtUPriceP.Text)) / 100
            TxtUPrice.Text = Math.Round((Val(TxtUAvaragePrice.Text) + Val(percentAmount)), 4)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtUWohPriceP_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUWohPriceP.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUWohPrice.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Same markup formula, applied to the wholesale price.
    ''' </summary>
    Private Sub TxtUWohPriceP_Leave(sender As Object, e As EventArgs) Handles TxtUWohPriceP.Leave
        Try
            Dim percentAmount As String
            percentAmount = (Val(TxtUAvaragePrice.Text) * Val(TxtUWohPriceP.Text)) / 100
            TxtUWohPrice.Text = Math.Round((Val(TxtUAvaragePrice.Text) + Val(percentAmount)), 4)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtUPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter goes to the tax-inclusive price only while it is visible, otherwise to the
                ' minimum-price percentage.
                If TxtUPriceAfter.Visible = False Then
                    TxtUminPriceP.Focus()
                Else
                    TxtUPriceAfter.Focus()

                End If
            ' In edit mode, Ctrl toggles the tax-inclusive price box and its label together.
            Case Keys.ControlKey
                If BtnSave.Enabled = True Then
                    If TxtUPriceAfter.Visible = True Then
                        LblPerTax.Visible = False

                        TxtUPriceAfter.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtUPriceAfter.Visible = True

                    End If

                End If
        End Select
    End Sub

    Private Sub TxtUAvaragePrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUAvaragePrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUPriceP.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Suppressing the Enter key press in these boxes stops the KeyPress event and the single-line
    ''' text box beep. The KeyUp handlers still see Enter and move focus.
    ''' </summary>
    Private Sub TxtItemNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtItemNo.KeyDown, TxtUBarcode.KeyDown,
        TxtExtraDate.KeyDown, TxtLocation.KeyDown, TxtManufactureNo.KeyDown, TxtItemNameArb.KeyDown, TxtNotesNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

        End If

    End Sub

    Private Sub barcode_Click(sender As Object, e As EventArgs) Handles barcode.Click

    End Sub

    Private Sub TxtTaxAmount_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtProfit.Focus()

        End Select

    End Sub

    Private Sub TxtTaxAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtTaxAmount.TextChanged
        ' Rates above 100 reset to 0. The assignment raises TextChanged again, but "0" passes the
        ' check, so it does not loop.
        If Val(TxtTaxAmount.Text) > 100 Then
            TxtTaxAmount.Text = 0
        End If
    End Sub

    Private Sub CmbTax_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCategoriesVat.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Skips the tax rate box when TaxDisplay has disabled it.
                If TxtTaxAmount.Enabled = False Then
                    TxtProfit.Focus()
                Else
                    TxtTaxAmount.Focus()

                End If

        End Select

    End Sub

    Private Sub CmbCategoriesVat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCategoriesVat.SelectedIndexChanged
        TaxDisplay()

    End Sub
    ''' <summary>
    ''' Loads the exemption reasons for one tax code into CmbTaxExempReason. Apostrophes are doubled
    ''' so the code stays inside its quoted SQL literal, and SelectedValue 0 starts with nothing
    ''' chosen.
    ''' </summary>
    Sub FillCmbCategoryVat(ByVal TyID As String)
        Dim ssql As String
        Dim ds As New DataSet
        ssql = "SELECT ReasonCode,ReasonNameArb,ReasonNameEng FROM InvoiceTaxExemption where  TaxCode ='" & Replace(TyID, "'", "''") & "'"

        Clsmain.filldataset(CmbTaxExempReason, ds, ssql, "2")
        CmbTaxExempReason.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Called whenever the VAT category changes. In edit mode, category "S" enables the rate and
    ''' fills it from TaxPer, while any other category disables it and sets it to 0. Separately, and
    ''' in any mode, "E" or "Z" shows the exemption reason combo and relabels Label38. Other
    ''' categories clear and hide that combo.
    ''' </summary>
    Sub TaxDisplay()
        Try
            If BtnSave.Enabled = True Then
                If CmbCategoriesVat.SelectedValue = "S" Then
                    TxtTaxAmount.Enabled = True
                    TxtTaxAmount.Text = Val(TaxPer)
                    TxtTaxAmount.Focus()
                Else
                    TxtTaxAmount.Enabled = False
                    TxtTaxAmount.Text = 0
                End If
            End If
            If CmbCategoriesVat.SelectedValue = "E" Or CmbCategoriesVat.SelectedValue = "Z" Then

                CmbTaxExempReason.Visible = True
                Label38.Text = Clsmain.GetMsg("TaxExemption")
                CmbTaxExempReason.Focus()
            Else
                CmbTaxExempReason.SelectedValue = 0
                CmbTaxExempReason.Visible = False
                Label38.Text = Clsmain.GetMsg("TaxRate")
                TxtTaxAmount.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnDesginNotes_Click(sender As Object, e As EventArgs) Handles BtnDesginNotes.Click
        Dim de = New FrmSerialData
        de.MdiParent = MdiParent
        de.Show()

    End Sub
    ''' <summary>
    ''' Shared by the three price boxes. GetPercentUnit runs only in edit mode, after any of them
    ''' loses focus.
    ''' </summary>
    Private Sub TxtUPrice_Leave(sender As Object, e As EventArgs) Handles TxtUPrice.Leave, TxtUWohPrice.Leave, TxtUminPrice.Leave
        If BtnSave.Enabled = True Then
            GetPercentUnit()
        End If


    End Sub
    Private Sub TxtUPrice_TextChanged(sender As Object, e As EventArgs) Handles TxtUPrice.TextChanged

        ' Tax-inclusive price is price × (1 + rate/100), rounded to 4 places. For example, 100 at
        ' a rate of 15 gives 115.
        TxtUPriceAfter.Text = Math.Round((Val(TxtUPrice.Text) + (Val(TxtUPrice.Text) * Val(TxtTaxAmount.Text) * 0.01)), 4)
    End Sub

    Private Sub TxtUPriceAfter_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUPriceAfter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUminPriceP.Focus()


        End Select
    End Sub

    Private Sub TxtUPriceAfter_Leave(sender As Object, e As EventArgs) Handles TxtUPriceAfter.Leave
        ' Reverses the formula above: 115 / (0.15 + 1) = 100. Setting TxtUPrice here raises its
        ' TextChanged, which recomputes this box from the rounded net price.
        TxtUPrice.Text = Math.Round((Val(TxtUPriceAfter.Text) / ((Val(TxtTaxAmount.Text) * 0.01) + 1)), 4)


    End Sub

    Private Sub TxtItemNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNameEng.GotFocus
        ' Switches the keyboard layout to English when the English name field gains focus.
        Clsmain.SetKeyboardLanguage("EN")

    End Sub

    Private Sub TxtItemNameEng_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtItemNameEng.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtExtraDate.Focus()
            ' Down arrow steps back to the Arabic name field.
            Case Keys.Down
                TxtItemNameArb.Focus()

        End Select
    End Sub

    Private Sub Txtrequset_KeyUp(sender As Object, e As KeyEventArgs) Handles Txtrequset.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Goes to the size combo when it is enabled, otherwise to the add-warehouse
                ' button.
                If CmbSize.Enabled = False Then
                    BtnAddWare.Focus()
                Else
                    CmbSize.Focus()

                End If

        End Select
    End Sub

    Private Sub Txtpoint_KeyUp(sender As Object, e As KeyEventArgs) Handles Txtpoint.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Txtrequset.Focus()

        End Select
    End Sub

    Private Sub CmbModeName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModeName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbGruopName.Focus()
            Case Keys.ControlKey
                ' Reloads the MFrmValue 15 list, restores the selection and lets FrmSearchData set
                ' to "12" replace it.
                Dim id As Integer = CmbModeName.SelectedValue
                Dim ssql As String = ""
                Dim ds = New DataSet
                ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
                Clsmain.filldataset(CmbModeName, ds, ssql, "2")

                CmbModeName.SelectedValue = id
                Dim u As New FrmSearchData
                u.Frm = "12"
                u.ShowDialog()
                If u.NOR <> "0" Then
                    CmbModeName.SelectedValue = u.NOR
                End If
        End Select
    End Sub

    Private Sub CmbModeName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbModeName.SelectedIndexChanged

    End Sub

    Private Sub CmbGruopNameS_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGruopNameS.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.ControlKey
                ' Same pattern for MFrmValue 17 rows, searched with FrmSearchData set to "11".
                Dim id As Integer = CmbGruopNameS.SelectedValue
                Dim ssql As String = ""
                Dim ds = New DataSet
                ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
                Clsmain.filldataset(CmbGruopNameS, ds, ssql, "2")

                CmbGruopNameS.SelectedValue = id
                Dim u As New FrmSearchData
                u.Frm = "11"
                u.ShowDialog()
                If u.NOR <> "0" Then
                    CmbGruopNameS.SelectedValue = u.NOR
                End If
        End Select

    End Sub

    Private Sub CmbGruopNameS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGruopNameS.SelectedIndexChanged

    End Sub

    Private Sub CmbSize_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbSize.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbColor.Focus()
            Case Keys.ControlKey
                ' Reloads the MFrmValue 19 list and restores the selection. No search dialog opens
                ' for this combo.
                Dim id As Integer = CmbSize.SelectedValue
                Dim ssql As String = ""
                Dim ds = New DataSet
                ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
                Clsmain.filldataset(CmbSize, ds, ssql, "2")

                CmbSize.SelectedValue = id
        End Select
    End Sub

    Private Sub CmbColor_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbColor.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNotesNo.Focus()
            Case Keys.ControlKey
                ' Reloads the MFrmValue 18 list and restores the selection. No search dialog opens
                ' here either.
                Dim id As Integer = CmbColor.SelectedValue
                Dim ssql As String = ""
                Dim ds = New DataSet
                ssql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
                Clsmain.filldataset(CmbColor, ds, ssql, "2")

                CmbColor.SelectedValue = id
        End Select
    End Sub

    Private Sub ChKDefu_KeyUp(sender As Object, e As KeyEventArgs) Handles ChKDefu.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddUnit.Focus()

        End Select
    End Sub

    Private Sub BtnDeleteAll_Click(sender As Object, e As EventArgs) Handles BtnDeleteAll.Click
        ' Without permission 581, a PIN confirmation dialog must be passed first. When its P is 0,
        ' the method exits and the bulk-delete form is not opened.
        If Not ClsPer.HasPermission((PermissionString), 581) Then
            Dim frmlogin As New Classes.FrmConfimPasswordPIN
            frmlogin.ShowDialog()
            If frmlogin.P = 0 Then

                Exit Sub
            End If
        End If
        ' Opens the bulk-delete form as a child of the same MDI parent and closes this form before
        ' showing it. The item list refresh and BTNLASTRECORD still run afterwards.
        Dim frm As New FrmDeleteMulteItems
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
        Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, "",
                                PermissionString)


        BTNLASTRECORD()



    End Sub

    Private Sub BtnItemOnly_Click(sender As Object, e As EventArgs) Handles BtnItemOnly.Click
        ' Opens the movement view only when an item number is present, passing it to GetItem
        ' before showing the form as a child of the same MDI parent.
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm3 As New Inventory_Stocks.FrmMovementItemsOnly
            Frm3.GetItem(TxtItemNo.Text)
            Frm3.MdiParent = MdiParent
            Frm3.Show()
        End If

    End Sub

End Class
