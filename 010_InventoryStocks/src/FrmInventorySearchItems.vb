' Collects inventory-report filters in a modal dialog and hands them back to the caller as SQL
' condition text, without running the item query itself. On load it sets default combo choices,
' fills the lookup combos, and lists the current branch's and financial period's FrmValue 7
' invoices in a grid whose tick column lets the user exclude items already on those invoices. Show
' or F7 builds two fragments: CmdR holds item conditions that each start with And, and CmdR1
' starts with the branch test and adds warehouse and opening-quantity tests. TypQty and TypOr
' carry the raw current-quantity and sort choices. The caller reads these public fields after the
' form closes, and Exit empties both strings.
Imports System.Data.SqlClient
Public Class FrmInventorySearchItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Item-level WHERE text, each clause prefixed with And so the caller can append it directly;
    ''' it stays empty when Exit is pressed.
    ''' </summary>
    Public CmdR As String = ""
    ''' <summary>
    ''' Quantity-level WHERE text; after a search it always begins with the branch test, so it is
    ''' never empty then.
    ''' </summary>
    Public CmdR1 As String = ""
    ''' <summary>
    ''' Raw SelectedIndex of CmbOrder at search time; the caller decides what each index means.
    ''' </summary>
    Public TypOr As Integer = 0
    ''' <summary>
    ''' Raw SelectedIndex of CmbCurrentQty at search time, passed on uninterpreted.
    ''' </summary>
    Public TypQty As Integer = 0
    ''' <summary>
    ''' Form-wide dataset that backs the invoice grid and is reused by each refresh.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Defaults are order at index 1 and every other choice at index 0, which CmdSerachItems treats
    ''' as no filter for type, status and opening quantity.
    ''' </summary>
    Private Sub FrmInventorySearchItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbCurrentQty.SelectedIndex = 0
        CmbOpenQty.SelectedIndex = 0
        FillComboBoxes()
        FillGridSearch()
    End Sub
    Private Sub FillGridSearch()
        ' Any failure is swallowed, leaving the grid empty or as it was.
        Try

            ' Lists only invoices of the current BranchID and FinancialID with FrmValue 7, the
            ' same FrmValue the exclusion subquery in CmdSerachItems uses, sorted by InvoiceID.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvoiceID,DateGr from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " And FrmValue=7 Order By InvoiceID", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first keeps a repeated fill from appending duplicate rows to the existing
            ' table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a comma list of InvoiceID values from ticked ChIn rows; for example, rows with IDs 12
    ''' and 15 ticked give "12,15". With nothing ticked it returns an empty string, which
    ''' CmdSerachItems treats as no exclusion.
    ''' </summary>
    Function CHECKANYCOULMES() As String
        Dim STR As String = ""
        For Each ROW As DataGridViewRow In DGVINVOICE.Rows
            If ROW.Cells("ChIn").Value = True Then
                ' The first ID goes in without a leading comma, so the list drops straight into an
                ' IN (...) clause.
                If STR = "" Then
                    STR = CStr(ROW.Cells("InvoiceID").Value)
                Else
                    STR = STR & "," & ROW.Cells("InvoiceID").Value
                End If

            End If
        Next
        Return STR
    End Function
    ''' <summary>
    ''' Ctrl opens the shared lookup with code 4 and copies its NOR back as the start item number,
    ''' while Enter moves to the end item number. On Error Resume Next lets a failed lookup pass
    ''' silently.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemFromNo.Text = FrmSearchData.NOR
            Case Keys.Enter
                CmbItemToNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Same lookup code 4, but this box takes the returned NAMER rather than NOR; Enter moves on to
    ''' the group combo.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemName.Text = FrmSearchData.NAMER
            Case Keys.Enter
                CmbGroups.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Fills each lookup combo through filldataset, then sets SelectedValue to 0, the value
    ''' CmdSerachItems reads as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, BranchID)
        Dim Tb1 As New DataSet
        ' MainData rows are told apart by MFrmValue: 2 here for groups, 6 for companies, 17 for
        ' classes and 15 for models.
        Dim Sql1 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb1, Sql1, "1")
        CmbGroups.SelectedValue = 0

        Dim Tb2 As New DataSet
        Dim Sql2 = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, Tb2, Sql2, "1")
        CmbWarehouse.SelectedValue = 0

        ' When WarehousePosID is not "0", the warehouse is preselected and locked, so the search
        ' carries that warehouse test in CmdR1 and the user cannot change it.
        If WarehousePosID <> "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False

        End If
        Dim Tb6 As New DataSet
        Dim Sql6 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb6, Sql6, "1")
        CmbCompany.SelectedValue = 0

        Dim Tb7 As New DataSet
        Dim Sql7 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb1, Sql7, "1")
        CmbClass.SelectedValue = 0

        Dim Tb8 As New DataSet
        Dim Sql8 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Tb1, Sql8, "1")
        CmbModelName.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Turns every filter into SQL text without running it. Item tests go to CmdR and quantity
    ''' tests go to CmdR1, then the dialog closes so the caller can build its own query.
    ''' </summary>
    Private Sub CmdSerachItems()
        Dim str As String = ""
        ' The branch test always opens CmdR1, so every later clause added here starts with And.
        Dim strch As String = "BranchID = " & BranchID & "  "
        Dim StrGroup As String
        If CmbGroups.SelectedValue = "0" Then
        Else
            StrGroup = ""
            ' LoadTreeGroup with kind 2 returns the text placed inside IN (...), so MDCodeGroup is
            ' matched against that whole list rather than a single code.
            StrGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, StrGroup, 2)
            str = str + " And MDCodeGroup  in (" & StrGroup & ") "
        End If
        If CmbCompany.SelectedValue = "0" Then
        Else
            StrGroup = ""
            StrGroup = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, StrGroup, 6)
            str = str + " And MDCodeGroup1  in (" & StrGroup & ") "
        End If

        ' With both item numbers filled, the filter is a BETWEEN range; with only one filled, it
        ' is an exact match on that number. Quotes are doubled so a typed apostrophe stays inside
        ' the N'' literal; for example, From A01 and To A20 yield ItemID Between N'A01' and
        ' N'A20'.
        If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
            str = str + " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
        ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
            str = str + " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
        ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
            str = str + " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
        End If

        If CmbItemName.Text.Trim <> "" Then
            ' Name text is matched as a substring against both name columns at once, so either
            ' language's name can hit.
            str = str + "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
        End If

        If CmbClass.SelectedValue = 0 Then
        Else
            str = str + "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
        End If

        If CmbModelName.SelectedValue = 0 Then
        Else
            str = str + "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
        End If

        ' Status index 1 keeps StatsItems 0, index 2 keeps StatsItems 1, and index 0 adds nothing.
        If CmbStats.SelectedIndex = 1 Then
            str = str + "  And StatsItems = 0"
        ElseIf CmbStats.SelectedIndex = 2 Then
            str = str + "  And StatsItems = 1"
        End If

        If CmbType.SelectedIndex = 0 Then
        Else
            ' The type index is shifted down by one because index 0 means all; for example, index
            ' 2 gives TypeItems=1.
            str = str + "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
        End If
        If CmbWarehouse.SelectedValue = 0 Then
        Else
            ' Warehouse and opening quantity go into CmdR1, not CmdR, since they test quantity
            ' rows rather than items.
            strch = strch + "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
        End If

        ' Opening quantity index 1 means zero, 2 positive, 3 negative and 4 non-zero, while 0 adds
        ' no test.
        If CmbOpenQty.SelectedIndex = 1 Then
            strch = strch + " And QuantityIn =0"
        ElseIf CmbOpenQty.SelectedIndex = 2 Then
            strch = strch + " And QuantityIn >0"
        ElseIf CmbOpenQty.SelectedIndex = 3 Then
            strch = strch + " And QuantityIn <0"
        ElseIf CmbOpenQty.SelectedIndex = 4 Then
            strch = strch + " And QuantityIn <>0"
        End If

        ' Ticked invoices exclude the items already on them, matched per batch. The subquery
        ' refers to Quantity.BatchNo, so CmdR only works where the caller's query exposes a
        ' Quantity table. CHECKANYCOULMES is called twice, and both calls give the same list
        ' because the grid does not change between them.
        If CHECKANYCOULMES() <> "" Then
            str = str + "  and ItemID not in " &
           "(select ItemID from AllInvoicesDetails where BatchNo=Quantity.BatchNo and " &
           "InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FrmValue=7 and InvoiceID in (" & CHECKANYCOULMES() & ")))"

        End If

        CmdR = str
        CmdR1 = strch
        ' Quantity and sort choices are returned as raw indexes for the caller to interpret.
        TypQty = CmbCurrentQty.SelectedIndex
        TypOr = CmbOrder.SelectedIndex
        ' Closing ends the dialog; the results are read from the public fields afterwards.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Emptying both strings tells the caller that no search was requested.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        CmdR = ""
        CmdR1 = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 runs the search only while BtnShow is enabled, matching the button. Escape closes without
    ''' touching CmdR or CmdR1, so they keep whatever values they held before.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                CmdSerachItems()

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        CmdSerachItems()
    End Sub

    ''' <summary>
    ''' Clicking this label ticks every invoice row, so all listed invoices are excluded on the next
    ''' search.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        SelectALLTrue()
    End Sub
    Private Sub SelectALLTrue()

        For Each ROW As DataGridViewRow In DGVINVOICE.Rows
            ROW.Cells("ChIn").Value = True
        Next

    End Sub

    ''' <summary>
    ''' Enter moves on to the class combo. Ctrl opens lookup code 10 and applies its NOR only when
    ''' it is not "0", so cancelling the lookup keeps the current group.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbClass.Focus()
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "10"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lookup code 11 for classes, with the same "0" guard; Enter continues to the model combo.
    ''' </summary>
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbModelName.Focus()
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "11"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbClass.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbClass.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lookup code 12 for models, with the same "0" guard; Enter continues to the type combo.
    ''' </summary>
    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "12"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbModelName.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbModelName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbModelName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Type has no lookup; Enter jumps to the company combo, continuing the keyboard path.
    ''' </summary>
    Private Sub CmbType_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCompany.Focus()

        End Select
    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lookup code 13 for companies, with the same "0" guard; Enter continues to the warehouse
    ''' combo.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbWarehouse.Focus()
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "13"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Lookup code 14 for warehouses, with the same "0" guard; Enter continues to the status combo.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbStats.Focus()
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "14"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbWarehouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehouse.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Status, current quantity, opening quantity and order are stepped through in that order
    ''' before focus reaches BtnShow.
    ''' </summary>
    Private Sub CmbStats_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbStats.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCurrentQty.Focus()


        End Select
    End Sub

    Private Sub CmbStats_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStats.SelectedIndexChanged

    End Sub

    Private Sub CmbOpenQty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbOpenQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbOrder.Focus()


        End Select
    End Sub

    Private Sub CmbOpenQty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOpenQty.SelectedIndexChanged

    End Sub

    Private Sub CmbCurrentQty_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCurrentQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbOpenQty.Focus()


        End Select
    End Sub

    Private Sub CmbCurrentQty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCurrentQty.SelectedIndexChanged

    End Sub

    Private Sub CmbOrder_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbOrder.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnShow.Focus()


        End Select
    End Sub

    Private Sub CmbOrder_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbOrder.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lookup code 4 again, this time filling the end item number; Enter goes to the name box.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New BasicData.FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemToNo.Text = FrmSearchData.NOR
            Case Keys.Enter
                CmbItemName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Both item number boxes switch the keyboard to English on focus, and any failure doing so is
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception


        End Try


    End Sub

    ''' <summary>
    ''' The name box follows the UI language; any currentLanguage value other than these two leaves
    ''' the keyboard as it is.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
End Class
