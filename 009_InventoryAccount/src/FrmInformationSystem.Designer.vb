<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInformationSystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInformationSystem))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblEndYear = New System.Windows.Forms.Label()
        Me.LBLYearName = New System.Windows.Forms.Label()
        Me.LblBeginYear = New System.Windows.Forms.Label()
        Me.LBLMyComputer = New System.Windows.Forms.Label()
        Me.LBLEndSupport = New System.Windows.Forms.Label()
        Me.LBLSupport = New System.Windows.Forms.Label()
        Me.LBLMP = New System.Windows.Forms.Label()
        Me.LBLFileName = New System.Windows.Forms.Label()
        Me.LblLoction = New System.Windows.Forms.Label()
        Me.LBLFileStatus = New System.Windows.Forms.Label()
        Me.LBLVisienNo = New System.Windows.Forms.Label()
        Me.LBLCPU = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.LblCustomerNo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Gainsboro
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Gainsboro
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Name = "Label13"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Gainsboro
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.BackColor = System.Drawing.Color.Gainsboro
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.BackColor = System.Drawing.Color.Gainsboro
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Name = "Label18"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.BackColor = System.Drawing.Color.Gainsboro
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.BackColor = System.Drawing.Color.Gainsboro
        Me.Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.BackColor = System.Drawing.Color.Gainsboro
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.BackColor = System.Drawing.Color.Gainsboro
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Name = "Label24"
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        '
        'LblEndYear
        '
        resources.ApplyResources(Me.LblEndYear, "LblEndYear")
        Me.LblEndYear.BackColor = System.Drawing.Color.White
        Me.LblEndYear.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblEndYear.Name = "LblEndYear"
        '
        'LBLYearName
        '
        resources.ApplyResources(Me.LBLYearName, "LBLYearName")
        Me.LBLYearName.BackColor = System.Drawing.Color.White
        Me.LBLYearName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LBLYearName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLYearName.Name = "LBLYearName"
        '
        'LblBeginYear
        '
        resources.ApplyResources(Me.LblBeginYear, "LblBeginYear")
        Me.LblBeginYear.BackColor = System.Drawing.Color.White
        Me.LblBeginYear.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblBeginYear.Name = "LblBeginYear"
        '
        'LBLMyComputer
        '
        resources.ApplyResources(Me.LBLMyComputer, "LBLMyComputer")
        Me.LBLMyComputer.BackColor = System.Drawing.Color.White
        Me.LBLMyComputer.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLMyComputer.Name = "LBLMyComputer"
        '
        'LBLEndSupport
        '
        resources.ApplyResources(Me.LBLEndSupport, "LBLEndSupport")
        Me.LBLEndSupport.BackColor = System.Drawing.Color.White
        Me.LBLEndSupport.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLEndSupport.Name = "LBLEndSupport"
        '
        'LBLSupport
        '
        resources.ApplyResources(Me.LBLSupport, "LBLSupport")
        Me.LBLSupport.BackColor = System.Drawing.Color.White
        Me.LBLSupport.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLSupport.Name = "LBLSupport"
        '
        'LBLMP
        '
        resources.ApplyResources(Me.LBLMP, "LBLMP")
        Me.LBLMP.BackColor = System.Drawing.Color.White
        Me.LBLMP.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLMP.Name = "LBLMP"
        '
        'LBLFileName
        '
        resources.ApplyResources(Me.LBLFileName, "LBLFileName")
        Me.LBLFileName.BackColor = System.Drawing.Color.White
        Me.LBLFileName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLFileName.Name = "LBLFileName"
        '
        'LblLoction
        '
        resources.ApplyResources(Me.LblLoction, "LblLoction")
        Me.LblLoction.BackColor = System.Drawing.Color.White
        Me.LblLoction.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblLoction.Name = "LblLoction"
        '
        'LBLFileStatus
        '
        resources.ApplyResources(Me.LBLFileStatus, "LBLFileStatus")
        Me.LBLFileStatus.BackColor = System.Drawing.Color.White
        Me.LBLFileStatus.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLFileStatus.Name = "LBLFileStatus"
        '
        'LBLVisienNo
        '
        resources.ApplyResources(Me.LBLVisienNo, "LBLVisienNo")
        Me.LBLVisienNo.BackColor = System.Drawing.Color.White
        Me.LBLVisienNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLVisienNo.Name = "LBLVisienNo"
        '
        'LBLCPU
        '
        resources.ApplyResources(Me.LBLCPU, "LBLCPU")
        Me.LBLCPU.BackColor = System.Drawing.Color.White
        Me.LBLCPU.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LBLCPU.Name = "LBLCPU"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        '
        'lblAmount
        '
        resources.ApplyResources(Me.lblAmount, "lblAmount")
        Me.lblAmount.BackColor = System.Drawing.Color.White
        Me.lblAmount.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblAmount.Name = "lblAmount"
        '
        'LblCustomerNo
        '
        resources.ApplyResources(Me.LblCustomerNo, "LblCustomerNo")
        Me.LblCustomerNo.BackColor = System.Drawing.Color.White
        Me.LblCustomerNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.LblCustomerNo.Name = "LblCustomerNo"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Name = "Label6"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.ImWait1
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Name = "Panel1"
        '
        'FrmInformationSystem
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.LblCustomerNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblEndYear)
        Me.Controls.Add(Me.LBLYearName)
        Me.Controls.Add(Me.LblBeginYear)
        Me.Controls.Add(Me.LBLMyComputer)
        Me.Controls.Add(Me.LBLEndSupport)
        Me.Controls.Add(Me.LBLSupport)
        Me.Controls.Add(Me.LBLMP)
        Me.Controls.Add(Me.LBLFileName)
        Me.Controls.Add(Me.LblLoction)
        Me.Controls.Add(Me.LBLFileStatus)
        Me.Controls.Add(Me.LBLVisienNo)
        Me.Controls.Add(Me.LBLCPU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInformationSystem"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblEndYear As System.Windows.Forms.Label
    Friend WithEvents LBLYearName As System.Windows.Forms.Label
    Friend WithEvents LblBeginYear As System.Windows.Forms.Label
    Friend WithEvents LBLMyComputer As System.Windows.Forms.Label
    Friend WithEvents LBLEndSupport As System.Windows.Forms.Label
    Friend WithEvents LBLSupport As System.Windows.Forms.Label
    Friend WithEvents LBLMP As System.Windows.Forms.Label
    Friend WithEvents LBLFileName As System.Windows.Forms.Label
    Friend WithEvents LblLoction As System.Windows.Forms.Label
    Friend WithEvents LBLFileStatus As System.Windows.Forms.Label
    Friend WithEvents LBLVisienNo As System.Windows.Forms.Label
    Friend WithEvents LBLCPU As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents LblCustomerNo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
