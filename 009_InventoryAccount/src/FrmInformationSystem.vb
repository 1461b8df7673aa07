' Fills an information form with the database name and location, values read by ClsReg, the
' machine name, the active financial year and the copy's status. On load,
' ClsReg.GetInformationSystem runs first, so its CPU and MAT values are set before the labels read
' them and before ShowFile passes them to the online lookup. Pressing F4 runs ShowYear and
' ShowFile again, and Escape closes the form. Any exception in these methods is caught and
' dropped, so the labels keep whatever text they already had.
Imports Classes
Imports System.Data.SqlClient

Imports Newtonsoft.Json
Public Class FrmInformationSystem
    Dim Clsmain As New ClsClasses
    Dim ClsReg As New ClsRegisteration

    Private Sub FrmInformationSystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ClsReg.GetInformationSystem()

            LBLFileName.Text = DBName
            LblLoction.Text = DbPath
            LBLCPU.Text = ClsReg.CPU
            LBLMP.Text = ClsReg.MAT
            LBLMyComputer.Text = My.Computer.Name
            ShowYear()
            ShowFile()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub ShowYear()
        Try
            Dim oconn As New SqlConnection
            oconn.ConnectionString = SqlConstring
            Dim ocmd As New SqlCommand
            ocmd.Connection = oconn

            oconn.Open()

            ' Only the first row with Status 'True' is read; if no row matches, the year labels
            ' keep their previous text.
            ocmd.CommandText = "Select * from FinancialYear where Status='True'"
            Dim orders As SqlDataReader = ocmd.ExecuteReader()
            If orders.Read() Then
                LBLYearName.Text = orders("FinancialName").ToString
                LblBeginYear.Text = orders("BeginingFYGr").ToString
                LblEndYear.Text = orders("EndingFYGr").ToString
            End If
            orders.Close()

            ocmd.Dispose()
            oconn.Close()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub ShowFile()
        Try


            ' Placeholders are set first, so any mode that gets no online details, or an exception
            ' part-way through, leaves "-" and "0" showing.
            LBLEndSupport.Text = "-"
            LBLSupport.Text = "-"
            LblCustomerNo.Text = "-"
            lblAmount.Text = "0"
            ' Tdemo is converted with Val, so the values 0, 1 and 2 choose the status message; any
            ' other value leaves the status label unchanged.
            If Val(Tdemo) = 0 Then

                LBLFileStatus.Text = Clsmain.GetMsg("DemoN")
                LBLEndSupport.Text = "-"
                LBLSupport.Text = "-"

            ElseIf Val(Tdemo) = 1 Then
                LBLFileStatus.Text = Clsmain.GetMsg("OriginalCopy")

                ' Online details are fetched only when a connection is found; otherwise the
                ' placeholders stay.
                If Clsmain.ConnectToInternet = True Then
                    Dim dt As New DataTable()
                    Dim APIJasonDetail As String
                    APIJasonDetail = Clsmain.GETAPIINFORMATIONKEY(ClsReg.InNo, ClsReg.InDate, ClsReg.InKeyNo, LBLCPU.Text, LBLMP.Text, 1)
                    ' Only row 0 of the returned table is used; an empty result throws, and the
                    ' exception is swallowed below.
                    dt = JsonConvert.DeserializeObject(Of DataTable)(APIJasonDetail)
                    ' Support ends one year after the DateNew value.
                    Dim totalDate As Date = DateAdd("yyyy", 1, dt.Rows(0)("DateNew").ToString)
                    LBLEndSupport.Text = Format(totalDate, "yyyy/MM/dd")
                    ' Val keeps only the leading number, so a Total of "150" shows " # 150 # ".
                    lblAmount.Text = " # " & Val(dt.Rows(0)("Total").ToString) & " # "
                    ' Formatting today and converting it back to a Date drops the time of day, so
                    ' the check is by date only, and support counts as finished on the end day
                    ' itself.
                    Dim dateToDay As Date = Format(Now, "yyyy/MM/dd")

                    If dateToDay >= LBLEndSupport.Text Then
                        LBLSupport.Text = Clsmain.GetMsg("SupportFinished")
                        LBLSupport.ForeColor = Color.Red
                        PictureBox1.Image = My.Resources.ImFalse
                    Else
                        LBLSupport.Text = Clsmain.GetMsg("SupportCon")
                        LBLSupport.ForeColor = Color.Green
                        PictureBox1.Image = My.Resources.ImTrue
                    End If

                    LblCustomerNo.Text = dt.Rows(0)("UserName").ToString
                End If


            ElseIf Val(Tdemo) = 2 Then
                LBLFileStatus.Text = Clsmain.GetMsg("DemoFinished")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Overrides key handling so that F4 reloads the year and status and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        ElseIf keyData = Keys.F4 Then
            ShowYear()
            ShowFile()
        End If
    End Function
End Class
