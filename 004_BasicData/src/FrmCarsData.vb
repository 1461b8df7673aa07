' Keeps car records in the CarsData table from a single form that switches between a browse mode
' and an edit mode. Choosing an entry in LisBSearch loads that row into the inputs through
' ShowConData. New or Edit sets X and unlocks the inputs, and Save uses X to pick an INSERT or an
' UPDATE, logs the action through Clsmain.SaveAllTransfer, refreshes the list and locks the form
' again. ProcessCmdKey offers the same actions on function keys, each one only while its button is
' enabled, so the button states decide what the user can do. Option Compare Text makes the string
' comparisons here ignore case, such as the language check in BTNPRINTED.
Option Compare Text
Imports System.Data.SqlClient
Public Class FrmCarsData
    ''' <summary>
    ''' Save mode flag read by BTNSAVEANDUPDATERECORD: False sends the next save to SAVERECORD
    ''' (insert), True sends it to UPDATERECORD; BTNADDRECORD sets False and BTNUPDATERECORD sets
    ''' True.
    ''' </summary>
    Private X As Boolean = True
    Private Clsmain As New Classes.ClsClasses
    Private Tb As New DataTable
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    Private TbC As New DataSet()
    Private AdC As SqlDataAdapter
    Private cmdC As SqlCommandBuilder
    Private Cl As String = ""
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Each of the four buttons is enabled only when ClsPer.HasPermission passes for its own
    ''' numeric code against the PermissionString loaded at form load.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 490)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 491)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 492)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 493)
    End Sub
    Private Sub CLEARDATA()
        ' Only controls that sit directly on the form are visited, so text boxes or combos nested
        ' inside a panel keep their text; DtOrder is blanked separately on every pass of the loop.
        For Each C As Object In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
            DtOrder.Text = ""
        Next

    End Sub

    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses depth-first through every container, so inputs nested in panels at any depth
        ' are locked, and each Panel is disabled as a whole as well.
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is Panel Then
                DirectCast(ctrl, Panel).Enabled = False
            End If
        Next
        ' The search box and its column selector are enabled again after the sweep, so the user
        ' can still search in browse mode while the record inputs stay locked.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        ' Mirror of EnableFalseTextBox: the same recursive walk, but every TextBox, ComboBox and
        ' Panel is enabled for editing.
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)

            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If

            If TypeOf ctrl Is Panel Then
                DirectCast(ctrl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: Save and Undo are off, the record buttons and the list are on, and all inputs
    ''' including DtOrder are locked. Form load, a successful save and Undo all return here.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        DtOrder.Enabled = False
    End Sub

    ''' <summary>
    ''' Edit mode, the exact opposite of BTNENABLEDTRUE: only Save and Undo can be pressed, the list
    ''' is locked so the loaded record cannot be swapped mid-edit, and the inputs open up.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        DtOrder.Enabled = True
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written unless Validations passes; a failed check leaves the form in edit
        ' mode with focus on the field that failed.
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Function Validations() As Boolean
        ' TxtTypeCar is the only required field: blank or all-space text fails, puts focus on it
        ' and returns False without any message.
        Dim Valid As Boolean = True
        If TxtTypeCar.Text.Trim = "" Then
            TxtTypeCar.Focus()
            Valid = False
            Return Valid
        End If
        Return Valid
    End Function

    Sub SAVERECORD()
        ' The connection is opened before the Try, and after the Try it is closed whether the
        ' insert succeeded or threw.
        Dim Con As New SqlConnection()
        Con.ConnectionString = SqlConstring
        Con.Open()
        Dim CMd As New SqlCommand()
        CMd.Connection = Con
        CMd.CommandType = CommandType.Text
        Try
            CMd.CommandText = "Insert into CarsData (NoID,EmployeeCode,LicenseDate,PlantNo,SturchNo,TypeCar,ColorCar,ModelCar,Owner,StratFDate,EndFDate,StratFDateG,EndFDateG,InsAmount,InsCompany,StratIDate,EndIDate,StratIDateG,EndIDateG,CarWeight) " & _
                      "Values (@NoID,@EmployeeCode,@LicenseDate,@PlantNo,@SturchNo,@TypeCar,@ColorCar,@ModelCar,@Owner,@StratFDate,@EndFDate,@StratFDateG,@EndFDateG,@InsAmount,@InsCompany,@StratIDate,@EndIDate,@StratIDateG,@EndIDateG,@CarWeight)"
            ' Parameters are added in the same order as the Parameters(0) to Parameters(19) index
            ' assignments below; adding, removing or reordering one means renumbering every later
            ' index.
            CMd.Parameters.Add("@NoID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@LicenseDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@PlantNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@SturchNo", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@TypeCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@ColorCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@ModelCar", SqlDbType.Int).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@Owner", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@InsAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@InsCompany", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@CarWeight", SqlDbType.Float).Direction = ParameterDirection.Input


            CMd.Parameters(0).Value = TxtID.Text
            ' A SelectedValue of 0 is the "no employee" marker that BTNADDRECORD sets and
            ' ShowConData produces for an empty column, so it is stored as NULL and not as 0.
            If CmbEmpName.SelectedValue = 0 Then
                CMd.Parameters(1).Value = DBNull.Value
            Else
                CMd.Parameters(1).Value = CmbEmpName.SelectedValue
            End If
            CMd.Parameters(2).Value = DtOrder.Text
            CMd.Parameters(3).Value = TxtPlantNo.Text
            CMd.Parameters(4).Value = TxtStuNo.Text
            CMd.Parameters(5).Value = TxtTypeCar.Text
            CMd.Parameters(6).Value = TxtColorCar.Text
            ' Val reads only the leading number, so "2015" gives 2015, "2015x" gives 2015 and an
            ' empty box gives 0.
            CMd.Parameters(7).Value = Val(TxtModuleCar.Text)
            CMd.Parameters(8).Value = TxtOwner.Text
            ' Parameters 9 to 18 have no inputs on this form, so every insert, and every update
            ' below, writes empty strings to those columns and 0 to InsAmount.
            CMd.Parameters(9).Value = ""
            CMd.Parameters(10).Value = ""
            CMd.Parameters(11).Value = ""
            CMd.Parameters(12).Value = ""
            CMd.Parameters(13).Value = 0
            CMd.Parameters(14).Value = ""
            CMd.Parameters(15).Value = ""
            CMd.Parameters(16).Value = ""
            CMd.Parameters(17).Value = ""
            CMd.Parameters(18).Value = ""
            CMd.Parameters(19).Value = Val(TxtCarWeight.Text)
            ' ExecuteNonQuery returns the number of rows affected; the log entry that follows is
            ' written before that count is checked.
            Dim saveCount As Integer = CMd.ExecuteNonQuery

            ' Action code 0 marks an insert in the transfer log; UPDATERECORD passes 1 and
            ' DELETEDRECORD passes 2, all with the same 95 and the record's NoID.
            Clsmain.SaveAllTransfer("إضافة سائق", 95, 0, TxtID.Text, 0)
            ' Only a reported row returns the form to browse mode and reloads the list. An
            ' exception goes to the empty Catch, so the form stays in edit mode with the user's
            ' input still in place.
            If saveCount > 0 Then
                BTNENABLEDTRUE()
                Beep()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        CMd.Dispose()
        Con.Close()

    End Sub
    Sub UPDATERECORD()
        Dim Con As New SqlConnection()
        Con.ConnectionString = SqlConstring
        Con.Open()
        Dim CMd As New SqlCommand()
        CMd.Connection = Con
        CMd.CommandType = CommandType.Text
        Try
            ' Same 20 parameters in the same index order as SAVERECORD; here NoID is used only in
            ' the WHERE clause and every other column is overwritten.
            CMd.CommandText = "UPDATE dbo.CarsData SET   " & _
                             " EmployeeCode=@EmployeeCode, LicenseDate=@LicenseDate,PlantNo=@PlantNo,SturchNo=@SturchNo,TypeCar=@TypeCar,ColorCar=@ColorCar,ModelCar=@ModelCar,Owner=@Owner,StratFDate=@StratFDate,EndFDate=@EndFDate,StratFDateG=@StratFDateG,EndFDateG=@EndFDateG,InsAmount=@InsAmount,InsCompany=@InsCompany,StratIDate=@StratIDate,EndIDate=@EndIDate,StratIDateG=@StratIDateG,EndIDateG=@EndIDateG,CarWeight=@CarWeight" & _
                             " where  NoID=@NoID"
            CMd.Parameters.Add("@NoID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@LicenseDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@PlantNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@SturchNo", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@TypeCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@ColorCar", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@ModelCar", SqlDbType.Int).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@Owner", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndFDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndFDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@InsAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@InsCompany", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndIDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@StratIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@EndIDateG", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMd.Parameters.Add("@CarWeight", SqlDbType.Float).Direction = ParameterDirection.Input

            CMd.Parameters(0).Value = TxtID.Text
            If CmbEmpName.SelectedValue = 0 Then
                CMd.Parameters(1).Value = DBNull.Value
            Else
                CMd.Parameters(1).Value = CmbEmpName.SelectedValue
            End If
            CMd.Parameters(2).Value = DtOrder.Text
            CMd.Parameters(3).Value = TxtPlantNo.Text
            CMd.Parameters(4).Value = TxtStuNo.Text
            CMd.Parameters(5).Value = TxtTypeCar.Text
            CMd.Parameters(6).Value = TxtColorCar.Text
            CMd.Parameters(7).Value = Val(TxtModuleCar.Text)
            CMd.Parameters(8).Value = TxtOwner.Text
            CMd.Parameters(9).Value = ""
            CMd.Parameters(10).Value = ""
            CMd.Parameters(11).Value = ""
            CMd.Parameters(12).Value = ""
            CMd.Parameters(13).Value = 0
            CMd.Parameters(14).Value = ""
            CMd.Parameters(15).Value = ""
            CMd.Parameters(16).Value = ""
            CMd.Parameters(17).Value = ""
            CMd.Parameters(18).Value = ""
            CMd.Parameters(19).Value = Val(TxtCarWeight.Text)

            Dim saveCount As Integer = CMd.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل سائق", 95, 1, TxtID.Text, 0)
            If saveCount > 0 Then
                BTNENABLEDTRUE()
                Beep()
                ' The list position is saved before FillCom rebuilds the list and set back
                ' afterwards, so the same slot is selected again and its record reloads through
                ' LisBSearch_SelectedIndexChanged.
                Dim Indx = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = Indx
            End If
        Catch ex As Exception
        End Try
        CMd.Dispose()
        Con.Close()

    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    Sub BTNUPDATERECORD()
        ' An empty TxtID means no record is loaded, so editing is refused with a message.
        If TxtID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            ' Users without permission 581 have to pass FrmConfimPasswordPIN; a result of frm.P =
            ' 0 cancels the edit before the form enters edit mode.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim frm As New Classes.FrmConfimPasswordPIN
                frm.ShowDialog()
                If frm.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
        End If

    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Undo only relocks the form; it does not reload the record, so edited text stays on screen
    ''' until another list entry is selected.
    ''' </summary>
    Sub BTNUNDORECORD()

        BTNENABLEDTRUE()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' The function never assigns a result, so it returns False and each key still goes on to the
    ''' focused control after the handling here.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so that pressing Enter moves to the next input.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' Each shortcut runs its action only while the matching button is enabled, so the keys
        ' follow the same mode, permission and archive rules as the buttons: F2 New, F3 Edit, F4
        ' Print, F5 Save, F6 Undo, F8 Delete, Escape Exit. The comparisons are exact, so a key
        ' pressed with Shift or Ctrl matches none of them.
        If keyData = (Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = (Keys.F2) Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If

        If keyData = (Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If

        If keyData = (Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If

        If keyData = (Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If
        End If

        If keyData = (Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
    End Function

    Sub DELETEDRECORD()
        If TxtID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim DelMsg As String
        ' MessageBox.Show returns a DialogResult, which is stored as a String and then compared
        ' with vbYes and vbNo.
        DelMsg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If DelMsg = vbYes Then
            ' Same PIN check as editing: without permission 581 the user must confirm, and frm.P =
            ' 0 cancels the delete.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim frm As New Classes.FrmConfimPasswordPIN
                frm.ShowDialog()
                If frm.P = 0 Then
                    Exit Sub
                End If
            End If
            ' A car that still appears in AllInvoices.CarID cannot be deleted; Val turns the count
            ' into a number, so any count above 0 blocks the delete.
            If Val(Clsmain.GetCount3("AllInvoices", "CarID", TxtID.Text)) > 0 Then
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim Con As New SqlConnection()
            Con.ConnectionString = SqlConstring
            Con.Open()
            Dim cmd As New SqlCommand()
            cmd.Connection = Con
            cmd.CommandType = CommandType.Text
            Try

                cmd.CommandText = "Delete from dbo.CarsData   where  NoID =@NoID"
                cmd.Parameters.Add("@NoID", SqlDbType.Int).Value = TxtID.Text
                cmd.ExecuteNonQuery()
                ' The log entry and the list refresh happen only after the DELETE statement has
                ' run without throwing.
                Clsmain.SaveAllTransfer("حذف سائق", 95, 2, TxtID.Text, 0)
                FillCom()

            Catch ex As Exception
                ' Any database error during the delete reaches the user only as the generic
                ' NotDeleteN message.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            cmd.Dispose()
            Con.Close()
        ElseIf DelMsg = vbNo Then
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Reads the single CarsData row whose NoID equals ConNo and copies ten of its columns into the
    ''' inputs; the other columns are not shown on this form.
    ''' </summary>
    Public Function ShowConData(ByVal ConNo As String)
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cm As New SqlCommand
            cm.Connection = cn
            cn.Open()
            cm.CommandText = "Select * from dbo.CarsData where NoID =@NoID"
            cm.Parameters.Add("@NoID", SqlDbType.Int).Value = ConNo
            Dim dr As SqlDataReader
            dr = cm.ExecuteReader
            ' When no row matches, every control keeps the values it already had. Errors go to the
            ' empty Catch.
            If dr.Read Then
                TxtID.Text = dr.Item("NoID").ToString
                ' A NULL EmployeeCode gives "", and Val turns that into 0, the same "no employee"
                ' value that the save methods write back as NULL.
                CmbEmpName.SelectedValue = Val(dr.Item("EmployeeCode").ToString)
                DtOrder.Text = dr.Item("LicenseDate").ToString
                TxtModuleCar.Text = dr.Item("ModelCar").ToString
                TxtPlantNo.Text = dr.Item("PlantNo").ToString
                TxtStuNo.Text = dr.Item("SturchNo").ToString
                TxtOwner.Text = dr.Item("Owner").ToString
                TxtColorCar.Text = dr.Item("ColorCar").ToString
                TxtTypeCar.Text = dr.Item("TypeCar").ToString
                TxtCarWeight.Text = dr.Item("CarWeight").ToString
            End If
            dr.Close()
            cn.Close()
        Catch ex As Exception

        End Try

    End Function
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            If TxtID.Text <> "" Then
                Dim St As String = ""
                Dim RP As New Reports.DSReport
                Dim CarNo As Integer
                ' A TxtID that is not a whole number ends the print silently; parsing to an
                ' Integer first is what lets the ID be joined straight into the SQL text below.
                If Not Integer.TryParse(TxtID.Text.Trim(), CarNo) Then
                    Exit Function
                End If
                ' With the invariant culture, an ID of 12 gives the query "Select * from
                ' View_CarsData where  NoID=12".
                St = "Select * from View_CarsData where  NoID=" & CarNo.ToString(Globalization.CultureInfo.InvariantCulture) & ""
                Dim RPT As String = ""
                ' Because of Option Compare Text these checks ignore case, so "ar-SA" also picks
                ' the Arabic report; any other language leaves RPT as an empty string.
                If currentLanguage = "ar-Sa" Then
                    RPT = Application.StartupPath & "\RptCars.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    RPT = Application.StartupPath & "\RptCarsEng.rpt"
                End If
                Dim RC As New Reports.ClsReport
                RC.SetvaluesForReport(St, RP, RPT, "View_CarsData")
                Dim FRMP As New Reports.FrmMainReport
                FRMP.Show()
            End If
        Catch ex As Exception
        End Try


    End Function

    Private Sub TxtBranchPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtModuleCar.KeyPress
        ' Lets through Enter (13), the null character (0) and Backspace (8), plus any character
        ' that IsNumeric accepts; every other key is marked handled and dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmCarstData_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Steps run in order: the employee combo is filled before FillCom fills the record list,
        ' and PermissionString is loaded before the button setup.
        CmbSearch.SelectedIndex = 0
        FillComboBoxes()
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' ArchiveFiles runs after BTNENABLEDTRUE so that, when FYear is True, its disabling is not
        ' undone by the browse-mode setup.
        ArchiveFiles()
    End Sub
    Sub FillCom()
        ' Fills LisBSearch from CarsData with TypeCar and NoID; its SelectedValue is what
        ' LisBSearch_SelectedIndexChanged passes to ShowConData as the record key.
        Clsmain.FILLCOMBOBOX4("CarsData", "TypeCar", "NoID", LisBSearch)
    End Sub
    Sub ArchiveFiles()
        ' When FYear is True the form becomes view-only: every button that could change data is
        ' turned off, and Print and Exit stay as they were.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Sub FillComboBoxes()
        Dim Stbr As String = ""
        Dim TbBr As New DataSet
        ' The employee list comes from ViewEmployessStatus and is loaded into CmbEmpName by
        ' Clsmain.filldataset.
        Stbr = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus "
        Clsmain.filldataset(CmbEmpName, TbBr, Stbr, "2")
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        ' CLEARDATA runs before TxtID is set so the new key is not blanked, and the employee combo
        ' is set to the 0 marker after clearing so a new car starts with no employee.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtOwner.Focus()
        CmbEmpName.SelectedValue = 0
        ' Clsmain.MaxRecord2 supplies the NoID value that SAVERECORD will insert for this new
        ' record.
        TxtID.Text = Clsmain.MaxRecord2("CarsData", "NoID")
    End Sub

    Private Sub TxtContNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtModuleCar.KeyPress
        ' Accepts only the digit characters 0 to 9 (codes 48 to 57); every other key, control keys
        ' included, is marked handled and dropped.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    Private Sub TxtOwner_GotFocus(sender As Object, e As EventArgs) Handles TxtOwner.GotFocus
        Try
            ' Switches the keyboard layout to "AR" when the owner field gains focus; any failure
            ' is ignored so that focus still moves.
            Clsmain.SetKeyboardLanguage("AR")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TxtOwner_TextChanged(sender As Object, e As EventArgs) Handles TxtOwner.TextChanged

    End Sub

   
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' SelectedValue is the NoID of the chosen entry, so each change of selection,
            ' including one made by code, reloads that car into the inputs.
            ShowConData(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' The index of CmbSearch picks the column searched: 0 PlantNo, 1 TypeCar, 2 ModelCar. Any
        ' other index leaves the list unchanged, and the results always go back into LisBSearch.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo6("CarsData", "TypeCar", "NoID", "PlantNo", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            Clsmain.SearchTabNo6("CarsData", "TypeCar", "NoID", "TypeCar", TxtSearch.Text, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 2 Then
            Clsmain.SearchTabNo6("CarsData", "TypeCar", "NoID", "ModelCar", TxtSearch.Text, LisBSearch)
        End If
    End Sub

    Private Sub TxtModuleCar_TextChanged(sender As Object, e As EventArgs) Handles TxtModuleCar.TextChanged

    End Sub

    
    Private Sub TxtPlantNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPlantNo.TextChanged

    End Sub

    Private Sub TxtWieth_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCarWeight.KeyPress
        ' Accepts digits, the decimal point (46) and Backspace (8). More than one point can be
        ' typed, and Val in the save methods stops at the second one, so "12.5.3" is saved as
        ' 12.5.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    Private Sub TxtWieth_TextChanged(sender As Object, e As EventArgs) Handles TxtCarWeight.TextChanged

    End Sub
End Class
