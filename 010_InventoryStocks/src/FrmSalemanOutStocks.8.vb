' Drives keyboard navigation, lookups and bulk line entry for the FrmSalemanOutStocks form; nearly
' all state lives in the form's own controls, plus BranchID, FinancialID and SqlConstring. The
' Enter key moves focus between header and item fields in a fixed chain that skips disabled
' controls, and the Ctrl key opens search dialogs whose pick is written back into a combo box.
' Item lines are added in one way: set CmbItemNo, run CmbItemNo_Leave, set unit, warehouse, batch,
' quantity and price, then call BtnAddItem_Click. Both the item search and the file import repeat
' that sequence for every row they receive. BalanceAccount and FillGridUnit refresh summary labels
' from the database and from the invoice grid.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports System.IO

Partial Public Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter sends focus to the unit combo when Clsmain.GetUnitBarcode returns 1 or the item text
    ''' is non-empty, and keeps it on the item field only for empty text. Ctrl opens the item
    ''' search. Because of On Error Resume Next, a failing statement is skipped and the next one
    ''' runs.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                ElseIf CmbItemNo.Text.Trim = "" Then
                    CmbItemNo.Focus()
                Else
                    CmbUnitName.Focus()
                End If

            Case Keys.ControlKey
                If CmbItemNo.Text.Trim <> "" Then

                    Dim FrmSearch As New FrmSearchItemsAll
                    ' GETITEMSNO is called with an empty first argument and the typed text before
                    ' the dialog is shown.
                    FrmSearch.GETITEMSNO("", CmbItemNo.Text)
                    FrmSearch.ShowDialog()
                    ' Each row the search leaves in TbI table "T" becomes a full invoice line. The
                    ' row's unit, warehouse, batch and quantity are set after CmbItemNo_Leave, so
                    ' anything that handler puts in those controls is overwritten by the row's
                    ' values before BtnAddItem_Click runs.
                    If FrmSearch.TbI.Tables("T").Rows.Count > 0 Then
                        For i As Integer = 0 To FrmSearch.TbI.Tables("T").Rows.Count - 1 Step 1

                            CmbItemNo.Text = FrmSearch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmSearch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FrmSearch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                            CmbBatchNo.Text = FrmSearch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            ' Val turns the quantity text into a number; text that does not start
                            ' with a number gives 0.
                            TxtQty.Text = Val(FrmSearch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)


                        Next i
                    Else

                        ' When no rows come back, a single picked item is copied into the fields.
                        ' If ItemSearchNo is blank, nothing was picked and focus returns to the
                        ' item number.
                        If FrmSearch.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = FrmSearch.ItemSearchNo
                            CmbItemName.Text = FrmSearch.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = FrmSearch.WareSearchNo
                            CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                        End If

                    End If


                End If
        End Select


    End Sub

    Private Sub CmbBatchNo_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Once a warehouse is committed, CmbBatchNo is refilled by Clsmain.GetBatchNo for the current
    ''' item text, BranchID and the chosen warehouse.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    ''' <summary>
    ''' While the warehouse combo is disabled, Enter skips it. A batch list with exactly one entry
    ''' is hidden and focus jumps to quantity; otherwise the list is shown and focused. With the
    ''' warehouse enabled, focus goes there, and its Enter handler applies the same batch rule.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    If CmbBatchNo.Items.Count = 1 Then
                        LblBatchNo.Visible = False : CmbBatchNo.Visible = False
                        TxtQty.Focus()
                    Else
                        LblBatchNo.Visible = True : CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    Private Sub BtnNew_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the date picker when it is enabled. Otherwise it goes to the price combo, or
    ''' to the cost center when price is disabled. On Error Resume Next is set separately inside
    ''' each branch.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then

            On Error Resume Next

            Select Case e.KeyCode
                Case Keys.Enter

                    If CmbPrice.Enabled = False Then

                        CmbCostCenter.Focus()
                    Else
                        CmbPrice.Focus()
                    End If
            End Select

        Else

            On Error Resume Next

            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select

        End If
    End Sub

    Private Sub TxtInvoiceNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtInvoiceNo.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves to the cost center, or to the salesman radio button when the cost center is
    ''' disabled.
    ''' </summary>
    Private Sub CmbPrice_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCostCenter.Enabled = False Then
                    RbSalesman.Focus()
                Else
                    CmbCostCenter.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbPrice_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        ' Every index change of the price combo, including changes made in code, reruns PriceType.
        PriceType()
    End Sub

    ''' <summary>
    ''' Enter moves to item entry. Ctrl opens FrmSearchData with code "26"; a returned NOR of "0"
    ''' means nothing was picked, so the current selection is kept.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim frmserch As New FrmSearchData
                frmserch.Frm = "26"
                frmserch.ShowDialog()
                If frmserch.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = frmserch.NOR
                End If


        End Select
    End Sub

    Private Sub RbSalesman_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbSalesman.CheckedChanged
        TypeSalesman()
    End Sub
    ''' <summary>
    ''' Acts only while BtnSave is enabled. Checking the radio enables the salesman combo and locks
    ''' the account combo and its browse button. Unchecking disables the salesman combo and resets
    ''' its value to 0. The account controls are re-enabled only by TypeCostCenter.
    ''' </summary>
    Public Sub TypeSalesman()
        If BtnSave.Enabled = True Then
            If RbSalesman.Checked = True Then

                CmbNameSalesman.Enabled = True
                CmbAccountName.Enabled = False : BtnBrowseAcc.Enabled = False
                CmbNameSalesman.Focus()
            Else
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = 0

            End If

        End If
    End Sub

    Private Sub RbCostCenter_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbCostCenter.CheckedChanged
        TypeCostCenter()
    End Sub
    ''' <summary>
    ''' Mirror of TypeSalesman for the account side, gated on BtnSave the same way. Unchecking
    ''' clears the account value to 0 and disables its browse button.
    ''' </summary>
    Public Sub TypeCostCenter()

        If BtnSave.Enabled = True Then
            If RbCostCenter.Checked = True Then
                CmbAccountName.Enabled = True

                CmbNameSalesman.Enabled = False
                BtnBrowseAcc.Enabled = True
                CmbAccountName.Focus()

            Else

                CmbAccountName.Enabled = False
                BtnBrowseAcc.Enabled = False
                CmbAccountName.SelectedValue = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enter applies the one-entry batch rule: a single batch hides the batch controls and moves to
    ''' quantity. Ctrl toggles the batch label and combo, focusing the combo only when it becomes
    ''' visible.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter

                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False : CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True : CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If

            Case Keys.ControlKey
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False : CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True : CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the salesman radio. Ctrl searches with code "1", the same code BtnBrowse uses
    ''' for cost centers.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                RbSalesman.Focus()
            Case Keys.ControlKey
                Dim frmserch As New FrmSearchData
                frmserch.Frm = "1"
                frmserch.ShowDialog()
                If frmserch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frmserch.NOR
                End If


        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the item number and also runs CmbItemNo_Leave for whatever item text is
    ''' already there. Ctrl searches with code "2", the same code BtnBrowseAcc uses.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus() : CmbItemNo_Leave(sender, e)
            Case Keys.ControlKey
                Dim frmserch As New FrmSearchData
                frmserch.Frm = "2"
                frmserch.ShowDialog()
                If frmserch.NOR <> "0" Then
                    CmbAccountName.SelectedValue = frmserch.NOR
                End If


        End Select
    End Sub

    Private Sub CmbUnitName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbUnitName.SelectedIndexChanged

    End Sub

    Private Sub RbSalesman_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles RbSalesman.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()

        End Select
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Focus returns to the cost center combo whether or not a value was picked.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim frmserch As New FrmSearchData
        frmserch.Frm = "1"
        frmserch.ShowDialog()
        If frmserch.NOR <> "0" Then CmbCostCenter.SelectedValue = frmserch.NOR
        CmbCostCenter.Focus()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub BtnBrowseAcc_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowseAcc.Click
        Dim frmserch As New FrmSearchData
        frmserch.Frm = "2"
        frmserch.ShowDialog()
        If frmserch.NOR <> "0" Then CmbAccountName.SelectedValue = frmserch.NOR
        ' BalanceAccount runs even when the search returned "0", so the label shows the balance of
        ' whatever account is still selected.
        CmbAccountName.Focus() : BalanceAccount()
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbAccountName.SelectedIndexChanged

    End Sub

    Private Sub BtnReput_Click(sender As System.Object, e As System.EventArgs) Handles BtnReput.Click
        NEWRECORD1()
    End Sub

    Private Sub CmbPrice_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbPrice.SelectionChangeCommitted

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub

    Private Sub CmbNameSalesman_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbNameSalesman.SelectionChangeCommitted
        ' Committing a new salesman or account refreshes the balance label through BalanceAccount.
        BalanceAccount()
    End Sub

    Private Sub CmbAccountName_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles CmbAccountName.SelectionChangeCommitted
        BalanceAccount()
    End Sub
    ''' <summary>
    ''' On the salesman path, the AccID is looked up in SalesManInfo by SalesManCode, then Balance
    ''' is read from ViewChartOfAccount for that account, BranchID and FinancialID. Otherwise the
    ''' selected account is used directly. The value goes through Val and Clsmain.GetDis. Nothing is
    ''' returned, and any exception leaves the label as it was.
    ''' </summary>
    Public Function BalanceAccount()
        Try
            Dim AccNo As String = ""
            If RbSalesman.Checked = True Then
                AccNo = Clsmain.GetEnter4("SalesManInfo", "AccID", "SalesManCode", CmbNameSalesman.SelectedValue)
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccNo, "BranchID", BranchID, "FinancialID", FinancialID)))
            Else
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", CmbAccountName.SelectedValue, "BranchID", BranchID, "FinancialID", FinancialID)))

            End If

            ' Clsmain.GetBalanceAcc with AccNo and PermissionStringAcc decides the label colour:
            ' True gives white text, anything else navy.
            If Clsmain.GetBalanceAcc(AccNo, PermissionStringAcc) = True Then
                LblCustomerBalance.ForeColor = Color.White
            Else
                LblCustomerBalance.ForeColor = Color.Navy
            End If


        Catch ex As Exception

        End Try
    End Function
    Private Sub CmbWarehoseName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbWarehoseName.SelectedIndexChanged

    End Sub

    Private Sub CmbBatchNo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBatchNo.SelectedIndexChanged

    End Sub

    Private Sub BtnBrowseGaid_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' FrmDeviceInventory returns objRe: index 0 is a file path, index 1 a warehouse value, and
    ''' index 2 the field separator. An empty path means nothing is imported.
    ''' </summary>
    Private Sub BtnInventoryDevice_Click(sender As System.Object, e As System.EventArgs) Handles BtnInventoryDevice.Click
        Dim Read As String

        Dim Frm As New FrmDeviceInventory
        Frm.ShowDialog()
        If Frm.objRe(0) <> "" Then
            Dim strAry() As String
            ' The file is read one line at a time until ReadLine returns Nothing at end of file.
            Dim FileNo As System.IO.StreamReader = File.OpenText(Frm.objRe(0))
            Dim coun As Integer = 1

            Do
                Read = FileNo.ReadLine()

                ' The Try wraps each line so a bad line is skipped and reading continues with the
                ' next one.
                Try

                    If IsNothing(Read) = False Then
                        ' Converting the separator string to Char uses only its first character.
                        strAry = Read.Split(New [Char]() {"" & Frm.objRe(2) & ""})
                        ' A line with a single field is written to TxtNote, so each such line
                        ' replaces the previous note. Other lines use field 0 as the item number,
                        ' field 1 as the quantity and an optional field 2 as the price.
                        If strAry.Length = 1 Then
                            TxtNote.Text = strAry(0)
                        Else
                            CmbItemNo.Text = strAry(0)
                            CmbItemNo_Leave(sender, e)
                            CmbWarehoseName.SelectedValue = Frm.objRe(1)
                            ' Quantity is rounded to 3 decimals, so "2.34567" becomes 2.346. A
                            ' price in a third field is rounded to 4 decimals. A line with two
                            ' fields leaves TxtPrice unchanged.
                            TxtQty.Text = Math.Round(Val(strAry(1)), 3)
                            If strAry.Length = 3 Then
                                TxtPrice.Text = Math.Round(Val(strAry(2)), 4)
                            End If
                            BtnAddItem_Click(sender, e)
                        End If


                    End If

                Catch ex As Exception
                End Try


            Loop Until Read Is Nothing
        End If
    End Sub



    ''' <summary>
    ''' Adds Val of Quantity over every grid row whose UnitID equals ID and returns 0 when no row
    ''' matches. For example, two rows with unit "5" and quantities 2 and 3 give 5. The return type
    ''' is untyped, and an exception ends the loop with the total gathered so far.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)
        Try

            SumUnit = 0
            Dim CountRows = Me.DGVINVOICE.Rows
            Dim DGVW As DataGridViewRow

            For Each DGVW In CountRows
                If DGVW.Cells("UnitID").Value = ID Then

                    SumUnit = Val(DGVW.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    Private Sub FillGridUnit()
        Try
            Dim dtb As New DataTable
            Dim dta As SqlClient.SqlDataAdapter
            Dim cbm As SqlClient.SqlCommandBuilder
            Dim LblTxtUnit As String = ""
            Dim SumUnitR As String = ""
            ' Loads the unit codes and names from MainData where MFrmValue is 1.
            dta = New SqlClient.SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            cbm = New SqlClient.SqlCommandBuilder(dta)
            dtb.Clear()
            dta.Fill(dtb)

            ' Each unit with a positive grid total becomes "total name". Later units are placed
            ' above earlier ones, so the label lists units in reverse query order. For example, A
            ' with 2 and then B with 3 gives "3 B" on the first line and "2 A" below it.
            For i As Integer = 0 To dtb.Rows.Count - 1 Step 1
                SumUnitR = SumUnit(dtb.Rows(i)("MDCode").ToString)

                If Val(SumUnitR) > 0 Then
                    If LblTxtUnit = "" Then
                        LblTxtUnit = SumUnitR & " " & dtb.Rows(i)("MName").ToString

                    Else
                        LblTxtUnit = SumUnitR & " " & dtb.Rows(i)("MName").ToString & vbNewLine & LblTxtUnit

                    End If
                End If
            Next

            ' The label becomes empty when no unit has a positive quantity in the grid.
            LblQtyUnit.Text = LblTxtUnit

        Catch ex As Exception

        End Try
    End Sub
End Class
