' Backs a settings form. It writes calendar and date-format values to the current user's registry,
' filters keystrokes in numeric text boxes, and reloads the form's data through FillData when the
' form is shown and on every tab change. It also sets the PostAuto column of DGVPOST from one
' checkbox, passes a chosen folder to BackupBath, and lists a server's user databases into a list
' object supplied by the caller.
Imports Classes.Convert
Imports System.Math
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class FrmOptionsSystem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ''' Chang dttc calndar
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CangeLang()
        ' Index 0 writes one calendar type with year-first long and short date patterns, and any
        ' other index writes the other type with day-first patterns, all under the current user's
        ' international settings.
        If DUCalendar.SelectedIndex = 0 Then
            Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCalendarType", "2")
            Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sLongDate", "yyyy/MM/dd")
            Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortDate", "yyyy/MM/dd")
        Else
            Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCalendarType", "23")
            Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sLongDate", "dd/MM/yyyy")
            Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortDate", "dd/MM/yyyy")
        End If
        ' Written on both branches, so NumShape is set to "1" whichever calendar is chosen.
        Clsmain.WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "NumShape", "1")
    End Sub

#Region "BUTTONS AND Navigation"

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub TxtDueInvoice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDayPostNo.KeyPress, TxtDueInvoice.KeyPress, TxtPayInstallNo.KeyPress, TxtDayChange.KeyPress, TxtReturnInvoice.KeyPress
        ' Codes 13 (Enter), 0 and 8 (Backspace) pass untouched. Any other character passes only if
        ' IsNumeric accepts it, so a single digit gets through and letters are swallowed.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 0 AndAlso Not Asc(e.KeyChar) = 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub FrmOptionsSystem_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' FillData runs here and again on each tab change, so it runs many times during the form's
        ' life.
        FillData()
    End Sub


    Private Sub TxtBackupPath_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBackupPath.KeyPress
        ' Only Backspace (8) is let through, so the path can be shortened but not typed in.
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

#End Region

    Private Sub TxtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBookDay.KeyPress
        ' Digits (48–57), '.' (46) and Backspace (8) fall into empty branches and pass. The '%'
        ' key (37) passes as well, and everything else is swallowed.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        ElseIf Asc(e.KeyChar) = 37 Then 'Key=Shift+5
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CmbPrice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPrice.SelectedIndexChanged
    End Sub



    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        FillData()
    End Sub

    Private Sub ChkPost_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPost.CheckedChanged

    End Sub
    Private Sub SelectALLTrue()
        Dim row As DataGridViewRow
        ' The same PostAuto value goes into every row, so the whole grid matches one state.
        For Each row In DGVPOST.Rows
            row.Cells("PostAuto").Value = True
        Next

    End Sub
    Private Sub SelectALLFalse()
        Dim row As DataGridViewRow
        For Each row In DGVPOST.Rows
            row.Cells("PostAuto").Value = False
        Next

    End Sub


    Private Sub ChkPost_Click(sender As Object, e As EventArgs) Handles ChkPost.Click
        ' Click fires after Checked has already toggled, so the grid follows the box's new state.
        If ChkPost.Checked = True Then
            SelectALLTrue()
        Else
            SelectALLFalse()
        End If

    End Sub

    Private Sub BtnArchive_Click(sender As Object, e As EventArgs) Handles BtnArchive.Click
        Try
            Dim fbd As New FolderBrowserDialog
            With fbd
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "c:\windows"
                .Description = Clsmain.GetMsg("SelectPlasecopyN")
                ' A folder is passed to BackupBath with "1" only when the dialog returns OK.
                ' Cancel leaves everything unchanged.
                If .ShowDialog = DialogResult.OK Then
                    BackupBath(.SelectedPath, "1")
                End If
            End With

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtSalesTax_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtSalesTax.KeyPress
        ' Lets digits, '.' and Backspace through, unlike TxtBookDay, which also accepts '%'.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub


    Private Sub TxtSalesTax_Leave(sender As Object, e As EventArgs) Handles TxtSalesTax.Leave
        ' Val reads only the leading number, so "150" becomes 0, "100" stays, and "abc" reads as 0
        ' and stays.
        If Val(TxtSalesTax.Text) > 100 Then
            TxtSalesTax.Text = 0
        End If
    End Sub

    Private Sub BindDatabaseNames(ByVal SqlAuth As Boolean, ByVal cmbDataBase1 As Object)
        Me.ListBoxNameDataBase.Items.Clear()
        Me.ListBoxNameDataBase.Items.Remove(Me.ListBoxNameDataBase.DisplayMember)

        Try
            Dim cnStr1 As New SqlConnection
            Dim strSel As String = ""
            Dim DS As New DataSet
            Dim mm As String = ""
            ' AppTyp 0 connects with Windows integrated security and 1 with the stored remote
            ' login. The empty DataBase= leaves the login's default database in use.
            If AppTyp = 0 Then
                cnStr1 = New SqlConnection("Server=" & DbPath & ";DataBase=;Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                cnStr1 = New SqlConnection("Server=" & DbPath & ";DataBase=;User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")
            End If

            ' In SQL Server, database_id values 1 to 4 are the system databases, so only user
            ' databases are listed, sorted by name.
            strSel = "SELECT * FROM sys.databases d WHERE d.database_id > 4 order by name"
            Dim sqlAdp As New SqlDataAdapter(strSel, cnStr1)

            DS.Clear()
            ' Fill opens and closes the connection itself, so no explicit Open is needed.
            sqlAdp.Fill(DS, "T")
            ' Items.add is late bound on the Object parameter, so any control with an Items
            ' collection can receive the names.
            For i As Integer = 0 To DS.Tables("T").Rows.Count - 1
                With cmbDataBase1.Items
                    .add(DS.Tables("T").Rows(i)!name)
                End With
            Next
            sqlAdp.Dispose()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same digit, '.' and Backspace filter to these four boxes.
    ''' </summary>
    Private Sub TxtOpOne_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCloOne.KeyPress, TxtOpOne.KeyPress, TxtOpTwo.KeyPress, TxtCloTwo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TabPage7_Click(sender As Object, e As EventArgs) Handles TabPage7.Click

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

        Dim appObj As String = "http://vendor.example/Contact.aspx"
        Process.Start(appObj)

    End Sub


    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged

    End Sub


    Private Sub ChkZacatApproved_CheckedChanged(sender As Object, e As EventArgs) Handles ChkZacatApproved.CheckedChanged
        ' CmbTypeApprovedTax stays enabled only while ChkZacatApproved is checked.
        If ChkZacatApproved.Checked = True Then
            CmbTypeApprovedTax.Enabled = True
        Else
            CmbTypeApprovedTax.Enabled = False

        End If
    End Sub


End Class
