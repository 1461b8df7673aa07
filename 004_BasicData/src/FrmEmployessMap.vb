' Draws an employee map on Panel1. Each department gets a labelled row, followed by one button per
' employee who matches the branch, nationality, status and gender filters chosen in the combo
' boxes. The combos are filled on Load and the first map is drawn on Shown. After that, each
' committed user selection redraws the map: BuildRoomsPlan picks the department query and hands it
' to DrawCars. DrawCars runs every query on one connection, reading department keys first and then
' one employee query per department. Hovering a button shows the employee's Arabic name from a
' separate lookup, and clicking it opens that employee's form.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes

Public Class FrmEmployessMap
    ''' <summary>
    ''' A single tooltip shared by every employee button; each hover reuses it to show text for 3000
    ''' ms.
    ''' </summary>
    Dim Tolnits As New ToolTip
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Overwritten with each button's name while DrawCars runs. After a redraw it holds the
    ''' employee code of the last button drawn, and it is left unchanged when no employees match.
    ''' </summary>
    Public IDRoom As String = ""
    Public ImgPath As String = Application.StartupPath & "\Images\"


    ''' <summary>
    ''' Only fills the filter combos here; the map is drawn later in Shown, once every combo already
    ''' has its starting selection.
    ''' </summary>
    Private Sub FrmEmployessMap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab so the user can move between fields with Enter, and Escape closes
    ''' the form. The function returns its default False, so the key still goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
          SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Each combo is filled from its lookup table through Clsmain.filldataset and then given a
    ''' starting selection. Branch starts at the global BranchID. Department, status and nationality
    ''' start at value 0 and gender at index 0, which BuildRoomsPlan and DrawCars read as "no
    ''' filter".
    ''' </summary>
    Sub FillComboBoxes()

        Dim DsBranchs As New DataSet
        Dim Strsql As String = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DsBranchs, Strsql, "1")
        CmbBranchName.SelectedValue = BranchID


        Dim DsJobDepartment As New DataSet
        Strsql = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
        Clsmain.filldataset(CmbJobDepartment, DsJobDepartment, Strsql, "1")
        CmbJobDepartment.SelectedValue = 0

        Dim DsStatus As New DataSet
        Strsql = "SELECT StTypeID,StTypeNameA,StTypeNameE FROM EmpStatus"
        Clsmain.filldataset(CmbStatus, DsStatus, Strsql, "1")
        CmbStatus.SelectedValue = 0



        Dim DsCountry As New DataSet
        Strsql = "SELECT CountryID,CConNameArb,CConNameEng FROM Country"
        Clsmain.filldataset(CmbNationality, DsCountry, Strsql, "1")
        CmbNationality.SelectedValue = 0
        CmbGender.SelectedIndex = 0



    End Sub
    Private Sub BuildRoomsPlan()

        Panel1.Controls.Clear()
        Dim TypeSql As String = ""
        Dim sDep As String = ""
        TypeSql = "Select * From  Departments "
        If CmbJobDepartment.SelectedValue <> 0 Then
            TypeSql = TypeSql & " where DepartmentID = @DepartmentID "
        End If
        DrawCars(TypeSql, False)
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens FrmSearchData with Frm "16", and a nonzero NOR returned from it becomes
    ''' the selected branch. A selection set in code does not raise SelectionChangeCommitted, so
    ''' this path changes the filter without redrawing the map.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Form As New FrmSearchData
                Form.Frm = "16"
                Form.ShowDialog()
                If Form.NOR <> 0 Then
                    CmbBranchName.SelectedValue = Form.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Same search pattern as the branch combo, using Frm "17" for the department filter.
    ''' </summary>
    Private Sub CmbJobDepartment_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbJobDepartment.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Form As New FrmSearchData
                Form.Frm = "17"
                Form.ShowDialog()
                If Form.NOR <> "0" Then
                    CmbJobDepartment.SelectedValue = Form.NOR
                End If


        End Select
    End Sub

    ''' <summary>
    ''' Same search pattern again, using Frm "18" for the status filter.
    ''' </summary>
    Private Sub CmbStatus_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbStatus.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Form As New FrmSearchData
                Form.Frm = "18"
                Form.ShowDialog()
                If Form.NOR <> 0 Then
                    CmbStatus.SelectedValue = Form.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Two passes over one connection. The first collects the department keys returned by TypeSql.
    ''' The second, for each key, adds a header label and then runs a filtered employee query,
    ''' adding one button per returned row to the right of that label.
    ''' </summary>
    Private Sub DrawCars(ByVal TypeSql As String, ByVal ShowDue As Boolean)
        Panel1.Controls.Clear()
        Try
            Dim PictureBox As System.Windows.Forms.Label
            Dim SearchValue As String = ""
            Dim sDepartments As Object()
            Dim strSql As String = ""
            ' Every query here shares this connection. Each reader is closed before the next
            ' ExecuteReader, because a connection without multiple active result sets allows only
            ' one open reader at a time.
            Dim connection As New SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As New SqlCommand(TypeSql, connection)
            ' The binary If sends DBNull when SelectedValue is Nothing. The value only matters
            ' when TypeSql contains @DepartmentID.
            command.Parameters.AddWithValue("@DepartmentID", If(CmbJobDepartment.SelectedValue, DBNull.Value))
            connection.Open()
            Dim dataReader As SqlDataReader = command.ExecuteReader()

            Dim DepartmentCount_Height As Int16 = 10
            Dim DepartmentCount_Width As Int16 = 60
            Dim newTopPos As Int16 = 0
            Dim newLeftPos As Int16 = 0
            Dim Sperator_height As Int16
            ' The second column of every department row is gathered into a comma-separated string,
            ' so the reader can be closed before any employee query runs.
            While (dataReader.Read())
                SearchValue = SearchValue & dataReader.Item(1).ToString & ","
            End While
            dataReader.Close()
            If SearchValue.Length > 0 Then
                ' Mid removes the trailing comma before splitting. For example, "4,7," becomes
                ' "4,7" and then two department keys.
                SearchValue = Mid(SearchValue, 1, SearchValue.Length - 1)
                sDepartments = Split(SearchValue, ",")
                Dim H_pos As Integer = 0

                For Each sDepartment As String In sDepartments

                    Dim sRumsPosLeft As Integer = 10
                    ' ''''''''''''''''''''عمل شريط علوي للاقسام

                    If CmbBranchName.SelectedValue = 0 Then
                        strSql = "Select EmployeeCode,EmployeeNameA,EmployeeNameE,DepartmentID,BranchID,GenderID,Active From ViewEmployessStatus  where BranchID<>''"
                    Else
                        strSql = "Select EmployeeCode,EmployeeNameA,EmployeeNameE,DepartmentID,BranchID,GenderID,Active From ViewEmployessStatus  where BranchID=@BranchID "
                    End If
                    ' Rows are spaced 55 pixels apart. For the first department H_pos = 0 + 0 + 10
                    ' = 10, so the label sits at (10,10) and H_pos becomes 10 + 45 = 55. The
                    ' second label then lands at 55 + 10 = 65.
                    H_pos = H_pos + newTopPos + DepartmentCount_Height
                    PictureBox = New System.Windows.Forms.Label
                    PictureBox.AutoSize = False
                    PictureBox.Size = New System.Drawing.Point(DepartmentCount_Width, DepartmentCount_Height)
                    PictureBox.Name = sDepartment
                    ' The label text comes from Departments through GetEnter4, using the Arabic
                    ' name column when currentLanguage is "ar-Sa" and the English column
                    ' otherwise.
                    If currentLanguage = "ar-Sa" Then
                        PictureBox.Text = Clsmain.GetEnter4("Departments", "DepartmentNameA", "DepartmentID", sDepartment)
                    Else
                        PictureBox.Text = Clsmain.GetEnter4("Departments", "DepartmentNameE", "DepartmentID", sDepartment)
                    End If

                    PictureBox.ForeColor = Color.Navy
                    PictureBox.BackColor = Color.LightYellow
                    PictureBox.Font = New System.Drawing.Font("Times New Roman", 11.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    PictureBox.TextAlign = ContentAlignment.MiddleCenter
                    ' This 90x50 size replaces the one set earlier, so every department label
                    ' spans x 10 to 100.
                    PictureBox.Size = New Size(90, 50)
                    PictureBox.RightToLeft = Windows.Forms.RightToLeft.No

                    PictureBox.Location = New Point(sRumsPosLeft, H_pos)
                    H_pos = H_pos + 50 - 5
                    PictureBox.BorderStyle = BorderStyle.FixedSingle
                    PictureBox.ImageAlign = ContentAlignment.TopCenter
                    Panel1.Controls.Add(PictureBox)

                    Sperator_height = 0

                    ' Only nonzero filter values add conditions. Gender is matched by list
                    ' position: index 1 adds GenderID = 1, index 2 adds GenderID = 2, and index 0
                    ' adds nothing.
                    If CmbNationality.SelectedValue <> 0 Then
                        strSql = strSql & " and Nationality = @Nationality "
                    End If
                    If CmbStatus.SelectedValue <> 0 Then
                        strSql = strSql & " and Status = @Status "
                    End If

                    If CmbGender.SelectedIndex <> 0 Then
                        If CmbGender.SelectedIndex = 1 Then
                            strSql = strSql & " and GenderID = 1"
                        ElseIf CmbGender.SelectedIndex = 2 Then
                            strSql = strSql & " and GenderID = 2"
                        End If
                    End If

                    ' The department condition and the ORDER BY go last so they follow every
                    ' optional clause. strSql is rebuilt from scratch for each department, so
                    ' clauses never pile up across iterations.
                    strSql = strSql & " and  DepartmentID=@DepartmentID order by EmployeeCode"
                    command = New SqlCommand(strSql, connection)
                    ' All four parameters are supplied whichever optional clauses were appended.
                    ' Combo values that are Nothing become DBNull.
                    command.Parameters.AddWithValue("@BranchID", If(CmbBranchName.SelectedValue, DBNull.Value))
                    command.Parameters.AddWithValue("@Nationality", If(CmbNationality.SelectedValue, DBNull.Value))
                    command.Parameters.AddWithValue("@Status", If(CmbStatus.SelectedValue, DBNull.Value))
                    command.Parameters.AddWithValue("@DepartmentID", sDepartment)
                    dataReader = command.ExecuteReader()
                    If dataReader.HasRows Then
                        Dim CarsCount_Height As Int16 = 80
                        Dim CarsCount_Width As Int16 = 60
                        Dim newCarsPos As Int16 = 0
                        ' The horizontal position restarts at 60 for each row, and each button
                        ' adds 60 before it is placed. The buttons therefore sit at x 120, 180,
                        ' 240 and so on, each 50 wide with 10-pixel gaps, clear of the label that
                        ' ends at 100.
                        sRumsPosLeft = Math.Abs(DepartmentCount_Width)

                        While (dataReader.Read())


                            Dim CarsToolTipData As New ToolTip
                            Dim PictureBox1 As System.Windows.Forms.Button
                            PictureBox1 = New System.Windows.Forms.Button
                            PictureBox1.Margin = New Padding(0)
                            PictureBox1.AutoSize = False
                            PictureBox1.Size = New System.Drawing.Point(CarsCount_Width, CarsCount_Height)
                            PictureBox1.TextAlign = ContentAlignment.BottomCenter
                            ' The employee code is both the caption and the button Name. The hover
                            ' and click handlers read the code back from Name.
                            PictureBox1.Text = dataReader.Item("EmployeeCode")
                            sRumsPosLeft = sRumsPosLeft + newCarsPos + CarsCount_Width
                            ' H_pos has already moved down by 45, so subtracting 45 puts the
                            ' buttons level with the row's label; for example, 55 - 45 = 10.
                            PictureBox1.Location = New Point(sRumsPosLeft, H_pos - 45)
                            PictureBox1.BackColor = Color.Transparent
                            PictureBox1.Name = dataReader.Item("EmployeeCode")
                            PictureBox1.RightToLeft = Windows.Forms.RightToLeft.No
                            PictureBox1.ForeColor = Color.White
                            PictureBox1.Font = New System.Drawing.Font("Tahoma", 7.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                            PictureBox1.Size = New Size(50, 50)
                            PictureBox1.TextAlign = ContentAlignment.BottomCenter
                            IDRoom = PictureBox1.Name
                            AddHandler PictureBox1.MouseHover, AddressOf AddMouseOvercarsToolTipData
                            AddHandler PictureBox1.Click, AddressOf DoubleClickRooms

                            PictureBox1.FlatStyle = FlatStyle.Popup

                            ' GenderID picks the man or woman image, and Active 0 or 1 picks a
                            ' green-yellow or pink background. Any other value leaves the button
                            ' transparent, with no image.
                            If dataReader.Item("GenderID") = "1" Then
                                PictureBox1.BackgroundImage = My.Resources.Man
                            ElseIf dataReader.Item("GenderID") = "2" Then
                                PictureBox1.BackgroundImage = My.Resources.Woman
                            End If
                            If dataReader.Item("Active") = "0" Then
                                PictureBox1.BackColor = Color.GreenYellow
                            ElseIf dataReader.Item("Active") = "1" Then
                                PictureBox1.BackColor = Color.Pink
                            End If

                            PictureBox1.BackgroundImageLayout = ImageLayout.Center
                            PictureBox1.Cursor = Cursors.Hand
                            PictureBox1.ImageAlign = ContentAlignment.TopCenter


                            Panel1.Controls.Add(PictureBox1)

                        End While
                    End If
                    dataReader.Close()
                Next
            End If
            connection.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opens a new FrmEmployee for the clicked employee as a child of this form's MDI parent, so
    ''' every click opens another instance.
    ''' </summary>
    Private Sub DoubleClickRooms(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim PictureBox As New System.Windows.Forms.Button
        PictureBox = CType(sender, System.Windows.Forms.Button)
        Dim Form As New FrmEmployee
        Form.MdiParent = Me.MdiParent
        Form.EmpID = PictureBox.Name
        Form.Show()
    End Sub
    ''' <summary>
    ''' Looks up the hovered employee's name and shows it on the shared tooltip for 3000 ms, falling
    ''' back to empty text if showing fails.
    ''' </summary>
    Private Sub AddMouseOvercarsToolTipData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim LeftPos As Int16
        Dim TopPos As Int16
        Dim PictureBox As New System.Windows.Forms.Button
        PictureBox = CType(sender, System.Windows.Forms.Button)
        Dim ToolTipText As String = ""
        ToolTipText = carsInfoInCarPlaneStr(PictureBox, True)
        Try

            Tolnits.Show(ToolTipText.ToString, PictureBox, 3000)
        Catch ex As Exception
            Tolnits.Show("", PictureBox, 3000)
        End Try

    End Sub
    ''' <summary>
    ''' Queries EmployeesDetails by the button's Name and returns EmployeeNameA from the first row
    ''' only. When no row matches it returns an empty string.
    ''' </summary>
    Public Function carsInfoInCarPlaneStr(ByVal ChkBx As Button, ByVal withDue As Boolean) As String
        Dim Str As String = String.Empty

        Dim Constr As New SqlConnection
        Constr.ConnectionString = SqlConstring
        Dim sqlString As String = "Select * from EmployeesDetails Where EmployeeCode=@EmployeeCode"
        Dim cmd As New SqlCommand(sqlString, Constr)
        cmd.Parameters.AddWithValue("@EmployeeCode", ChkBx.Name)
        Constr.Open()
        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.HasRows Then
            While (dr.Read())
                Dim bal As String = ""
                bal = dr.Item("EmployeeNameA").ToString
                Str = bal
                Exit While
            End While
        End If
        dr.Close()
        Constr.Close()
        Return Str
    End Function
    Private Sub BtnShow_Click(sender As Object, e As EventArgs)
        Dim Str As Integer = 1
        Do While Str <> 0
            For Each ctl As Control In Me.Controls
                Str = 0
                If TypeOf ctl Is Panel Then
                    If ctl.Name = "Panel1" Then
                        Continue For
                    Else
                        Str = Str + 1
                        ctl.Dispose()
                    End If
                ElseIf TypeOf ctl Is Button Then
                    If ctl.Name = "BtnShow" Then
                        Continue For
                    Else
                        Str = Str + 1
                        ctl.Dispose()
                    End If

                ElseIf TypeOf ctl Is Label Then
                    If ctl.Name = "Label1" Or ctl.Name = "Label8" Or ctl.Name = "Label3" Or ctl.Name = "Label4" Or ctl.Name = "Label6" Then
                        Continue For
                    Else
                        Str = Str + 1
                        ctl.Dispose()
                    End If
                End If
            Next ctl
        Loop
        BuildRoomsPlan()

    End Sub

    Private Sub CmbJobDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbJobDepartment.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user choices, so the assignments in FillComboBoxes
    ''' trigger no redraw; the same holds for the other combos below.
    ''' </summary>
    Private Sub CmbJobDepartment_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbJobDepartment.SelectionChangeCommitted
        BuildRoomsPlan()
    End Sub

    Private Sub CmbGender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGender.SelectedIndexChanged
    End Sub

    Private Sub CmbGender_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbGender.SelectionChangeCommitted
        BuildRoomsPlan()

    End Sub

    Private Sub CmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStatus.SelectedIndexChanged

    End Sub

    Private Sub CmbStatus_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbStatus.SelectionChangeCommitted
        BuildRoomsPlan()

    End Sub

    Private Sub CmbNationality_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbNationality.SelectionChangeCommitted
        BuildRoomsPlan()
    End Sub

    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        BuildRoomsPlan()

    End Sub

    ''' <summary>
    ''' The first draw happens here, after Load has filled the filters, so the initial map already
    ''' reflects the default branch.
    ''' </summary>
    Private Sub FrmEmployessMap_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        BuildRoomsPlan()

    End Sub
End Class
