' Attaches an image or file to one accounting document, identified by DocNoR and FrmR, and lists
' that document's existing attachments from the DocumentArchive table. On load the form reads the
' archive folder from system settings, then LoadDoc fills the grid. A picked file, a WIA scan or a
' hand-drawn signature each fill the path and title boxes. BtnSave renders the drawing to a jpg
' only when T is "1" and the picture box is enabled, then passes the title and path to
' SaveDocmentArchvie. mousePath is shared by the mouse handlers, Paint and the reset steps, and
' grid clicks either reopen or delete stored rows, with a delete reloading the grid.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports Classes.clsMainTr
Imports Classes
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Math


Public Class FrmScanerDoc
    ''' <summary>
    ''' Set by the opening form before Load runs; LoadDoc filters on both, and GetTitlAuto builds
    ''' the title from them.
    ''' </summary>
    Public DocNoR As String = ""
    Public FrmR As String = ""
    ''' <summary>
    ''' Archive root read in Load; while it is empty, the add, scan and sign buttons stop with a
    ''' message before doing anything else.
    ''' </summary>
    Dim FolderA As String = ""
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions

    Private WithEvents _PrintDocument As PrintDocument = New PrintDocument
    Dim _PrintDialog As New PrintDialog
    Dim _PrintPreviewDialog As New PrintPreviewDialog
    Dim _PageSetupDialog As New PageSetupDialog

    ''' <summary>
    ''' Holds every signature stroke drawn since the last reset; the add and scan buttons clear it.
    ''' </summary>
    Dim mousePath As GraphicsPath = New GraphicsPath()
    Dim myAlpha As Integer = 100
    Dim myUserColor As Color
    Dim myPenWidth As Single = 2.0F

    ''' <summary>
    ''' "1" after the sign button, "0" after add or scan; BtnSave draws the picture to disk only
    ''' when this is "1".
    ''' </summary>
    Dim T As String = "0"
    ''' <summary>
    ''' Reused across reloads, so LoadDoc clears it before each Fill.
    ''' </summary>
    Dim Tb As New DataTable

    'Declare local variable Ad as a new SqlDataAdapter to access the database 
    Dim Ad As SqlDataAdapter
    'Declare a variable cmd to build SQL commands 
    Dim cmd As SqlCommandBuilder
    Private WithEvents sf As SmartForm

    ''' <summary>
    ''' Disables drawing, so a picked file never gets strokes rendered over it on save.
    ''' </summary>
    Private Sub BtnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddFile.Click
        Try
            T = "0"
            pictureBox1.Enabled = False
            mousePath.Reset()
            pictureBox1.Invalidate()
            If FolderA = "" Then
                MessageBox.Show(Clsmain.GetMsg("ZSelectFolderImage"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If


            OpenFileDialog1.Filter = "Image Files (*.bmp;*.jpg;*.jpeg;*.GIF)|*.bmp;*.jpg;*.jpeg;*.GIF|PNG files (*.png)|*.png|text files (*.text)|*.txt|doc files (*.doc)|*.doc|pdf files (*.pdf)|*.pdf|Excel files (*.xlt)|*.xlt"
            OpenFileDialog1.Multiselect = False
            OpenFileDialog1.AddExtension = True
            OpenFileDialog1.ValidateNames = True
            OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' The result of ShowDialog is not checked. On Cancel the FileName keeps its last
            ' value, and the path box keeps whatever it already held.
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                TxtDocumentPath.Text = OpenFileDialog1.FileName
            End If
            Dim NewPath2 As String = FolderA

            If Not System.IO.Directory.Exists(FolderA) Then
                System.IO.Directory.CreateDirectory(FolderA)
            End If

            ' The loop keeps only the last segment, so "C:\a\b.jpg" leaves StrName as "b.jpg"
            ' before it is renamed.
            Dim NewName3 As Object = TxtDocumentPath.Text.Split("\")
            Dim ShowItem As Integer
            Dim StrName As String = ""
            For ShowItem = 0 To NewName3.length - 1
                StrName = NewName3(ShowItem)
            Next
            StrName = Clsmain.getRandomRename(StrName)
            With pictureBox1
                ' Picking a non-image type such as pdf makes FromFile throw; the outer Catch then
                ' ends the handler silently, skipping the copy and the title.
                .BackgroundImage = System.Drawing.Image.FromFile(TxtDocumentPath.Text)
                .Tag = ""
            End With

            Try
                Dim fsoo As Scripting.FileSystemObject = New Scripting.FileSystemObject
                ' Overwrite is False, so an existing target raises the message, but the title is
                ' still filled. TxtDocumentPath keeps the source path, not the copy.
                fsoo.CopyFile(TxtDocumentPath.Text, NewPath2 + "\" + StrName, False)
                fsoo = Nothing
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("ShowDocRe"), Clsmain.GetMsg("HeaderRepN"))
            End Try

            GetTitlAuto()
            TxtTitel.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' FrmR is compared numerically. For example, FrmR "5", BranchID 3 and DocNoR "120" give
    ''' "PurchaseInvoiceNo_3_120"; values 8, 9 or any unlisted number leave the title unchanged.
    ''' </summary>
    Sub GetTitlAuto()
        If FrmR = 1 Then
            TxtTitel.Text = "GaidEntryNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 2 Then
            TxtTitel.Text = "PaymentVouchersNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 3 Then
            TxtTitel.Text = "ReceiptVouchersNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 4 Then
            TxtTitel.Text = "DiscountVouchersNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 5 Then
            TxtTitel.Text = "PurchaseInvoiceNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 6 Then
            TxtTitel.Text = "SalesInvoiceNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 7 Then
            TxtTitel.Text = "PromissoryVouchersNo_" & ModBaiscData.BranchID & "_" & DocNoR
        ElseIf FrmR = 10 Then
            TxtTitel.Text = "BankDepositesNo_" & ModBaiscData.BranchID & "_" & DocNoR
        End If
    End Sub

    ''' <summary>
    ''' Enables drawing over the scan, but T is "0", so BtnSave will not render any strokes.
    ''' </summary>
    Private Sub BtnScanerFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnScanerFile.Click
        T = "0"
        pictureBox1.Enabled = True
        mousePath.Reset()
        pictureBox1.Invalidate()

        If FolderA = "" Then
            MessageBox.Show(Clsmain.GetMsg("ZSelectFolderImage"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim strStartWith As String = "\Scanned-"
        Dim strDirectory As String = FolderA
        Dim strFilter As String = "jpg: JPEG Image |*jpg"
        Dim strDialogTitle As String = "Save scanned image..."
        Dim strDefaultFilename As String = ""
        Dim iDefaultIndex As Integer = 1
        ' Candidate names count upward from 1 with nine-digit zero padding, e.g.
        ' "\Scanned-000000001.jpg" appended to FolderA.
        Dim fileName As String = strDirectory & strStartWith & Format(iDefaultIndex, "000000000") & ".jpg"

        If Not My.Computer.FileSystem.DirectoryExists(strDirectory) Then
            My.Computer.FileSystem.CreateDirectory(strDirectory)
        End If
        ' The loop runs once per file in the folder and bumps the index while the candidate
        ' exists. With Scanned-000000001 and 000000002 present it ends at 000000003, and there are
        ' always enough passes to step over every consecutive taken name.
        For Each f As String In My.Computer.FileSystem.GetFiles(strDirectory)
            If My.Computer.FileSystem.FileExists(fileName) Then
                iDefaultIndex = iDefaultIndex + 1
                fileName = strDirectory & strStartWith & Format(iDefaultIndex, "000000000") & ".jpg"
            End If
        Next
        Try ' required in case the user clicks Cancel in the ShowAcquireImage
            Dim dlg As WIA.CommonDialog = New WIA.CommonDialog
            Dim img As WIA.ImageFile = New WIA.ImageFile
            Dim imgExt As String = "."
            Dim imgIndex As Integer = 1

            ' The following code quickly acquires an image based on the
            ' indicated scanner's default values (usually color, detailed)
            ' with the modal UI dialogs.
            img = dlg.ShowAcquireImage(WIA.WiaDeviceType.ScannerDeviceType,
                WIA.WiaImageIntent.ColorIntent,
                WIA.WiaImageBias.MinimizeSize, "{00000000-0000-0000-0000-000000000000}",
                True, True, False)
            ' File extensions are offered in various formats, depending
            ' on your usage. If the image has a normal extension such as
            ' jpg for a JPEG file, it will already have the leading period.
            imgExt = img.FileExtension
            ' The image is written under the probed name before it is shown, so the path box
            ' points at a real file.
            img.SaveFile(fileName)

            System.Windows.Forms.Application.DoEvents() 'win form widget exposure
            dlg = Nothing
            img = Nothing

            TxtDocumentPath.Text = fileName
            With pictureBox1
                .BackgroundImage = System.Drawing.Image.FromFile(fileName)
                ' Tag holds the scanned file's path; the add-file path sets it to an empty string.
                .Tag = fileName
            End With

            GetTitlAuto()
            TxtTitel.Focus()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' ShowD and DeDoc are constant caption columns filled from localized text; CellContentClick
    ''' matches them by name to open or delete a row.
    ''' </summary>
    Private Sub LoadDoc()
        Ad = New SqlDataAdapter("Select ID,TitelDoc,DateInsert,@ShowText as ShowD,PathDoc,ImageDoc,@DeleteText as DeDoc from DocumentArchive where DocNo =@DocNo and FrmValue=@FrmValue", ModBaiscData.SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ShowText", Clsmain.GetMsg("Show") & "")
        Ad.SelectCommand.Parameters.AddWithValue("@DeleteText", Clsmain.GetMsg("Delete") & "")
        Ad.SelectCommand.Parameters.AddWithValue("@DocNo", DocNoR & "")
        Ad.SelectCommand.Parameters.AddWithValue("@FrmValue", FrmR & "")
        ' Setup the adapter to build the tables to know what exactly to do with the tables and to how to access the database 
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        ' Clear the table so the item isn't found on two tables 
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
    End Sub
    ''' <summary>
    ''' The folder must be read before LoadDoc, because the grid handlers prefix stored paths with
    ''' FolderA.
    ''' </summary>
    Private Sub FrmScanerDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ModBaiscData.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModBaiscData.UserLoginID, "BranchID", ModBaiscData.BranchID)

        FolderA = Clsmain.GetEnter2("SettingSystem", "PathArchiveDoc")

        LoadDoc()

    End Sub

    ''' <summary>
    ''' Sets TxtID, so a later save passes the existing ID to SaveDocmentArchvie instead of an empty
    ''' one.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        TabControl1.SelectedIndex = 0
        TxtID.Text = DataGridView1.CurrentRow.Cells("ID").Value.ToString
        TxtTitel.Text = DataGridView1.CurrentRow.Cells("TitelDoc").Value.ToString
        ' FolderA and PathDoc are joined with no separator added.
        TxtDocumentPath.Text = FolderA & DataGridView1.CurrentRow.Cells("PathDoc").Value.ToString
        SHOWPHOTOITEMS(TxtID.Text)

        TxtTitel.Focus()
    End Sub
    ''' <summary>
    ''' Loads the stored blob for one ID into the foreground Image, which draws over any
    ''' BackgroundImage. A missing ID or null blob makes the cast or Length throw; the Catch then
    ''' leaves the picture as it was.
    ''' </summary>
    Sub SHOWPHOTOITEMS(ByVal IDR As String)
        Try
            Dim _Constr As New SqlConnection
            _Constr.ConnectionString = ModBaiscData.SqlConstring
            Dim _SQLSTR As String = "SELECT ImageDoc FROM DocumentArchive WHERE ID = @ID"

            If _Constr.State = ConnectionState.Open Then _Constr.Close()
            _Constr.Open()
            Dim _ComImg As SqlCommand = New SqlCommand(_SQLSTR, _Constr)
            _ComImg.Parameters.AddWithValue("@ID", IDR & "")
            Dim Bytess As Byte() = _ComImg.ExecuteScalar
            If Bytess.Length > 0 Then
                Dim _MStreamIMG As New IO.MemoryStream(Bytess, True)
                _MStreamIMG.Write(Bytess, 0, Bytess.Length)
                pictureBox1.Image = New Bitmap(_MStreamIMG)
                _MStreamIMG.Close()
            End If
            _Constr.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers column S from 1 over all rows except the new-row placeholder each time rows are
    ''' added, so numbering restarts cleanly after every reload.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim RowNumber As Integer = 1
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.IsNewRow Then
                    Continue For
                End If

                row.Cells("S").Value = RowNumber
                RowNumber += 1
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Escape closes the form; the function falls through with the default False, so all other keys
    ''' are processed normally.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' With FolderA "D:\Arch" and title "SalesInvoiceNo_2_55", the signature is saved as
    ''' "D:\Arch\SalesInvoiceNo_2_55.jpg", replacing any file with that name.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If T = "1" Then
            If pictureBox1.Enabled = True Then
                TxtDocumentPath.Text = FolderA & "\" & TxtTitel.Text & ".jpg"
                ' DrawToBitmap captures the client area as painted, including the background image
                ' and the mousePath strokes.
                Dim bm As New Bitmap(pictureBox1.ClientSize.Width, pictureBox1.ClientSize.Height)
                pictureBox1.DrawToBitmap(bm, pictureBox1.ClientRectangle)
                bm.Save(TxtDocumentPath.Text)
            End If
        End If

        BtnSaveArchive()
    End Sub
    ''' <summary>
    ''' The title is checked before the path; both must be non-blank. TxtID is empty for a new
    ''' attachment, and the form closes after saving.
    ''' </summary>
    Sub BtnSaveArchive()
        If TxtTitel.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("TitelFile"), Clsmain.GetMsg("HeaderRepN"))
            TxtTitel.Focus()
            Exit Sub
        End If

        If TxtDocumentPath.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFile"), Clsmain.GetMsg("HeaderRepN"))
            TxtTitel.Focus()
            Exit Sub
        End If
        Clsmain.SaveDocmentArchvie(DocNoR, TxtTitel.Text, "", FrmR, TxtDocumentPath.Text, TxtID.Text)
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the path to the shell, which opens it with the associated application; any failure is
    ''' ignored.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Try
            Dim FileP As String = TxtDocumentPath.Text

            Process.Start(FileP)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Option Compare Text makes the column-name checks case-insensitive; clicks on the header
    ''' column index -1 are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Try
            Dim indexC As Integer = e.ColumnIndex
            If indexC > -1 Then
                If sender.Columns(e.ColumnIndex).Name = "ShowD" Then
                    ' For "ShowD", the blob held in the grid row is written back under FolderA &
                    ' PathDoc and then opened, so the stored copy is shown even if the folder file
                    ' is gone.
                    Dim Mybit() As Byte = CType((DataGridView1.Rows(e.RowIndex).Cells("ImageDoc").Value), Byte())
                    Dim str2Title As String = FolderA & DataGridView1.Rows(e.RowIndex).Cells("PathDoc").Value
                    If Not System.IO.Directory.Exists(FolderA) Then
                        System.IO.Directory.CreateDirectory(FolderA)
                    End If
                    If Not Mybit Is Nothing Then
                        Using FS As New System.IO.FileStream(str2Title, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                            FS.Write(Mybit, 0, Mybit.Length)
                            FS.Flush()
                            FS.Close()
                        End Using
                        Process.Start(str2Title)
                        Exit Sub
                    End If
                ElseIf sender.Columns(e.ColumnIndex).Name = "DeDoc" Then
                    ' For "DeDoc", the row is deleted at once, with no confirmation.
                    DeleteDocmentArchvie(DataGridView1.Rows(e.RowIndex).Cells("ID").Value)
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row by ID and reloads the grid only when a row was actually removed; errors are
    ''' ignored and no value is returned.
    ''' </summary>
    Function DeleteDocmentArchvie(ByVal IDR As String)
        Try


            Dim _ConnectionString As New SqlConnection
            _ConnectionString.ConnectionString = ModBaiscData.SqlConstring

            If _ConnectionString.State = ConnectionState.Closed Then _ConnectionString.Open()
            Dim _Command As New SqlCommand
            With _Command
                .Connection = _ConnectionString
                .CommandType = CommandType.Text
                .Parameters.Clear()

                .CommandText = "Delete from DocumentArchive where ID=@ID"
                .Parameters.AddWithValue("@ID", IDR & "")
                Dim R As Integer = .ExecuteNonQuery()
                If R > 0 Then
                    LoadDoc()
                End If
                .Dispose()
            End With
            _ConnectionString.Close()
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' T is set before the folder check, so it stays "1" even when the handler exits early.
    ''' </summary>
    Private Sub BtnSigin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSigin.Click
        T = "1"
        If FolderA = "" Then
            MessageBox.Show(Clsmain.GetMsg("ZSelectFolderImage"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        GetTitlAuto()
        pictureBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' Starting a new figure keeps each press-drag-release stroke separate instead of joining it to
    ''' the previous stroke's end.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureBox1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            mousePath.StartFigure()
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureBox1.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Try
                ' Each move adds a zero-length segment at the cursor; within one figure,
                ' GraphicsPath links consecutive segments, so the points form a continuous
                ' polyline.
                mousePath.AddLine(e.X, e.Y, e.X, e.Y)
            Catch ex As Exception
                MsgBox("No way, Hose!")
            End Try
        End If
        ' Invalidate runs on every move, even with no button down, forcing Paint to redraw the
        ' whole path.
        pictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Alpha 100 of 255 gives semi-transparent black at myPenWidth pixels, and the entire path is
    ''' redrawn on each paint.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pictureBox1.Paint
        Try
            myUserColor = Color.Black
            myAlpha = 100
            Dim userPen As Pen = New Pen(Color.FromArgb(myAlpha, myUserColor), myPenWidth)
            e.Graphics.DrawPath(userPen, mousePath)
            e.Graphics.Save()
        Catch ex As Exception

        End Try
    End Sub
End Class
