' Receives stock transfers sent to the current branch from another branch or warehouse. On load,
' the form fills its lookup lists in the current language, reads system settings that fix the
' price decimals, and prepares item autocomplete. When it is shown, it reads the user's permission
' strings, fills the document list, and opens either a requested document or the last record.
' Shared module fields (BranchID, FinancialID, PermissionString, DocNoR) carry context between
' these steps. A transfer is looked up as a FrmValue 5 invoice, and receipts are FrmValue 6
' invoices that point back to it.
Imports Classes
Imports BasicData
Imports System.Data.SqlClient
Imports System.Data
Imports Inventory_Stocks.common
Imports System.Drawing

Partial Public Class FrmReceivesBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each list is filled from the Arabic or English name column. English also mirrors the panel
    ''' layout. If currentLanguage matches neither value, none of these lists is filled. GetSetting
    ''' runs before the grid is used because it sets the price column formats.
    ''' </summary>
    Private Sub FrmReceivesBranches_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        Call BGCOLOR()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            ' The source branch list is filtered by BWType 0, and both warehouse lists by BWType
            ' 1. The destination warehouse list shows only warehouses linked to the current
            ' BranchID.
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbBranchFrom)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWarehouseFrom)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbBranchFrom)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWarehouseFrom)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            flipflop()
        End If
        Call GetSetting()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        Call FillComboBoxes()
        CmbUpdatePrice.SelectedIndex = 0
        CmbPrice.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Once the grid holds any row, the source branch and warehouse are locked, so the source
    ''' cannot change under lines already entered. Clearing the grid unlocks them.
    ''' </summary>
    Sub BranchWarehouseEnbled()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                CmbBranchFrom.Enabled = False
                CmbWarehouseFrom.Enabled = False
            Else
                CmbBranchFrom.Enabled = True
                CmbWarehouseFrom.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Sub FillComboBoxes()
        Dim sql As String
        Dim ds As New DataSet

        ' Lists only cost centers of this branch whose MDCode is not used as another entry's
        ' PerNo. An entry that other entries reference is therefore left out. BranchID is
        ' concatenated directly into the SQL text.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, sql, "2")
        CmbCostCenter.SelectedValue = 0

        sql = "SELECT CaNo,CaNameArb,CaNameEng FROM CarrierGood Where CaFrmValue=1"
        Clsmain.filldataset(CmbCarrirGoods, ds, sql, "2")
        CmbCarrirGoods.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Only the first SettingSystem row is read. If there is no row, the shared settings keep their
    ''' previous values.
    ''' </summary>
    Sub GetSetting()

        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cn.Open()
        cmd.CommandText = "SELECT * FROM  SettingSystem"
        Dim dr As SqlDataReader = cmd.ExecuteReader
        If dr.Read = True Then
            CalnderID = Val(dr("TypeCalendarNo"))
            UpdatePr = dr("UpdatePirce")
            PostDayNo = Val(dr("DayNoEditInvoice").ToString)
            ChangeUserNo = dr("ChangeUserDoc")
            SelectCostCenterID = dr("ChCostCenter")
            Price3 = dr("PriceDeci")
            ' The decimal count comes from the length of the PriceDeci text minus two. For
            ' example, "0.000" has length 5, which gives 3 and the grid format "N3".
            Price3D = Val(Len(Price3)) - 2
        End If
        ' The reader and connection are closed only when no exception occurs earlier. There is no
        ' Try block here.
        cmd.Dispose()
        dr.Close()
        cn.Close()

        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub

    Sub BGCOLOR()
        Try
            Dim convertfrom As New ColorConverter
            Me.BackColor = convertfrom.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "8"))
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors every control inside each top-level Panel horizontally to give a right-to-left
    ''' layout. The new Left is the panel width minus the control's right edge. For example, width
    ''' 500 with Left 20 and Width 100 gives Left 380. Controls outside panels are not moved.
    ''' </summary>
    Sub flipflop()
        For Each c As Control In Controls
            Dim c1 As Control = c
            c1 = Nothing
            If TypeOf c Is Panel Then
                For Each c2 As Control In c.Controls
                    With c2
                        .Location = New Point(Val(c.Width - (c2.Left + c2.Width)), c2.Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' The prompt appears only while Save is enabled. Any answer other than Yes cancels the close,
    ''' so work in progress is not lost silently.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim msg As String
            msg = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"),
            MessageBoxButtons.YesNo, MessageBoxIcon.Question,
            MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If msg = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' DocNoR may already have been set through GetTypeAddj before the form opens. If the list
    ''' cannot select that document, or it has no value, a message is shown and the last record
    ''' loads instead. DocNoR is cleared at the end so a later showing does not reopen the same
    ''' document.
    ''' </summary>
    Private Sub FrmReceivesBranches_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", ModInventory.BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", ModInventory.BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", ModInventory.BranchID, "FrmValue", "6", LisNo, DocNoR, PermissionString)
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = (LisNo.SelectedValue)
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                Call GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        DocNoR = ""
    End Sub

    ''' <summary>
    ''' Any exception from loading, counting or archive checks is swallowed, so a failed load leaves
    ''' the form partly filled without any message.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = (LisNo.SelectedValue)
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When the shared FYear flag is set, all editing buttons are disabled, so the shown document
    ''' is view-only.
    ''' </summary>
    Sub ArchiveFiles()
        If ModInventory.FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each button follows a numeric permission code checked in the user's permission string.
    ''' Without code 337 the profit label is masked. Without code 782, printing is disabled once the
    ''' document has been printed at least once, that is, when the copy count is above zero.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(ModInventory.PermissionString, 163)
        BtnEdit.Enabled = ClsPer.HasPermission(ModInventory.PermissionString, 164)
        BtnDelete.Enabled = ClsPer.HasPermission(ModInventory.PermissionString, 165)
        BtnPrint.Enabled = ClsPer.HasPermission(ModInventory.PermissionString, 166)
        BtnFind.Enabled = ClsPer.HasPermission(ModInventory.PermissionString, 60)
        If ClsPer.HasPermission(ModInventory.PermissionString, 337) = False Then
            LblProfit.Text = "****"
        End If
        If ClsPer.HasPermission(ModInventory.PermissionString, 782) = False Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the adjustment type and the document number in shared fields for the Shown handler to
    ''' use. The function returns no value.
    ''' </summary>
    Function GetTypeAddj(Addj As String, DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Price types at index 1 or 2 mask the price, total and net boxes unless the user holds
    ''' permission 344. Any other index always unmasks them.
    ''' </summary>
    Sub PriceType()
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If ClsPer.HasPermission(ModInventory.PermissionString, 344) = True Then

            Else
                Me.TxtPrice.PasswordChar = "*"
                Me.TxtTotal.PasswordChar = "*"
                Me.TxtNetItems.PasswordChar = "*"
            End If
        Else
            Me.TxtPrice.PasswordChar = ""
            Me.TxtTotal.PasswordChar = ""
            Me.TxtNetItems.PasswordChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Finds the source transfer: a FrmValue 5 invoice with the entered number that the selected
    ''' branch sent to this branch (QutationID equals BranchID). When WarehousePosID is not "0", it
    ''' is also filtered by PayType.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Try
            Dim Filte As String = ""
            If WarehousePosID <> "0" Then
                Filte = " And PayType=" & WarehousePosID & ""
            End If
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceID=@TransferNo And FinancialID=" & FinancialID & " And QutationID=" & BranchID & " And BranchID=" & CmbBranchFrom.SelectedValue & " and FrmValue=5" & Filte & ""
            cmd.Parameters.AddWithValue("@TransferNo", TxtTransferNo.Text)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read = True Then
                TxtNote.Text = dr("Note").ToString
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(dr("NetInv").ToString), 2))
                CmbPrice.SelectedIndex = dr("PriceID").ToString
                CmbCarrirGoods.SelectedValue = dr("CarrierGoodID").ToString
                CmbBranchFrom.SelectedValue = dr("BranchID").ToString
                ' The header row has no warehouse, so the source warehouse is read from the detail
                ' view of the same transfer.
                CmbWarehouseFrom.SelectedValue = Clsmain.GetEnter10("ViewAllInvoice_InvoiceDetails", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, "FinancialID", FinancialID, "FrmValue", 5, "InvoiceID", TxtTransferNo.Text)
                Call FillGridAdjuReturn(dr("InvoiceCode").ToString)

            Else
                ' If no transfer is found, the user is asked whether to continue. Answering No
                ' also clears the entered number. Either way, the line table, note and total are
                ' cleared.
                Dim msg As String
                msg = MessageBox.Show(Clsmain.GetMsg("TransferNoN") & CmbBranchFrom.Text & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"),
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If msg = vbYes Then
                Else
                    TxtTransferNo.Text = ""
                End If
                TbD.Clear()
                TxtNote.Text = ""
                TxtTotal.Text = ""
            End If
            ' Runs after both branches so the source lock matches whatever the grid now holds.
            Call BranchWarehouseEnbled()
            dr.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when another FrmValue 6 receipt in this branch and financial year already
    ''' references the same transfer through ReturnInvoiceID. The current invoice number is
    ''' excluded, so editing a saved receipt does not match itself. Because the result is set to
    ''' True first, a database exception still returns True.
    ''' </summary>
    Function ReceiveTransfer() As Boolean
        Try
            ReceiveTransfer = True
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select InvoiceID from AllInvoices where ReturnInvoiceID=@TransferNo And FinancialID=" & FinancialID & " And QutationID=" & CmbBranchFrom.SelectedValue & " And BranchID=" & BranchID & " and  FrmValue=6 and InvoiceID<>@InvoiceNo"
            cmd.Parameters.AddWithValue("@TransferNo", TxtTransferNo.Text)
            cmd.Parameters.AddWithValue("@InvoiceNo", TxtInvoiceNo.Text)
            Dim dr1 As SqlDataReader = cmd.ExecuteReader
            If dr1.Read = True Then
                MessageBox.Show(Clsmain.GetMsg("TransferFoundNoN") & dr1("InvoiceID").ToString, Clsmain.GetMsg("HeaderRepN"))
                ReceiveTransfer = False
                TxtTransferNo.Text = ""
                TxtTransferNo.Focus()
                TbD.Clear()
            Else

            End If
            dr1.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function
End Class
