<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDisplayCashier
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDisplayCashier))
    Me.DType = New System.Windows.Forms.DomainUpDown
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label25 = New System.Windows.Forms.Label
    Me.Label24 = New System.Windows.Forms.Label
    Me.txts = New System.Windows.Forms.TextBox
    Me.Label23 = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.txth = New System.Windows.Forms.TextBox
    Me.txtw = New System.Windows.Forms.TextBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.TxtImageLog = New System.Windows.Forms.TextBox
    Me.BtnLoadImage = New System.Windows.Forms.Button
    Me.PBImageItem = New System.Windows.Forms.PictureBox
    Me.BtnDeleteImage = New System.Windows.Forms.Button
    Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.BtnExit = New System.Windows.Forms.Button
    Me.BtnSave = New System.Windows.Forms.Button
    CType(Me.PBImageItem, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DType
    '
    resources.ApplyResources(Me.DType, "DType")
    Me.DType.BackColor = System.Drawing.SystemColors.Control
    Me.DType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.DType.Items.Add(resources.GetString("DType.Items"))
    Me.DType.Items.Add(resources.GetString("DType.Items1"))
    Me.DType.Items.Add(resources.GetString("DType.Items2"))
    Me.DType.Items.Add(resources.GetString("DType.Items3"))
    Me.DType.Name = "DType"
    Me.DType.ReadOnly = True
    '
    'Label12
    '
    resources.ApplyResources(Me.Label12, "Label12")
    Me.Label12.BackColor = System.Drawing.Color.Gainsboro
    Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Label12.Name = "Label12"
    '
    'Label25
    '
    resources.ApplyResources(Me.Label25, "Label25")
    Me.Label25.BackColor = System.Drawing.Color.Gainsboro
    Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label25.ForeColor = System.Drawing.Color.Maroon
    Me.Label25.Name = "Label25"
    '
    'Label24
    '
    resources.ApplyResources(Me.Label24, "Label24")
    Me.Label24.BackColor = System.Drawing.Color.Gainsboro
    Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label24.ForeColor = System.Drawing.Color.Maroon
    Me.Label24.Name = "Label24"
    '
    'txts
    '
    resources.ApplyResources(Me.txts, "txts")
    Me.txts.BackColor = System.Drawing.Color.White
    Me.txts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txts.ForeColor = System.Drawing.Color.Maroon
    Me.txts.Name = "txts"
    '
    'Label23
    '
    resources.ApplyResources(Me.Label23, "Label23")
    Me.Label23.BackColor = System.Drawing.Color.Gainsboro
    Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label23.ForeColor = System.Drawing.Color.Navy
    Me.Label23.Name = "Label23"
    '
    'Label22
    '
    resources.ApplyResources(Me.Label22, "Label22")
    Me.Label22.BackColor = System.Drawing.Color.Gainsboro
    Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label22.ForeColor = System.Drawing.Color.Maroon
    Me.Label22.Name = "Label22"
    '
    'Label10
    '
    resources.ApplyResources(Me.Label10, "Label10")
    Me.Label10.BackColor = System.Drawing.Color.Gainsboro
    Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label10.ForeColor = System.Drawing.Color.Maroon
    Me.Label10.Name = "Label10"
    '
    'txth
    '
    resources.ApplyResources(Me.txth, "txth")
    Me.txth.BackColor = System.Drawing.Color.White
    Me.txth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txth.ForeColor = System.Drawing.Color.Maroon
    Me.txth.Name = "txth"
    '
    'txtw
    '
    resources.ApplyResources(Me.txtw, "txtw")
    Me.txtw.BackColor = System.Drawing.Color.White
    Me.txtw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtw.ForeColor = System.Drawing.Color.Maroon
    Me.txtw.Name = "txtw"
    '
    'Label9
    '
    resources.ApplyResources(Me.Label9, "Label9")
    Me.Label9.BackColor = System.Drawing.Color.Gainsboro
    Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label9.ForeColor = System.Drawing.Color.Navy
    Me.Label9.Name = "Label9"
    '
    'Label8
    '
    resources.ApplyResources(Me.Label8, "Label8")
    Me.Label8.BackColor = System.Drawing.Color.Gainsboro
    Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label8.ForeColor = System.Drawing.Color.Maroon
    Me.Label8.Name = "Label8"
    '
    'Label7
    '
    resources.ApplyResources(Me.Label7, "Label7")
    Me.Label7.BackColor = System.Drawing.Color.Gainsboro
    Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label7.ForeColor = System.Drawing.Color.Maroon
    Me.Label7.Name = "Label7"
    '
    'Label11
    '
    resources.ApplyResources(Me.Label11, "Label11")
    Me.Label11.BackColor = System.Drawing.Color.Gainsboro
    Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Label11.ForeColor = System.Drawing.Color.Navy
    Me.Label11.Name = "Label11"
    '
    'TxtImageLog
    '
    resources.ApplyResources(Me.TxtImageLog, "TxtImageLog")
    Me.TxtImageLog.Name = "TxtImageLog"
    '
    'BtnLoadImage
    '
    resources.ApplyResources(Me.BtnLoadImage, "BtnLoadImage")
    Me.BtnLoadImage.BackColor = System.Drawing.Color.Transparent
    Me.BtnLoadImage.Image = My.Resources.Resources.check_mark_32x32
    Me.BtnLoadImage.Name = "BtnLoadImage"
    Me.BtnLoadImage.UseVisualStyleBackColor = False
    '
    'PBImageItem
    '
    resources.ApplyResources(Me.PBImageItem, "PBImageItem")
    Me.PBImageItem.BackColor = System.Drawing.Color.White
    Me.PBImageItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PBImageItem.Cursor = System.Windows.Forms.Cursors.Default
    Me.PBImageItem.Name = "PBImageItem"
    Me.PBImageItem.TabStop = False
    '
    'BtnDeleteImage
    '
    resources.ApplyResources(Me.BtnDeleteImage, "BtnDeleteImage")
    Me.BtnDeleteImage.BackColor = System.Drawing.Color.Transparent
    Me.BtnDeleteImage.Image = My.Resources.Resources.error_32x32
    Me.BtnDeleteImage.Name = "BtnDeleteImage"
    Me.BtnDeleteImage.UseVisualStyleBackColor = False
    '
    'ImageList2
    '
    Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList2.Images.SetKeyName(0, "Glyphish-Glyphish-19-gear.ico")
    Me.ImageList2.Images.SetKeyName(1, "Glyphish-Glyphish-195-barcode.ico")
    Me.ImageList2.Images.SetKeyName(2, "Glyphish-Glyphish-138-scales.ico")
    Me.ImageList2.Images.SetKeyName(3, "Glyphish-Glyphish-192-credit-card.ico")
    Me.ImageList2.Images.SetKeyName(4, "Glyphish-Glyphish-107-widescreen.ico")
    Me.ImageList2.Images.SetKeyName(5, "Glyphish-Glyphish-11-clock.ico")
    Me.ImageList2.Images.SetKeyName(6, "Glyphish-Glyphish-104-index-cards.ico")
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.FileName = "OpenFileDialog1"
    resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
    '
    'DataGridViewTextBoxColumn1
    '
    Me.DataGridViewTextBoxColumn1.DataPropertyName = "MDDValueNo"
    resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
    Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'DataGridViewTextBoxColumn2
    '
    Me.DataGridViewTextBoxColumn2.DataPropertyName = "MDDCode"
    resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
    Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
    '
    'DataGridViewTextBoxColumn3
    '
    Me.DataGridViewTextBoxColumn3.DataPropertyName = "MDDName"
    resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
    Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
    Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'DataGridViewTextBoxColumn4
    '
    Me.DataGridViewTextBoxColumn4.DataPropertyName = "MDDNameEng"
    resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
    Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
    Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'BtnExit
    '
    resources.ApplyResources(Me.BtnExit, "BtnExit")
    Me.BtnExit.BackColor = System.Drawing.Color.Transparent
    Me.BtnExit.ForeColor = System.Drawing.Color.Black
    Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
    Me.BtnExit.Name = "BtnExit"
    Me.BtnExit.UseVisualStyleBackColor = False
    '
    'BtnSave
    '
    resources.ApplyResources(Me.BtnSave, "BtnSave")
    Me.BtnSave.BackColor = System.Drawing.Color.Transparent
    Me.BtnSave.ForeColor = System.Drawing.Color.Black
    Me.BtnSave.Image = My.Resources.Resources.save_32x32
    Me.BtnSave.Name = "BtnSave"
    Me.BtnSave.UseVisualStyleBackColor = False
    '
    '$this
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.Controls.Add(Me.Label11)
    Me.Controls.Add(Me.DType)
    Me.Controls.Add(Me.BtnLoadImage)
    Me.Controls.Add(Me.PBImageItem)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me.BtnDeleteImage)
    Me.Controls.Add(Me.BtnExit)
    Me.Controls.Add(Me.Label25)
    Me.Controls.Add(Me.BtnSave)
    Me.Controls.Add(Me.Label24)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.txts)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label23)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label22)
    Me.Controls.Add(Me.txtw)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.txth)
    Me.Controls.Add(Me.TxtImageLog)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmDisplayCashier"
    CType(Me.PBImageItem, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents BtnExit As System.Windows.Forms.Button
  Friend WithEvents BtnSave As System.Windows.Forms.Button
  Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents BtnLoadImage As System.Windows.Forms.Button
  Friend WithEvents PBImageItem As System.Windows.Forms.PictureBox
  Friend WithEvents BtnDeleteImage As System.Windows.Forms.Button
  Friend WithEvents TxtImageLog As System.Windows.Forms.TextBox
  Friend WithEvents txth As System.Windows.Forms.TextBox
  Friend WithEvents txtw As System.Windows.Forms.TextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents txts As System.Windows.Forms.TextBox
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents DType As System.Windows.Forms.DomainUpDown
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
End Class
