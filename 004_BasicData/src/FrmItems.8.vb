' Manages the unit-of-measure section of the item form: entering a unit's fill quantity and
' prices, validating it, and adding it to or updating it in the Tb1 table bound to DataGridViewU.
' Choosing a unit in CmbUnitItems sets TxtFillQty, whose TextChanged handler scales the base
' unit's (CmbUnitName) grid prices into the entry boxes, and GetPercentUnit then derives the
' margin percentages. BtnAddUnit_Click runs ValidationsDataUnit and IsValisUnit, writes the row,
' then calls EditUnitPrice to rescale the cost columns of every other unit before ClearText
' empties the inputs. RU holds the grid row being edited, and an empty string means add mode.
' Option Compare Text makes every string "=" here case-insensitive, including the language checks
' and grid value comparisons.
Option Compare Text

Imports System.Data.SqlClient
Imports Accounting.ModAccounts
Imports Classes.ClsMain
Imports Classes
Imports Classes.Clsmain.ClsSqlConnection
Imports PointOfSales.Classes.ClsMain
Imports PointOfSales.ModPointOfSales

Partial Public Class FrmItems
    Inherits Form

    ''' <summary>
    ''' Markup of each selling price over the average cost, rounded to two decimals; for example,
    ''' price 120 and average 100 give (120-100)*100/100 = 20. A zero average writes 0 instead, to
    ''' avoid dividing by zero.
    ''' </summary>
    Public Function GetPercentUnit()
        'get persent in unit 
        If Val(TxtUAvaragePrice.Text) <> 0.0 Then
            TxtUPriceP.Text = Math.Round(((Val(TxtUPrice.Text) - Val(TxtUAvaragePrice.Text)) * 100 / Val(TxtUAvaragePrice.Text)), 2)
        Else
            TxtUPriceP.Text = 0

        End If
        If Val(TxtUAvaragePrice.Text) <> 0.0 Then
            TxtUminPriceP.Text = Math.Round(((Val(TxtUminPrice.Text) - Val(TxtUAvaragePrice.Text)) * 100 / Val(TxtUAvaragePrice.Text)), 2)

        Else
            TxtUminPriceP.Text = 0

        End If
        If Val(TxtUAvaragePrice.Text) <> 0.0 Then
            TxtUWohPriceP.Text = Math.Round(((Val(TxtUWohPrice.Text) - Val(TxtUAvaragePrice.Text)) * 100 / Val(TxtUAvaragePrice.Text)), 2)
        Else
            TxtUWohPriceP.Text = 0

        End If
    End Function

    Private Sub DataGridViewU_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridViewU.CellFormatting
        Try

            ' Cost columns are masked only while the average price box itself hides its text. Only
            ' the displayed value is replaced, by a run of asterisks of the same length, so the
            ' bound data keeps the real figures.
            If TxtUAvaragePrice.PasswordChar = "*" Then
                If DataGridViewU.Columns(e.ColumnIndex).Name.Equals("UnitPriceAverage") Or DataGridViewU.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen") Or DataGridViewU.Columns(e.ColumnIndex).Name.Equals("UnitPriceCost") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)

                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Having a DataError handler at all stops the grid from showing its default error dialog; the
    ''' empty Try only swallows the error.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridViewU.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub




    ''' <summary>
    ''' Enter moves focus to the next entry box in a fixed order; On Error Resume Next ignores a
    ''' failed Focus call.
    ''' </summary>
    Private Sub TxtUCostSales_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUCostSales.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUAvaragePrice.Focus()
        End Select

    End Sub

    Private Sub TxtProfit_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtProfit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Txtpoint.Focus()
        End Select
    End Sub

    Private Sub TxtProfit_TextChanged(sender As Object, e As EventArgs) Handles TxtProfit.TextChanged
        ' Val reads only the leading number, so "150" resets the box to 0 while non-numeric text
        ' counts as 0 and is left as typed.
        If Val(TxtProfit.Text) > 100 Then
            TxtProfit.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Counts the grid rows whose UnitID equals i rather than stopping at the first match; if an
    ''' exception occurs, the count reached so far is returned.
    ''' </summary>
    Function IsValis(ByVal i As String) As Integer
        Try
            'append function in datagridview to check any item if found or not
            IsValis = 0
            For Each row As DataGridViewRow In DataGridViewU.Rows

                If row.Cells("UnitID").Value = i Then
                    IsValis = IsValis + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        FindRecord()
    End Sub
    ''' <summary>
    ''' ItemNo is cleared before the modal search dialog so that the value read after ShowDialog
    ''' returns is one the dialog set.
    ''' </summary>
    Public Sub FindRecord()
        ItemNo = ""
        NameFrmr = "ItNo"

        Dim notfrm As New FrmSearchItems

        notfrm.ShowDialog()
        ' Without permission 133, LisNo is refilled through FILLCOMBOBOXORDERUSER4 with the user's
        ' permission string before the found number is assigned to it.
        If ClsPer.HasPermission(PermissionString, 133) = False Then
            FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, ItemNo, Permissionstring)
        End If
        LisNo.Text = ItemNo
        GetAccShow()
        ' Cleared again so a later search does not see a stale number.
        ItemNo = ""
    End Sub
    Private Sub TxtItemNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNameArb.GotFocus
        ' Switches the input language to Arabic while the Arabic name has focus.
        SetKeyboardLanguage("AR")
    End Sub


    Private Sub TxtItemNameArb_Leave(sender As Object, e As EventArgs) Handles TxtItemNameArb.Leave
        ShowBarCode()
    End Sub
    ''' <summary>
    ''' Returns True unless one of three checks fails, in this order: no unit chosen, a fill
    ''' quantity of zero or less, or a barcode already used by a different item in this branch. Each
    ''' failure shows a message and moves focus to the offending box.
    ''' </summary>
    Function ValidationsDataUnit() As Boolean
        'cheek if found emty data in item
        ValidationsDataUnit = True
        If Len(CmbUnitItems.Text) = 0 Then
            Dim notfrm = MessageBox.Show(GetMsg("SelectNameUnitN"), GetMsg("HeaderRepN"))
            CmbUnitItems.Focus()
            Return False
        ElseIf Val(TxtFillQty.Text) <= 0 Then
            Dim notfrm = MessageBox.Show(GetMsg("FillQtyN"), GetMsg("HeaderRepN"))
            TxtFillQty.Focus()
            Return False
        ElseIf Not TxtUBarcode.Text.Trim() = "" Then
            ' Single quotes are doubled before they go into the SQL text; the item's own ID is
            ' excluded, so re-saving a unit with its own barcode still passes.
            Dim Addd As String = CType(Clsmain.MaxAccount("Select ItemID from UnitsItems where UnitBarcode =N'" & TxtUBarcode.Text.Replace("'", "''") & "' and ItemID<>N'" & TxtItemNo.Text.Replace("'", "''") & "' and BranchID=" & BranchID & ""), String)
            ' A result of "0" is treated as no other item using the barcode; any other value is
            ' shown as the clashing item number.
            If Addd <> "0" Then
                Dim notfrm As Integer = MessageBox.Show(GetMsg("UnitBarcodeFound") & vbNewLine & GetMsg("ItemNo") & Addd, GetMsg("HeaderRepN"))
                TxtUBarcode.Focus()
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' True when any grid row already has this UnitID; BtnAddUnit_Click uses it to reject adding
    ''' the same unit twice.
    ''' </summary>
    Function IsValisUnit(ByVal i As String) As Boolean

        'append function in datagridview to check any item if found or not
        Try
            IsValisUnit = False

            For Each row As DataGridViewRow In DataGridViewU.Rows

                If row.Cells("UnitID").Value = i Then
                    IsValisUnit = CBool(row.Cells("UnitID").RowIndex.ToString())

                    IsValisUnit = True
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Checks DataGridView1 for a row with both this warehouse and this batch and stops at the
    ''' first match. VB's And evaluates both comparisons on every row.
    ''' </summary>
    Function IsValisWa(ByVal i As String, ByVal i1 As String) As Boolean

        'append function in datagridview to check any item if found or not
        Try
            IsValisWa = False

            For Each row As DataGridViewRow In DataGridView1.Rows

                If row.Cells("WareHouseID").Value = i And row.Cells("BatchNo").Value = i1 Then
                    IsValisWa = True
                    Exit Function
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    '   Must declare the PrintDocument object WithEvents in order to handle __
    '       PrintPage Event Raised when .Print method called.

#Region " "
    '   Helper function For Printing Button Clicks.
    '       Note: We could simply paint the bitmap to the form __
    '       using (e.g.) "Graphics.FromHwnd...), but then it __
    '       might be resized or overwritten, or the user might __
    '       accidentally scroll in the form causing the painted __
    '       image to be lost.
    Private Function GetFormImage() As System.Drawing.Bitmap
        ' Create graphics object for memory bitmap.
        Dim g As Graphics = Me.CreateGraphics
        '   Create bitmap to hold graphics this form.
        Dim bmp As New Bitmap(ClientSize.Width, ClientSize.Height, g)
        bmp = CType(barcode.Image, Bitmap)
        Return bmp
    End Function
#End Region

#Region " Handle the PrintDocument Events "

    Private Sub m_PrintDocument_PrintPage(
        ByVal sender As Object,
        ByVal e As System.Drawing.Printing.PrintPageEventArgs
    ) Handles m_PrintDocument.PrintPage
        ' Center the bitmap on the printable area of the page (PrintPage event __
        ' is raised once for each printed page...).
        Dim X As Integer = e.MarginBounds.X + ((e.MarginBounds.Width - m_PrintBitmap.Width) \ 2)
        ' Centres the bitmap inside the margins using integer division; for example, a margin
        ' width of 700 and a bitmap width of 300 put X at the left margin plus 200. A bitmap wider
        ' than the margins gets a negative offset.
        Dim Y As Integer = e.MarginBounds.Y + ((e.MarginBounds.Height - m_PrintBitmap.Height) \ 2)
        '   Draw the bitmap on the printed page.
        e.Graphics.DrawImage(m_PrintBitmap, X, Y)
        ' Determine whether to send more pages.
        e.HasMorePages = False

    End Sub

#End Region   '  PrintDocument Events 


    Private Sub TxtFillQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFillQty.KeyPress

    End Sub

    Private Sub TxtFillQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtFillQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtCostOpen.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the user in the box while the fill quantity is zero.
    ''' </summary>
    Private Sub TxtFillQty_Leave(sender As Object, e As EventArgs) Handles TxtFillQty.Leave
        Try
            If Val(TxtFillQty.Text) = 0 Then
                TxtFillQty.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only while saving is enabled. When the chosen unit is the base unit, its quantity is
    ''' fixed at 1.
    ''' </summary>
    Private Sub TxtFillQty_TextChanged(sender As Object, e As EventArgs) Handles TxtFillQty.TextChanged
        Try
            If BtnSave.Enabled = True Then
                If CmbUnitItems.SelectedValue = CmbUnitName.SelectedValue Then
                    TxtFillQty.Text = 1
                Else
                    ' Each price of the base unit's grid row is multiplied by the fill quantity
                    ' and rounded to four places; for example, a base sales price of 2.5 with a
                    ' fill quantity of 12 gives 30. If the base unit is not yet in the grid, the
                    ' boxes are left unchanged.
                    For i As Integer = 0 To DataGridViewU.Rows.Count - 1
                        If DataGridViewU.Rows(i).Cells("UnitID").Value = CmbUnitName.SelectedValue Then

                            TxtCostOpen.Text = Math.Round(Val(DataGridViewU.Rows(i).Cells("UnitPriceCostOpen").Value()) * Val(TxtFillQty.Text), 4)
                            TxtUAvaragePrice.Text = Math.Round(Val(DataGridViewU.Rows(i).Cells("UnitPriceAverage").Value()) * Val(TxtFillQty.Text), 4)

                            TxtUCostSales.Text = Math.Round(Val(DataGridViewU.Rows(i).Cells("UnitPriceCost").Value()) * Val(TxtFillQty.Text), 4)
                            TxtUminPrice.Text = Math.Round(Val(DataGridViewU.Rows(i).Cells("UnitMinSalesPrice").Value()) * Val(TxtFillQty.Text), 4)
                            TxtUPrice.Text = Math.Round(Val(DataGridViewU.Rows(i).Cells("UnitSalesPrice").Value()) * Val(TxtFillQty.Text), 4)

                            TxtUWohPrice.Text = Math.Round(Val(DataGridViewU.Rows(i).Cells("UnitWholePrice").Value()) * Val(TxtFillQty.Text), 4)
                            GetPercentUnit()

                            Exit Sub

                        End If
                    Next
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resets the unit entry boxes and sets the stock movement labels to 0 after a unit is added or
    ''' updated. CmbUnitItems and ChKDefu are not touched here.
    ''' </summary>
    Public Sub ClearText()

        TxtFillQty.Text = ""
        TxtCostOpen.Text = ""

        TxtUPrice.Text = ""
        TxtUminPrice.Text = ""
        TxtUWohPrice.Text = ""

        TxtUPriceP.Text = ""
        TxtUminPriceP.Text = ""
        TxtUWohPriceP.Text = ""


        TxtUBarcode.Text = ""
        TxtUAvaragePrice.Text = ""
        TxtUCostSales.Text = ""

        DtExpireData.Text = ""
        TxtQtyOpen.Text = 0
        TxtQtyAv.Text = 0
        Txtpoint.Text = 0
        Txtrequset.Text = 0
        CmbColor.SelectedValue = 0
        CmbSize.SelectedValue = 0
        TxtNotesNo.Text = ""
        ChActiveItems.Checked = False
        LblEditAddQty.Text = 0
        LblEditSubQty.Text = 0
        LblIncSalesmanQty.Text = 0
        LblOutSalesmanQty.Text = 0
        LblComplexQty.Text = 0
        LblReComplexQty.Text = 0
        LblProdctionQty.Text = 0
        LblRecProdctionQty.Text = 0
        LblPurchesQty.Text = 0
        LblRPurchaseQty.Text = 0
        LblRSalesQty.Text = 0
        LblSalesQty.Text = 0
        LblTransferQty.Text = 0
        LblReceiveQty.Text = 0
        LblIncomQty.Text = 0
        LblOutQty.Text = 0
    End Sub

    ''' <summary>
    ''' Add mode (RU empty) appends a new row to Tb1. Edit mode writes straight into grid row
    ''' CInt(RU) and then empties RU, so the next click adds again. Any exception, such as RU not
    ''' being numeric, silently abandons the click.
    ''' </summary>
    Private Sub BtnAddUnit_Click(sender As Object, e As EventArgs) Handles BtnAddUnit.Click

        Dim Max As Integer = 0
        Try
            If ValidationsDataUnit() Then
                If RU = "" Then
                    ' Duplicate units are refused with a message and nothing is written.
                    If IsValisUnit(CmbUnitItems.SelectedValue) = False Then
                        Dim row As DataRow
                        row = Tb1.NewRow()
                        row("UnitID") = CmbUnitItems.SelectedValue
                        row("CmbUnit") = CmbUnitItems.Text
                        row("Qty") = Val(TxtFillQty.Text)
                        row("UnitPriceCostOpen") = Math.Round(Val(TxtCostOpen.Text), 4)

                        row("UnitSalesPrice") = Math.Round(Val(TxtUPrice.Text), 4)
                        row("UnitMinSalesPrice") = Math.Round(Val(TxtUminPrice.Text), 4)
                        row("UnitWholePrice") = Math.Round(Val(TxtUWohPrice.Text), 4)

                        row("UnitPriceCost") = Math.Round(Val(TxtUCostSales.Text), 4)
                        row("UnitPriceAverage") = Math.Round(Val(TxtUAvaragePrice.Text), 4)
                        row("UnitBarcode") = TxtUBarcode.Text
                        row("UnitDefaut") = ChKDefu.Checked
                        Tb1.Rows.Add(row)
                        ' Re-assigning the DataSource refreshes the grid from Tb1 after the row is
                        ' added.
                        DataGridViewU.DataSource = Tb1
                        ' Only the three cost columns are rescaled on the other units. Their
                        ' sales, minimum and wholesale prices keep their own values.
                        EditUnitPrice(CmbUnitItems.SelectedValue, Math.Round(Val(TxtCostOpen.Text), 4), Val(TxtFillQty.Text), "UnitPriceCostOpen")

                        EditUnitPrice(CmbUnitItems.SelectedValue, Math.Round(Val(TxtUCostSales.Text), 4), Val(TxtFillQty.Text), "UnitPriceCost")
                        EditUnitPrice(CmbUnitItems.SelectedValue, Math.Round(Val(TxtUAvaragePrice.Text), 4), Val(TxtFillQty.Text), "UnitPriceAverage")

                        ClearText()
                        LblPerTax.Visible = False
                        TxtUPriceAfter.Visible = False
                        ChKDefu.Checked = False
                    Else
                        Dim notfrm = MessageBox.Show(GetMsg("UnitReapet"), GetMsg("HeaderRepN"))
                    End If
                Else
                    DataGridViewU.Rows(CInt(RU)).Cells("Qty").Value = Val(TxtFillQty.Text)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitPriceCostOpen").Value = Math.Round(Val(TxtCostOpen.Text), 4)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitSalesPrice").Value = Math.Round(Val(TxtUPrice.Text), 4)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitMinSalesPrice").Value = Math.Round(Val(TxtUminPrice.Text), 4)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitWholePrice").Value = Math.Round(Val(TxtUWohPrice.Text), 4)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitPriceCost").Value = Math.Round(Val(TxtUCostSales.Text), 4)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitPriceAverage").Value = Math.Round(Val(TxtUAvaragePrice.Text), 4)
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitBarcode").Value = TxtUBarcode.Text
                    DataGridViewU.Rows(CInt(RU)).Cells("UnitDefaut").Value = ChKDefu.Checked

                    EditUnitPrice(CmbUnitItems.SelectedValue, Math.Round(Val(TxtCostOpen.Text), 4), Val(TxtFillQty.Text), "UnitPriceCostOpen")

                    EditUnitPrice(CmbUnitItems.SelectedValue, Math.Round(Val(TxtUCostSales.Text), 4), Val(TxtFillQty.Text), "UnitPriceCost")
                    EditUnitPrice(CmbUnitItems.SelectedValue, Math.Round(Val(TxtUAvaragePrice.Text), 4), Val(TxtFillQty.Text), "UnitPriceAverage")

                    RU = ""

                    ClearText()

                    LblPerTax.Visible = False
                    TxtUPriceAfter.Visible = False
                    ChKDefu.Checked = False
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets column PriceT of every other unit row to Price / QtyF * that row's Qty, giving a
    ''' proportional per-unit price. For example, a carton of 12 costing 60 sets a row with Qty 6 to
    ''' 30. The result is not rounded, and a zero QtyF leaves all rows untouched.
    ''' </summary>
    Public Function EditUnitPrice(ByVal UnitID As String, ByVal Price As String, ByVal QtyF As String, ByVal PriceT As String) As String

        Try
            For Each row As DataGridViewRow In DataGridViewU.Rows

                If row.Cells("UnitID").Value <> UnitID Then
                    If Val(QtyF) <> 0 Then
                        row.Cells(PriceT & "").Value = Val(Price) / Val(QtyF) * Val(row.Cells("Qty").Value)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Function

    Private Sub TxtItemNameArb_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtItemNameArb.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemNameEng.Focus()
        End Select
    End Sub

    Private Sub CmbUnitItems_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitItems.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtFillQty.Focus()
            ' The Ctrl key reloads the unit list in the current UI language and then restores the
            ' previously selected unit ID.
            Case Keys.ControlKey
                Dim Cid As Integer = CmbUnitItems.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitItems)
                ElseIf currentLanguage = "en-Us" Then
                    FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitItems)
                End If
                CmbUnitItems.SelectedValue = Cid
        End Select
    End Sub

    Private Sub CmbUnitItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUnitItems.SelectedIndexChanged
        Try
            ' Compares list positions rather than values. Setting TxtFillQty fires
            ' TxtFillQty_TextChanged, which fills the prices: a quantity of 1 for the base unit,
            ' or 0 otherwise, which the user must replace.
            If CmbUnitItems.SelectedIndex = CmbUnitName.SelectedIndex Then
                TxtFillQty.Text = 1
            Else
                TxtFillQty.Text = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
