' Shows the rows of the SettingColor table in a grid so the user can pick a color for each row. On
' Load, every row is read from the database and bound to the grid. Binding fires RowsAdded, which
' paints each preview cell from its stored color string. On Shown, row headers are labelled by the
' current language. Clicking the AddColor column opens a color dialog, and the default button
' resets every row. Nothing is saved until the form closes, when each row's NameColor is written
' back by ID.
Imports System.Data.SqlClient
Imports ExtendedRichTextBox
Public Class FrmColorSetting
    ''' <summary>
    ''' Enter moves focus to the next control as Tab would. Escape closes the form, which runs the
    ''' save in FormClosed.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        ElseIf keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Closing the form by any route, Escape included, is the only place grid edits reach the
    ''' database.
    ''' </summary>
    Private Sub FrmColorSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call UPDATERECORD()
    End Sub

    ''' <summary>
    ''' Sends one UPDATE per data row, keyed by ID, whether or not that row changed. An exception
    ''' ends the loop and is swallowed, so later rows are left unsaved.
    ''' </summary>
    Private Sub UPDATERECORD()
        Dim cn As SqlConnection = New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As SqlCommand = New SqlCommand
        cmd.Connection = cn
        ' 1 is CommandType.Text, so CommandText is run as plain SQL.
        cmd.CommandType = 1
        Dim reccount As Integer
        Try
            With cmd
                .Parameters.Clear()
                For Each r As DataGridViewRow In DataGridView1.Rows()
                    If Not r.IsNewRow Then
                        .CommandText = "Update SettingColor set NameColor =@NameColor where ID=@ID"
                        ' The same command object is reused for every row, so the previous row's
                        ' parameters must be removed first.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@NameColor", r.Cells("NameColor").Value)
                        .Parameters.AddWithValue("@ID", r.Cells("ID").Value)
                        reccount = .ExecuteNonQuery()
                    End If
                Next
            End With
        Catch ex As Exception

        End Try
        cmd.Dispose()
        cn.Close()
    End Sub

    Private Sub FrmColorSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDisplayColor()
    End Sub

    ''' <summary>
    ''' Binds a new DataSet's first table to the grid. Adding the rows fires RowsAdded, which colors
    ''' the preview cells.
    ''' </summary>
    Private Sub LoadDisplayColor()
        Try
            Dim ds As New DataSet
            Dim sql As String
            Dim connect As New SqlConnection
            connect.ConnectionString = SqlConstring
            If connect.State = ConnectionState.Closed Then
                connect.Open()
            End If
            Dim dataAdp As SqlDataAdapter
            sql = "SELECT * FROM SettingColor"
            dataAdp = New SqlDataAdapter(sql, connect)
            ds.Clear()
            dataAdp.Fill(ds, "SettingColor")
            DataGridView1.DataSource = ds.Tables(0)
            dataAdp.Dispose()
            connect.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets each row header from NameValue for ar-Sa or from NameValueEng for en-Us. Any other
    ''' language leaves the headers as they are. A cell holding Nothing throws, and every row after
    ''' it goes unlabelled.
    ''' </summary>
    Private Sub FillData()
        Try
            For Each r As DataGridViewRow In DataGridView1.Rows()
                If Not r.IsNewRow Then
                    If currentLanguage = "ar-Sa" Then
                        r.HeaderCell.Value = r.Cells("NameValue").Value.ToString
                    ElseIf currentLanguage = "en-Us" Then
                        r.HeaderCell.Value = r.Cells("NameValueEng").Value.ToString
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmColorSetting_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call FillData()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Only clicks in the AddColor column do anything, and cancelling the dialog leaves the row
        ' unchanged.
        If e.ColumnIndex = Me.DataGridView1.Columns("AddColor").Index.ToString Then
            If Not ColorDialog1.ShowDialog() = DialogResult.Cancel Then
                Dim color As System.Drawing.ColorConverter = New System.Drawing.ColorConverter()
                ' Stores the color as converter text, then parses that same text back to paint the
                ' preview, so the preview always matches what will be saved.
                DataGridView1.CurrentRow.Cells.Item("NameColor").Value = color.ConvertToString(ColorDialog1.Color)
                DataGridView1.CurrentRow.Cells.Item("NameColorShow").Style.BackColor = color.ConvertFromString(CStr(DataGridView1.CurrentRow.Cells.Item("NameColor").Value))
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub
    ''' <summary>
    ''' Every added row repaints all rows, not just the new ones. An empty NameColor gets the
    ''' default string that BtnDefualt also uses.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Dim color As System.Drawing.ColorConverter
        Try
            color = New System.Drawing.ColorConverter()
            For Each r As DataGridViewRow In DataGridView1.Rows
                If Not r.IsNewRow Then
                    If Not r.Cells("NameColor").Value.ToString = "" Then
                        r.Cells.Item("NameColorShow").Style.BackColor = color.ConvertFromString(r.Cells("NameColor").Value.ToString)
                    Else
                        r.Cells.Item("NameColorShow").Style.BackColor = color.ConvertFromString("224; 224; 224")
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the grid. The new values are saved when the form closes.
    ''' </summary>
    Private Sub BtnDefualt_Click(sender As Object, e As EventArgs) Handles BtnDefualt.Click
        For Each r As DataGridViewRow In DataGridView1.Rows()
            If Not r.IsNewRow Then
                Dim color As System.Drawing.ColorConverter = New System.Drawing.ColorConverter()
                r.Cells("NameColor").Value = "224; 224; 224"
                r.Cells("NameColorShow").Style.BackColor = color.ConvertFromString(r.Cells("NameColor").Value.ToString)
            End If
        Next
    End Sub
End Class
