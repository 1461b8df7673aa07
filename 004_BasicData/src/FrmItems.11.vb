' Wires the item screen's controls to related windows, to focus movement, to grid housekeeping and
' to a serial code built from color and size. The price, movement and profit buttons each open
' another form. They pass it the current item number through GetItem before showing it inside the
' same MDI container. Enter-key handlers chain focus in this order: CmbNotes to CmbUnitName, and
' DtExpireData to DUDayNo to BtnAddWare. Option Compare Text makes every string comparison here
' case-insensitive.
Option Compare Text
Imports System
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports Classes.ClsMain.ClsConnection
Imports Classes.ClsMain
Imports Classes.ClsMain.Temporary
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports BarcodeLib
Imports Purchases
Imports Inventory_Stocks
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Classes
Imports System.Runtime.InteropServices
Imports Accounting
Imports Microsoft.VisualBasic

Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Private Sub PriePurchase_Click(sender As Object, e As EventArgs) Handles PriePurchase.Click
        ' Nothing opens while the item number is blank or whitespace; GetItem runs before Show so
        ' the form is loaded with the item when it appears.
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm1 As New Purchases.FrmPricePurchaseItems
            Frm1.GetItem(TxtItemNo.Text)
            ' Using this form's own MdiParent makes the new window a sibling inside the shared MDI
            ' container, not a child of this form.
            Frm1.MdiParent = Me.MdiParent
            Frm1.Show()
        End If
    End Sub
    Private Sub PriceSales_Click(sender As Object, e As EventArgs) Handles PriceSales.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm1 As New PointOfSales.FrmPriceSalesItems
            Frm1.GetItem(TxtItemNo.Text)
            Frm1.MdiParent = Me.MdiParent
            Frm1.Show()
        End If
    End Sub


    Private Sub BtnItemMult_Click(sender As Object, e As EventArgs) Handles BtnItemMult.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm1 As New Inventory_Stocks.FrmAllMovementItems
            Frm1.GetItem(TxtItemNo.Text)
            Frm1.MdiParent = Me.MdiParent
            Frm1.Show()
        End If
    End Sub

    Private Sub BtnProfitItem_Click(sender As Object, e As EventArgs) Handles BtnProfitItem.Click
        If TxtItemNo.Text.Trim <> "" Then
            Dim Frm1 As New Inventory_Stocks.FrmProfitItems
            Frm1.GetItem(TxtItemNo.Text)
            Frm1.MdiParent = Me.MdiParent
            Frm1.Show()
        End If
    End Sub
    Private Sub DUDayNo_KeyUp(ByVal sender As System.Object,
        ByVal e As System.Windows.Forms.KeyEventArgs) Handles DUDayNo.KeyUp
        ' On Error Resume Next ignores any failure to move focus, for example when the target
        ' control is disabled or hidden.
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                BtnAddWare.Focus()
        End Select
    End Sub
    Private Sub BtnRepetItem_Click(sender As Object, e As EventArgs) Handles BtnRepetItem.Click
        ' The copy runs only for a non-blank item number, and focus then returns to TxtItemNo for
        ' the next entry.
        If TxtItemNo.Text.Trim <> "" Then
            BTNADDRECORDCOPY()
            TxtItemNo.Focus()
        End If
    End Sub

    Private Sub DGVINVOICEALTER_RowsAdded(ByVal sender As Object,
        ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICEALTER.RowsAdded
        ' Every added row triggers a full renumbering of the SS column, skipping the new-row
        ' placeholder. With three data rows plus the placeholder, SS becomes 1, 2, 3. Exceptions
        ' are swallowed, so a missing SS column leaves numbering unchanged without an error.
        Try
            Dim RowNo = 1
            For Each Row1 As Windows.Forms.DataGridViewRow In DGVINVOICEALTER.Rows
                If Not Row1.IsNewRow Then
                    Row1.Cells("SS").Value = RowNo
                    RowNo += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtItemNameArb_TextChanged(sender As Object, e As EventArgs) Handles TxtItemNameArb.TextChanged

    End Sub

    Private Sub CmbNotes_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNotes.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Having any DataError handler stops the grid from showing its default error dialog. The empty
    ''' Try block means bad cell values are silently ignored.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub DtExpireData_KeyUp(sender As Object, e As KeyEventArgs) Handles DtExpireData.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                DUDayNo.Focus()
        End Select
    End Sub

    Private Sub ChFav_CheckedChanged(sender As Object, e As EventArgs) Handles ChFav.CheckedChanged
        Try
            ' The checkbox drives both the picture box's enabled state and its icon, colored when
            ' checked and silver when not.
            If ChFav.Checked Then
                PBFav.Enabled = True
                PBFav.Image = My.Resources.Actions_bookmark_icon
            Else
                PBFav.Enabled = False
                PBFav.Image = My.Resources.Action_bookmark_silver_icon


            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSize.SelectedIndexChanged, CmbColor.SelectedIndexChanged
        ' Also compared case-insensitively, so "true" or "TRUE" enables serial code generation.
        If SerialBatchNo = "True" Then
            ' Fires for either combo, but TxtNotesNo changes only when neither selection is "0".
            ' It becomes the item number followed by the code GetEnter6 returns for the color (key
            ' 18), then the code it returns for the size (key 19).
            If CmbColor.SelectedValue <> "0" And CmbSize.SelectedValue <> "0" Then TxtNotesNo.Text = TxtItemNo.Text & Clsmain.GetEnter6("MainData", "MDCodeID", "MFrmValue", "18", "MDCode", CmbColor.SelectedValue) & Clsmain.GetEnter6("MainData", "MDCodeID", "MFrmValue", "19", "MDCode", CmbSize.SelectedValue)
        End If
    End Sub

    Private Sub DGVINVOICEALTER_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICEALTER.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnVatItems_Click(sender As Object, e As EventArgs) Handles BtnVatItems.Click
        Dim MyNewFrm As New FrmCopyTaxAllItems
        MyNewFrm.MdiParent = Me.MdiParent
        MyNewFrm.Show()
    End Sub

    Private Sub BtnStopItems_Click(sender As Object, e As EventArgs) Handles BtnStopItems.Click
        Dim MyNewFrm As New FrmStopAllItems
        MyNewFrm.MdiParent = Me.MdiParent
        MyNewFrm.Show()
    End Sub

    Private Sub CmbCategoriesVat_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCategoriesVat.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only on user selections, so setting SelectedValue in code
        ' does not refill the VAT category list.
        Call FillCmbCategoryVat(CmbCategoriesVat.SelectedValue)
    End Sub

    Private Sub TxtItemNameEng_TextChanged(sender As Object, e As EventArgs) Handles TxtItemNameEng.TextChanged
    End Sub

End Class
