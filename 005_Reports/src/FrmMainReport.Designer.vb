<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMainReport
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainReport))
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BtnPdf = New System.Windows.Forms.ToolStripButton()
        Me.BtnExcel = New System.Windows.Forms.ToolStripButton()
        Me.BtnWord = New System.Windows.Forms.ToolStripButton()
        Me.BtnXml = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TxtEmail = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnEmail = New System.Windows.Forms.ToolStripButton()
        Me.TxtMobile = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtnWhats = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.ShowGroupTreeButton = False
        Me.CrystalReportViewer1.ShowLogo = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1083, 719)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(498, 176)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(56, 13)
        Me.LinkLabel1.TabIndex = 45474
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        Me.LinkLabel1.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnPdf, Me.BtnExcel, Me.BtnWord, Me.BtnXml, Me.ToolStripSeparator2, Me.TxtEmail, Me.ToolStripSeparator3, Me.BtnEmail, Me.TxtMobile, Me.ToolStripSeparator1, Me.BtnWhats})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(492, 1)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(552, 29)
        Me.ToolStrip1.TabIndex = 45475
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BtnPdf
        '
        Me.BtnPdf.AutoSize = False
        Me.BtnPdf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnPdf.Image = My.Resources.Resources.pdf_icon
        Me.BtnPdf.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtnPdf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnPdf.Name = "BtnPdf"
        Me.BtnPdf.Size = New System.Drawing.Size(28, 28)
        Me.BtnPdf.Text = "ToolStripButton2"
        Me.BtnPdf.ToolTipText = "تصدير إلى Pdf"
        '
        'BtnExcel
        '
        Me.BtnExcel.AutoSize = False
        Me.BtnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnExcel.Image = My.Resources.Resources.xls_icon
        Me.BtnExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(28, 28)
        Me.BtnExcel.Text = "ToolStripButton3"
        Me.BtnExcel.ToolTipText = "تصدير إلى Excel"
        '
        'BtnWord
        '
        Me.BtnWord.AutoSize = False
        Me.BtnWord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnWord.Image = My.Resources.Resources.doc_icon
        Me.BtnWord.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtnWord.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnWord.Name = "BtnWord"
        Me.BtnWord.Size = New System.Drawing.Size(28, 28)
        Me.BtnWord.Text = "ToolStripButton3"
        Me.BtnWord.ToolTipText = "تصدير إلى Word"
        '
        'BtnXml
        '
        Me.BtnXml.AutoSize = False
        Me.BtnXml.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnXml.Image = My.Resources.Resources.html_icon
        Me.BtnXml.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtnXml.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnXml.Name = "BtnXml"
        Me.BtnXml.Size = New System.Drawing.Size(28, 28)
        Me.BtnXml.Text = "ToolStripButton3"
        Me.BtnXml.ToolTipText = "تصدير إلى Xml"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 29)
        '
        'TxtEmail
        '
        Me.TxtEmail.BackColor = System.Drawing.Color.White
        Me.TxtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEmail.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtEmail.MaxLength = 100
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEmail.Size = New System.Drawing.Size(180, 29)
        Me.TxtEmail.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 29)
        '
        'BtnEmail
        '
        Me.BtnEmail.AutoSize = False
        Me.BtnEmail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnEmail.Image = My.Resources.Resources.eml_icon
        Me.BtnEmail.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtnEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnEmail.Name = "BtnEmail"
        Me.BtnEmail.Size = New System.Drawing.Size(28, 28)
        Me.BtnEmail.Text = "ToolStripButton1"
        Me.BtnEmail.ToolTipText = "إرسال إلى Email"
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobile.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMobile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtMobile.MaxLength = 100
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMobile.Size = New System.Drawing.Size(160, 29)
        Me.TxtMobile.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 29)
        '
        'BtnWhats
        '
        Me.BtnWhats.AutoSize = False
        Me.BtnWhats.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtnWhats.Image = My.Resources.Resources.Apps_Whatsapp_icon
        Me.BtnWhats.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BtnWhats.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtnWhats.Name = "BtnWhats"
        Me.BtnWhats.Size = New System.Drawing.Size(28, 28)
        Me.BtnWhats.ToolTipText = "إرسال إلى رقم واتس"
        '
        'FrmMainReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1083, 719)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmMainReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "طباعة التقارير"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents BtnEmail As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnPdf As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnWord As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TxtEmail As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BtnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnXml As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnWhats As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TxtMobile As System.Windows.Forms.ToolStripTextBox
End Class
