' Edits which ledger account the company uses for each of its fixed posting roles. Four grids are
' involved: sales roles, HR roles, other roles and a list of purchase-expense accounts. Data flows
' from the MainAccCompany, MainAccCompanyHR and MainAccPurExp tables into the grids, and FillData*
' then copies each ID into its combo column. Edits are made through FrmTreeAccount. UPDATERECORD
' writes the values back, and SAVERECORDEXP then rewrites the expense list. BTNENABLEDTRUE and
' BtnEnableFalse switch between view and edit mode. The cell-click pickers and the keyboard
' shortcuts act only when the matching buttons are enabled.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmMainAccount
  ''' <summary>
  ''' Shared helper object; this form uses it for message text, for the expense duplicate check and
  ''' for the call made after a successful save.
  ''' </summary>
  Dim Clsmain As New ClsClasses
    Private Sub FrmMainAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' For "ar-Sa" the layout stays as designed, and for "en-Us" it is mirrored. The account list
    ' is bound before the grids are loaded in Shown, so the combo columns already have a data
    ' source when IDs are copied into them.
    If currentLanguage = "ar-Sa" Then
    ElseIf currentLanguage = "en-Us" Then
      flipflop()
    End If
    FillAccountName()
    Call BTNENABLEDTRUE()
  End Sub
  ''' <summary>
  ''' Mirrors the horizontal position of every control inside each TabPage that is a child of a
  ''' top-level control. The new left edge is tabpage.Width - (Left + Width). For example, with a
  ''' 500-wide page, an item at Left 20 and Width 100 moves to 380. Only controls exactly two levels
  ''' under a TabPage's parent are moved, and Top is kept.
  ''' </summary>
  Public Sub flipflop()
     
    For Each ctrl As Control In Me.Controls
      For Each tabpage As Control In ctrl.Controls
        If TypeOf tabpage Is TabPage Then
          For Each item As Control In tabpage.Controls
            item.Location = New Point((Val(tabpage.Width - (item.Left + item.Width))), item.Top)
          Next
        End If
      Next
    Next
  End Sub
  ''' <summary>
  ''' Binds the four account combo columns to one shared table of tree accounts, leaving out AccID
  ''' '0'. The language picks Arabic or English names for display, while AccID is always the stored
  ''' value. The FillData* methods rely on this, because they put AccID values into these combos.
  ''' </summary>
  Public Sub FillAccountName()
    Try
      Dim DsCurrency As New DataSet
      Dim SqlSelect As String = "SELECT DISTINCT AccName,AccNameEng,AccID FROM TreeAccount Where AccID<>'0'"
      Dim Da As New SqlClient.SqlDataAdapter(SqlSelect, SqlConstring)
      Da.Fill(DsCurrency, "TBL")
      CmbAccountName.DataSource = DsCurrency.Tables("TBL")
      CmbAccountNameH.DataSource = DsCurrency.Tables("TBL")
      CmbAccountNameI.DataSource = DsCurrency.Tables("TBL")
      CmbAccountName1.DataSource = DsCurrency.Tables("TBL")

      If currentLanguage = "ar-Sa" Then
        CmbAccountName.DisplayMember = "AccName"
        CmbAccountNameH.DisplayMember = "AccName"
        CmbAccountNameI.DisplayMember = "AccName"
        CmbAccountName1.DisplayMember = "AccName"
      ElseIf currentLanguage = "en-Us" Then
        CmbAccountName.DisplayMember = "AccNameEng"
        CmbAccountNameH.DisplayMember = "AccNameEng"
        CmbAccountNameI.DisplayMember = "AccNameEng"
        CmbAccountName1.DisplayMember = "AccNameEng"
      End If
      CmbAccountName.ValueMember = "AccID"
      CmbAccountNameH.ValueMember = "AccID"
      CmbAccountNameI.ValueMember = "AccID"
      CmbAccountName1.ValueMember = "AccID"
      Da.Dispose()
    Catch ex As Exception
    End Try
  End Sub
    ''' <summary>
    ''' Loading happens in Shown rather than Load, and the sales grid opens on goods ("0") to match
    ''' the default radio choice.
    ''' </summary>
    Private Sub FrmMainAccount_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    Call LoadDisplayMainAccountSales("0")
    Call LoadDisplayMainAccountIn()
    Call LoadDisplayMainAccountExpress()
    Call LoadDisplayMainAccountHr()
    Call FillDataSales("0")
  End Sub
  ''' <summary>
  ''' Enter moves focus as Tab does. F6, F3 and Escape run Undo, Edit and Exit only while the
  ''' matching button is enabled, so the shortcuts follow the same view/edit state as the buttons.
  ''' </summary>
  Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
    If (keyData = Keys.Enter) Then
      SendKeys.Send("{TAB}")
    End If
    If (keyData = Keys.F6) Then
      If Me.BtnUndo.Enabled = True Then
        Call BTNUNDORECORD()
      End If
    End If
    If (keyData = Keys.F3) Then
      If Me.BtnEdit.Enabled = True Then
        Call BTNUPDATERECORD()
      End If
    End If
    If (keyData = Keys.Escape) Then
      If Me.BtnExit.Enabled = True Then
        Me.Close()
      End If
    End If
  End Function
  ''' <summary>
  ''' Enters edit mode. No data is reloaded; the grids keep whatever is currently shown.
  ''' </summary>
  Sub BTNUPDATERECORD()
    Call BtnEnableFalse()
  End Sub
  ''' <summary>
  ''' Leaves edit mode and discards unsaved edits by reloading every grid from the database. Setting
  ''' RBGoods.Checked may also fire its CheckedChanged handler, so the sales grid can be loaded
  ''' twice; the explicit calls make sure it ends on goods.
  ''' </summary>
  Sub BTNUNDORECORD()
    Call BTNENABLEDTRUE()
    TabControl1.SelectedIndex = 0
    RBGoods.Checked = True
    Call LoadDisplayMainAccountSales("0")
    Call LoadDisplayMainAccountHr()
    Call LoadDisplayMainAccountIn()
    Call LoadDisplayMainAccountExpress()
    Call FillDataSales("0")
  End Sub

  ''' <summary>
  ''' T chooses which company column feeds the sales grid: "0" uses AccountID for the larger fixed
  ''' role list, "1" uses AccounSerID and "2" uses AccounExtID, both for roles 0 to 7. Both
  ''' alternatives are aliased to AccountID, so the grid column bound to AccountID works unchanged
  ''' for every T. Any other T leaves the query empty.
  ''' </summary>
  Private Sub LoadDisplayMainAccountSales(ByVal T As String)
    Try
      Dim DsCurrency As New DataSet
      Dim Sqlconn As New SqlConnection
      Sqlconn.ConnectionString = SqlConstring
      If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()

      Dim SqlSelect As String = ""
      If T = "0" Then
        SqlSelect = "SELECT AccountID,AccountValue,NameValue,NameValueEng FROM MainAccCompany Where AccountValue in (0,1,2,3,4,5,6,7,8,19,20,21,24,32,33,34,35,36,37,38,39)"
      ElseIf T = "1" Then
        SqlSelect = "SELECT AccounSerID as AccountID,AccountValue,NameValue,NameValueEng FROM MainAccCompany Where AccountValue in (0,1,2,3,4,5,6,7)"
      ElseIf T = "2" Then
        SqlSelect = "SELECT AccounExtID as AccountID,AccountValue,NameValue,NameValueEng FROM MainAccCompany Where AccountValue in (0,1,2,3,4,5,6,7)"
      End If
      Dim Da1 As New SqlClient.SqlDataAdapter(SqlSelect, Sqlconn)
      Call DsCurrency.Clear()
      Da1.Fill(DsCurrency, "MainAccCompany")
      DataGridViewSales.DataSource = DsCurrency.Tables("MainAccCompany")
      Da1.Dispose()
      Sqlconn.Close()
    Catch ex As Exception
    End Try
  End Sub
  Private Sub LoadDisplayMainAccountIn()
    Try
      Dim DsCurrency As New DataSet
      Dim Sqlconn As New SqlConnection
      Sqlconn.ConnectionString = SqlConstring
      If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
      Dim SqlSelect As String = "SELECT AccountID as AccountIDI,AccountValue as AccountValueI,NameValue as NameValueI,NameValueEng as NameValueEngI FROM MainAccCompany Where AccountValue Not In (0,1,2,3,4,5,6,7,8,19,20,21,24,32,33,34,35,36,37,38,39)"
      Dim Da1 As New SqlClient.SqlDataAdapter(SqlSelect, Sqlconn)
      Call DsCurrency.Clear()
      Da1.Fill(DsCurrency, "MainAccCompany")
      DataGridViewIn.DataSource = DsCurrency.Tables("MainAccCompany")
      Da1.Dispose()
      Sqlconn.Close()
    Catch ex As Exception
    End Try
  End Sub
  Private Sub LoadDisplayMainAccountHr()
    Try
      Dim DsCurrency As New DataSet
      Dim Sqlconn As New SqlConnection
      Sqlconn.ConnectionString = SqlConstring
      If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
      ' Loads every HR role row; the H aliases match the HR grid's column names.
      Dim SqlSelect As String = "SELECT AccountID as AccountIDH,AccountValue as AccountValueH,NameValue as NameValueH,NameValueEng as NameValueEngH FROM MainAccCompanyHR"
      Dim Da1 As New SqlClient.SqlDataAdapter(SqlSelect, Sqlconn)
      Call DsCurrency.Clear()
      Da1.Fill(DsCurrency, "MainAccCompanyHR")
      DataGridViewHr.DataSource = DsCurrency.Tables("MainAccCompanyHR")
      Da1.Dispose()
      Sqlconn.Close()
    Catch ex As Exception
    End Try
  End Sub
  Private Sub LoadDisplayMainAccountExpress()
    Try
      Dim DsCurrency As New DataSet
      Dim Sqlconn As New SqlConnection
      Sqlconn.ConnectionString = SqlConstring
      If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
      Dim SqlSelect As String = "SELECT AccPurchasesID as AccountID1 FROM MainAccPurExp"
      Dim Da1 As New SqlClient.SqlDataAdapter(SqlSelect, Sqlconn)
      Call DsCurrency.Clear()
      Da1.Fill(DsCurrency, "MainAccPurExp")
      ' Pads the expense list with blank rows so there are free slots to fill. num = 15 - stored
      ' rows, and the loop adds num + 1 rows. With 3 stored rows, 13 blanks are added, giving 16
      ' in total. If there are more than 16 stored rows, num is below -1 and nothing is added.
      Dim num, i As Integer
      num = 15 - DsCurrency.Tables("MainAccPurExp").Rows.Count
      For i = 0 To num
        Dim dtRow1 As DataRow = DsCurrency.Tables("MainAccPurExp").NewRow()
        dtRow1.Item("AccountID1") = ""
        DsCurrency.Tables("MainAccPurExp").Rows.Add(dtRow1)
      Next
      DataGridViewExp.DataSource = DsCurrency.Tables("MainAccPurExp")
      Da1.Dispose()
      Sqlconn.Close()
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Copies each row's account ID into its combo cell so the combo shows the account name, and
  ''' labels the row header with the role name in the current language. For T "1" and "2", the text
  ''' from Clsmain.GetMsg for a service or expense key is appended after " | ". The combo copy also
  ''' runs for the new row, but the header is set only for real rows.
  ''' </summary>
  Private Sub FillDataSales(ByVal T As String)
    Try
      For Each row As DataGridViewRow In DataGridViewSales.Rows
        row.Cells("CmbAccountName").Value = row.Cells("AccountID").Value
        If Not row.IsNewRow Then
          If T = "0" Then
            If currentLanguage = "ar-Sa" Then
              row.HeaderCell.Value = row.Cells("NameValue").Value.ToString
            ElseIf currentLanguage = "en-Us" Then
              row.HeaderCell.Value = row.Cells("NameValueEng").Value.ToString
            End If
          ElseIf T = "1" Then
            If currentLanguage = "ar-Sa" Then
              row.HeaderCell.Value = row.Cells("NameValue").Value.ToString + " | " + Clsmain.GetMsg("ItemsService")
            ElseIf currentLanguage = "en-Us" Then
              row.HeaderCell.Value = row.Cells("NameValueEng").Value.ToString + " | " + Clsmain.GetMsg("ItemsService")
            End If
          ElseIf T = "2" Then
            If currentLanguage = "ar-Sa" Then
              row.HeaderCell.Value = row.Cells("NameValue").Value.ToString + " | " + Clsmain.GetMsg("ItemsExpense")
            ElseIf currentLanguage = "en-Us" Then
              row.HeaderCell.Value = row.Cells("NameValueEng").Value.ToString + " | " + Clsmain.GetMsg("ItemsExpense")
            End If
          End If
        End If
      Next
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Same ID-to-combo copy and language header as the sales grid, using the I-suffixed columns. It
  ''' runs when tab 2 is selected.
  ''' </summary>
  Private Sub FillDataIn()
    Try
      For Each row As DataGridViewRow In DataGridViewIn.Rows
        row.Cells("CmbAccountNameI").Value = row.Cells("AccountIDI").Value
        If Not row.IsNewRow Then
          If currentLanguage = "ar-Sa" Then
            row.HeaderCell.Value = row.Cells("NameValueI").Value.ToString
          ElseIf currentLanguage = "en-Us" Then
            row.HeaderCell.Value = row.Cells("NameValueEngI").Value.ToString
          End If
        End If
      Next
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' HR version of the same fill, using the H-suffixed columns. It runs when tab 1 is selected.
  ''' </summary>
  Private Sub FillDataHr()
    Try
      For Each row As DataGridViewRow In DataGridViewHr.Rows
        row.Cells("CmbAccountNameH").Value = row.Cells("AccountIDH").Value
        If Not row.IsNewRow Then
          If currentLanguage = "ar-Sa" Then
            row.HeaderCell.Value = row.Cells("NameValueH").Value.ToString
          ElseIf currentLanguage = "en-Us" Then
            row.HeaderCell.Value = row.Cells("NameValueEngH").Value.ToString
          End If
        End If
      Next
    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Copies each expense ID into its combo, including blank padding rows, and numbers the row
  ''' headers from 1. For example, row index 0 gets header 1.
  ''' </summary>
  Private Sub FillDataEx()
    Try
      Dim i As String = ""
      For Each row As DataGridViewRow In DataGridViewExp.Rows
        i = row.Index + 1
        row.Cells("CmbAccountName1").Value = row.Cells("AccountID1").Value
        row.HeaderCell.Value = i
      Next

    Catch ex As Exception
    End Try
  End Sub
  ''' <summary>
  ''' Rewrites the expense list. It first deletes every stored row and then inserts each non-blank
  ''' AccountID1 from the grid. A value is inserted only when Clsmain.GetEnter4 returns an empty
  ''' string for it. Because the delete comes first, that check runs against rows inserted earlier
  ''' in this same loop. It is called only from UPDATERECORD after the main updates succeed.
  ''' </summary>
  Private Sub SAVERECORDEXP()
    Dim Sqlconn As New SqlConnection
    Sqlconn.ConnectionString = SqlConstring
    Sqlconn.Open()
    Dim Sqlcomm As New SqlCommand

    Sqlcomm.Connection = Sqlconn
    Sqlcomm.CommandType = CommandType.Text

    Try
      Dim scont As Integer
      Sqlcomm.Parameters.Clear()
      Sqlcomm.CommandText = "Delete from MainAccPurExp"
      scont = Sqlcomm.ExecuteNonQuery()
      Sqlcomm.Parameters.Clear()
      For Each row As DataGridViewRow In DataGridViewExp.Rows
        If Not row.IsNewRow Then
          If (row.Cells("AccountID1").Value <> "") Then
            If Clsmain.GetEnter4("MainAccPurExp", "AccPurchasesID", "AccPurchasesID", row.Cells("AccountID1").Value) = "" Then
              Sqlcomm.Parameters.Clear()
              Sqlcomm.CommandText = "INSERT INTO  MainAccPurExp (AccPurchasesID) values (@AccPurchasesID)"
              Sqlcomm.Parameters.AddWithValue("@AccPurchasesID", CStr(row.Cells("AccountID1").Value))
              scont = Sqlcomm.ExecuteNonQuery()
            End If
          End If
        End If
      Next
      If scont > 0 Then
      End If
    Catch ex As Exception
    End Try
    Sqlcomm.Dispose()
    Sqlconn.Close()

  End Sub
  ''' <summary>
  ''' Writes the grids back one row at a time. Each UPDATE is keyed by the role number in
  ''' AccountValue. The target column for the sales grid depends on the radio button, which is
  ''' locked while editing, so it matches the data that was loaded. Val turns the ID cell into a
  ''' number, so a blank or non-numeric cell is written as 0.
  ''' </summary>
  Private Sub UPDATERECORD()
    Dim Sqlconn As New SqlConnection
    Sqlconn.ConnectionString = SqlConstring
    Sqlconn.Open()
    Dim Sqlcomm As New SqlCommand
    Sqlcomm.Connection = Sqlconn
    Sqlcomm.CommandType = CommandType.Text
    Try
      Dim scont As Integer
      Sqlcomm.Parameters.Clear()
      For Each row As DataGridViewRow In DataGridViewSales.Rows
        If Not row.IsNewRow Then
          If RBGoods.Checked = True Then
            Sqlcomm.CommandText = "Update MainAccCompany set AccountID =" & Val(row.Cells("AccountID").Value) & " where AccountValue=@AccountValue"
          ElseIf RBServices.Checked = True Then
            Sqlcomm.CommandText = "Update MainAccCompany set AccounSerID =" & Val(row.Cells("AccountID").Value) & " where AccountValue=@AccountValue"
          ElseIf RBExp.Checked = True Then
            Sqlcomm.CommandText = "Update MainAccCompany set AccounExtID =" & Val(row.Cells("AccountID").Value) & " where AccountValue=@AccountValue"
          End If
          Sqlcomm.Parameters.Clear()
          Sqlcomm.Parameters.AddWithValue("@AccountValue", row.Cells("AccountValue").Value)
          scont = Sqlcomm.ExecuteNonQuery()
        End If
      Next
      For Each row1 As DataGridViewRow In DataGridViewHr.Rows
        If Not row1.IsNewRow Then
          Sqlcomm.CommandText = "Update MainAccCompanyHR set AccountID =" & Val(row1.Cells("AccountIDH").Value) & " where AccountValue=@AccountValue"
          Sqlcomm.Parameters.Clear()
          Sqlcomm.Parameters.AddWithValue("@AccountValue", row1.Cells("AccountValueH").Value)
          scont = Sqlcomm.ExecuteNonQuery()
        End If
      Next
      For Each row2 As DataGridViewRow In DataGridViewIn.Rows
        If Not row2.IsNewRow Then
          ' Rows in this grid also update MainAccCompany.AccountID, the same column the goods rows
          ' write. The two role sets do not overlap, so each row changes a different record.
          Sqlcomm.CommandText = "Update MainAccCompany set AccountID =" & Val(row2.Cells("AccountIDI").Value) & " where AccountValue=@AccountValue"
          Sqlcomm.Parameters.Clear()
          Sqlcomm.Parameters.AddWithValue("@AccountValue", row2.Cells("AccountValueI").Value)
          scont = Sqlcomm.ExecuteNonQuery()
        End If
      Next

      ' scont holds only the row count of the last UPDATE that ran. The follow-up steps therefore
      ' depend on that final statement. For example, when the other-roles grid has no rows, the
      ' count comes from the last HR row. The follow-up calls Clsmain.SaveAllTransfer with fixed
      ' arguments, saves the expense list, and returns the form to view mode.
      If scont > 0 Then
        Clsmain.SaveAllTransfer("تعديل الاعدادات الاوليه", 36, 1, 0, 0)
        Call SAVERECORDEXP()
        Call BTNENABLEDTRUE()
      End If
    Catch ex As Exception
    End Try
    Sqlcomm.Dispose()
    Sqlconn.Close()

  End Sub

  Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
    Call UPDATERECORD()
  End Sub

  Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
    Me.Close()
  End Sub

  Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
    Call BTNUPDATERECORD()
  End Sub

  Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
    Call BTNUNDORECORD()
  End Sub
  ''' <summary>
  ''' View mode: only Edit and Exit are active, and the radio buttons can switch the sales grid
  ''' between goods, services and expenses.
  ''' </summary>
  Private Sub BTNENABLEDTRUE()
    BtnUndo.Enabled = False : BtnSave.Enabled = False : BtnEdit.Enabled = True : BtnExit.Enabled = True
    DataGridViewSales.Columns("AddAcc").ReadOnly = False
    DataGridViewExp.Columns("BtnAcc").ReadOnly = False
    DataGridViewExp.Columns("AddAcc1").ReadOnly = False
    DataGridViewHr.Columns("AddAccH").ReadOnly = False
    DataGridViewIn.Columns("AddAccI").ReadOnly = False
    RBExp.Enabled = True
    RBGoods.Enabled = True
    RBServices.Enabled = True
  End Sub
  ''' <summary>
  ''' Edit mode: Save and Undo are active, and Edit and Exit are off. The radio buttons are locked
  ''' so the column that UPDATERECORD writes stays the one that was loaded.
  ''' </summary>
  Private Sub BtnEnableFalse()
    BtnSave.Enabled = True : BtnUndo.Enabled = True : BtnEdit.Enabled = False : BtnExit.Enabled = False
    DataGridViewSales.Columns("AddAcc").ReadOnly = True
    DataGridViewExp.Columns("BtnAcc").ReadOnly = True
    DataGridViewExp.Columns("AddAcc1").ReadOnly = True
    DataGridViewHr.Columns("AddAccH").ReadOnly = True
    DataGridViewIn.Columns("AddAccI").ReadOnly = True
    RBExp.Enabled = False
    RBGoods.Enabled = False
    RBServices.Enabled = False
  End Sub

  ''' <summary>
  ''' Works only in edit mode, detected by BtnSave being enabled. A click in the AddAcc column opens
  ''' the account tree modally and writes the returned AccNoR into both the ID cell and the combo
  ''' cell, so the saved value and the displayed name stay in step.
  ''' </summary>
  Private Sub DataGridViewSales_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewSales.CellClick
    If BtnSave.Enabled = True Then
      If e.ColumnIndex = DataGridViewSales.Columns("AddAcc").Index.ToString Then
        Dim frm As New FrmTreeAccount
        frm.Frmv = "1"
        frm.ShowDialog()
        DataGridViewSales.CurrentRow.Cells("AccountID").Value = frm.AccNoR
        DataGridViewSales.CurrentRow.Cells("CmbAccountName").Value = frm.AccNoR
      End If
    End If
  End Sub
  ''' <summary>
  ''' In edit mode, the AddAcc1 column clears the row's account, so SAVERECORDEXP skips it, and the
  ''' BtnAcc column picks a new account from the tree.
  ''' </summary>
  Private Sub DataGridViewExp_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewExp.CellClick
    Try
      If BtnSave.Enabled = True Then
        If e.ColumnIndex = DataGridViewExp.Columns("AddAcc1").Index.ToString Then
          DataGridViewExp.CurrentRow.Cells("AccountID1").Value = ""
          DataGridViewExp.CurrentRow.Cells("CmbAccountName1").Value = ""
        ElseIf e.ColumnIndex = DataGridViewExp.Columns("BtnAcc").Index.ToString Then
          Dim frm As New FrmTreeAccount
          frm.Frmv = "1"
          frm.ShowDialog()
          DataGridViewExp.CurrentRow.Cells("AccountID1").Value = frm.AccNoR
          DataGridViewExp.CurrentRow.Cells("CmbAccountName1").Value = frm.AccNoR
        End If
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Handling DataError stops the grid from showing its default error dialog, for example when a
  ''' combo cell holds an ID that is not in the account list.
  ''' </summary>
  Private Sub DataGridViewSales_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewSales.DataError
    Try
    Catch ex As Exception
      ex.ToString()
    End Try
  End Sub
  Private Sub DataGridViewHr_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewHr.DataError
    Try
    Catch ex As Exception
      ex.ToString()
    End Try
  End Sub
  Private Sub DataGridViewIn_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewIn.DataError
    Try
    Catch ex As Exception
      ex.ToString()
    End Try
  End Sub
  Private Sub DataGridViewExp_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewExp.DataError
    Try
    Catch ex As Exception
      ex.ToString()
    End Try
  End Sub

  ''' <summary>
  ''' Tabs 1 to 3 fill their combo cells and headers when they are selected. Tab 0 is filled by
  ''' Shown, Undo and the radio handlers instead.
  ''' </summary>
  Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    If TabControl1.SelectedIndex = 3 Then
      Call FillDataEx()
    ElseIf TabControl1.SelectedIndex = 1 Then
      Call FillDataHr()
    ElseIf TabControl1.SelectedIndex = 2 Then
      Call FillDataIn()
    End If
  End Sub
  ''' <summary>
  ''' Works only in edit mode. For HR roles 21, 23, 24 and 27 the tree is opened with Frmv empty,
  ''' and for every other role it is opened with "1". The chosen AccNoR goes into both the ID and
  ''' the combo cells.
  ''' </summary>
  Private Sub DataGridViewHr_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewHr.CellClick
    If BtnSave.Enabled = True Then
      If e.ColumnIndex = DataGridViewHr.Columns("AddAccH").Index.ToString Then
        Dim frm As New FrmTreeAccount
        If DataGridViewHr.CurrentRow.Cells("AccountValueH").Value = 21 Or DataGridViewHr.CurrentRow.Cells("AccountValueH").Value = 23 Or DataGridViewHr.CurrentRow.Cells("AccountValueH").Value = 24 Or DataGridViewHr.CurrentRow.Cells("AccountValueH").Value = 27 Then
          frm.Frmv = ""
        Else
          frm.Frmv = "1"
        End If
        frm.ShowDialog()
        DataGridViewHr.CurrentRow.Cells("AccountIDH").Value = frm.AccNoR
        DataGridViewHr.CurrentRow.Cells("CmbAccountNameH").Value = frm.AccNoR
      End If
    End If
  End Sub
  ''' <summary>
  ''' Works only in edit mode. Roles 22 and 23 open the tree with Frmv empty, and the rest open it
  ''' with "1". The chosen ID is written as in the other pickers.
  ''' </summary>
  Private Sub DataGridViewIn_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewIn.CellClick
    If BtnSave.Enabled = True Then
      If e.ColumnIndex = DataGridViewIn.Columns("AddAccI").Index.ToString Then
        Dim frm As New FrmTreeAccount
        If DataGridViewIn.CurrentRow.Cells("AccountValueI").Value = 22 Or DataGridViewIn.CurrentRow.Cells("AccountValueI").Value = 23 Then
          frm.Frmv = ""
        Else
          frm.Frmv = "1"
        End If
        frm.ShowDialog()
        DataGridViewIn.CurrentRow.Cells("AccountIDI").Value = frm.AccNoR
        DataGridViewIn.CurrentRow.Cells("CmbAccountNameI").Value = frm.AccNoR
      End If
    End If
  End Sub

  ''' <summary>
  ''' CheckedChanged also fires when a button is unchecked, so a switch runs the reload for the
  ''' button being left as well as for the one chosen. The argument always matches the query variant
  ''' in LoadDisplayMainAccountSales and the header suffix in FillDataSales.
  ''' </summary>
  Private Sub RBGoods_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBGoods.CheckedChanged
    Call LoadDisplayMainAccountSales("0")
    Call FillDataSales("0")
  End Sub
  Private Sub RBServices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBServices.CheckedChanged
    Call LoadDisplayMainAccountSales("1")
    Call FillDataSales("1")
  End Sub
  Private Sub RBExp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBExp.CheckedChanged
    Call LoadDisplayMainAccountSales("2")
    Call FillDataSales("2")
  End Sub
  ''' <summary>
  ''' No action; cell clicks for this grid are handled in DataGridViewExp_CellClick.
  ''' </summary>
  Private Sub DataGridViewExp_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewExp.CellContentClick

  End Sub

  ''' <summary>
  ''' No action; cell clicks for this grid are handled in DataGridViewIn_CellClick.
  ''' </summary>
  Private Sub DataGridViewIn_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewIn.CellContentClick

  End Sub
End Class
