' Sets up a stock-issue form for sales representatives and decides which invoice it shows first.
' Load fills the lookup combos in the current interface language, mirrors the layout for English
' and reads display settings. Shown then picks one path: a document number handed over by
' GetTypeAddj, a purchase number handed over by GetOrderID, a date range held in DtFrom/DtTo, or
' else the last invoice. Navigation changes the selection in LisNo and calls GetInvoiceShow, which
' reloads the invoice, updates the counter and button states through RecordCount, and applies
' ArchiveFiles. PriceType sets a masking character on the price boxes, and the grid's
' CellFormatting handler reads it to hide price columns.
Imports BasicData
Imports Accounting
Imports System.Data.SqlClient
Imports PointOfSales
Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    Private Sub FrmSalemanIncomingStocks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo

        ' Only the "ar-Sa" and "en-Us" values load units and warehouses; any other language value
        ' leaves both combos unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            'تحميل الوحدات
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)

            ' Only the English layout is mirrored, because the designer layout is right-to-left.
            flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        FillComboBoxes()

        ' Index 0 is the first price list, and the Shown handler may change it afterwards.
        CmbPrice.SelectedIndex = 0   'price1


        ' This runs last because it formats the Price and NetDetails grid columns, and the grid
        ' must already exist.
        GetSetting()

    End Sub

    ''' <summary>
    ''' Reads only the first row of SettingSystem into shared settings, then builds the numeric
    ''' format for the grid's price columns. Any exception is swallowed, so the grid keeps its
    ''' default formats.
    ''' </summary>
    Public Sub GetSetting()

        Try
            Dim CONNEC As New SqlConnection
            CONNEC.ConnectionString = SqlConstring
            Dim CMD As New SqlCommand
            CMD.Connection = CONNEC
            CONNEC.Open()
            CMD.CommandText = "SELECT * FROM  SettingSystem"
            Dim dr2 As SqlDataReader = CMD.ExecuteReader()
            If dr2.Read Then
                CalnderID = dr2.Item("TypeCalendarNo")
                PostDayNo = Val(dr2("DayNoEditInvoice").ToString)
                ChangeUserNo = dr2.Item("ChangeUserDoc")
                SelectCostCenterID = dr2.Item("ChCostCenter")

                Price3 = dr2.Item("PriceDeci")
                ' The decimal count is the length of PriceDeci minus two. For example, a stored
                ' "0.000" has length 5, which gives 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            CMD.Dispose()
            dr2.Close()
            CONNEC.Close()

            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Stores the purchase number in PurchNo so that the Shown handler takes its purchase branch.
    ''' It must be called before the form is shown.
    ''' </summary>
    Function GetOrderID(IDR As String)
        PurchNo = IDR

    End Function

    Sub FillComboBoxes()

        Dim strsql As String
        Dim Ds As New DataSet
        '================================
        ' تحميل مراكز التكاليف
        '================================
        strsql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        ' The same DataSet is reused for all three fills.
        Clsmain.filldataset(CmbCostCenter, Ds, strsql, "2")
        CmbCostCenter.SelectedValue = 0

        '===================================
        ' تحميل اسماء مندوب المبيعات
        '===================================
        strsql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where HisWarhouse=1 and BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Ds, strsql, "4")
        CmbNameSalesman.SelectedValue = 0

        '===================================
        ' تحميل اسماء الحسابات
        '===================================

        strsql = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1 and AccID in (select AccID from AccountBalance  where BranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbAccountName, Ds, strsql, "4")
        CmbAccountName.SelectedValue = 0


    End Sub
    ''' <summary>
    ''' Mirrors each control inside the form's top-level panels horizontally. The new left edge is
    ''' the panel width minus the control's right edge: in a 500-wide panel, a control at left 20
    ''' with width 100 moves to left 380. Nested panels are not visited.
    ''' </summary>
    Sub flipflop()
        For Each oDataentry As Control In Me.Controls
            Dim UserControlName As Control = oDataentry
            UserControlName = Nothing
            If TypeOf oDataentry Is Panel Then
                For Each itm As Control In oDataentry.Controls
                    With itm
                        .Location = New Point(Val(oDataentry.Width - (itm.Left + itm.Width)), itm.Top)
                    End With
                Next

            End If
        Next

    End Sub
    ''' <summary>
    ''' While Save is enabled, closing the form asks for confirmation, and any answer other than Yes
    ''' cancels the close.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then
                Return
            Else
                e.Cancel = True
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Price lists 1 and 2 are masked with '*' unless the user holds permission 344. Any other list
    ''' clears the mask.
    ''' </summary>
    Sub PriceType()

        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then

            If ClsPer.HasPermission(PermissionString, 344) Then
            Else
                TxtPrice.PasswordChar = "*"
                TxtTotal.PasswordChar = "*"
                TxtNetItems.PasswordChar = "*"
            End If
        Else
            TxtPrice.PasswordChar = ""
            TxtTotal.PasswordChar = ""
            TxtNetItems.PasswordChar = ""
        End If
    End Sub

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' TxtPrice's mask stands for the masking state of the whole form, so grid prices are
            ' hidden together with the text boxes.
            If TxtPrice.PasswordChar = "*" Then
                If Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or Me.DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If e.Value IsNot Nothing Then
                        ' Replaces the value with as many asterisks as it has characters, so the
                        ' width is kept and the digits are hidden.
                        e.Value = New String("*", e.Value.ToString.Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmSalemanIncomingStocks_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string has to be loaded before the invoice list is filled, because that
        ' fill receives it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()

        ' آخر فاتورة فى الشاشة
        '======================================================
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "4", LisNo, DocNoR, PermissionString)
        '--------------------------------------------
        '  فاتورة معينة فى الشاشة
        '-------------------------------------------
        If DocNoR.ToString <> "" Then
            ' Setting the text selects the matching list entry. If no entry matches, the text
            ' check or the empty ID falls through to the message and the last record.
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
            '---------------------------------------------
            ' عرض فاتورة مبيعات من شاشىة المبيعات
            '---------------------------------------------
        ElseIf (PurchNo.ToString <> "") Then
            BTNLASTRECORD()
            NEWRECORD()
            FillPurchase()


            '-------------------------------------------
            'عرض فاتورة الصرف للمندوب المبيعات
            '-------------------------------------------
        ElseIf (DtFrom.ToString <> "") Then
            BTNLASTRECORD()
            NEWRECORD()

            ' A date-range issue uses price list 2 and a cost centre, and locks the price, date
            ' and salesman choices.
            CmbPrice.SelectedIndex = 2
            RbCostCenter.Checked = True
            TxtNote.Text = "صرف الاصناف الخامة والمجمعة من تاريخ : " & DtFrom & " إلى تاريخ : " & DtTo
            DTInvoice.Text = DtFrom
            TxtDtTo.Text = DtTo
            TxtType.Text = TypID
            CmbPrice.Enabled = False
            DTInvoice.Enabled = False
            RbSalesman.Enabled = False

            ' Takes the account of the matching earlier invoice. If the value matches no item, the
            ' combo is reset to 0.
            CmbAccountName.SelectedValue = Clsmain.GetEnter8("AllInvoices", "AccID", "FrmValue", "4", "BranchID", BranchID, "TypeReturn", "1")
            If CmbAccountName.Text = "" Then
                CmbAccountName.SelectedValue = 0
            End If

            FillCollectingItems()

        Else
            BTNLASTRECORD()
        End If
        ' Both hand-over values are cleared so that the next showing falls back to the default
        ' path. DtFrom is not cleared here.
        DocNoR = ""
        PurchNo = ""
    End Sub
    ''' <summary>
    ''' Loads the invoice selected in LisNo, then refreshes navigation and applies the archive lock.
    ''' Any failure is swallowed.
    ''' </summary>
    Sub GetInvoiceShow()

        Try
            TxtID.Text = LisNo.SelectedValue

            LoadDispayInvoices()

            RecordCount()

            ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' RecordCount disables Previous and Next at the ends of the list, which keeps these index
    ''' steps inside the list.
    ''' </summary>
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub

    ''' <summary>
    ''' Shows "current of total" and enables the buttons for each direction. For example, with 5
    ''' items and index 0 it shows 1 of 5, turns off First and Previous, and turns on Next and Last.
    ''' With an empty list it also clears the form.
    ''' </summary>
    Private Sub RecordCount()
        Dim Count As Integer
        Dim CurrentIndex As Integer
        Dim EnableP As Boolean = False
        Dim EnableN As Boolean = False
        Try

            Count = LisNo.Items.Count
            CurrentIndex = LisNo.SelectedIndex + 1

            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurrentIndex.ToString & Clsmain.GetMsg("ToN") & Count.ToString

            If LisNo.SelectedIndex > 0 Then EnableP = True
            If LisNo.SelectedIndex < (LisNo.Items.Count - 1) Then EnableN = True

            BtnFirst.Enabled = EnableP
            BtnPrevious.Enabled = EnableP
            BtnNext.Enabled = EnableN
            BtnLast.Enabled = EnableN
            If Count = 0 Then
                CLEARDATA()
            End If
        Catch EX As Exception

        End Try

    End Sub

    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click

        BTNFIRSTRECORD()

    End Sub

    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False

        BtnPrevious.Enabled = False

        BtnFirst.Enabled = False

    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True

        BtnPrevious.Enabled = True

        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' When FYear is set, every editing button is turned off, so the invoice on screen becomes
    ''' read-only.
    ''' </summary>
    Sub ArchiveFiles()

        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Stores the adjustment type and the document number for the Shown handler's document branch.
    ''' </summary>
    Function GetTypeAddj(Addj As String, DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function

    ''' <summary>
    ''' Each button follows its own permission number. Without permission 337 the profit label is
    ''' masked.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 151)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 152)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 153)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 154)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 58)

        If Not ClsPer.HasPermission(PermissionString, 337) Then
            LblProfit.Text = "****"
        End If
    End Sub
End Class
