<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDisplayCustomer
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

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDisplayCustomer))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmdSpeed = New System.Windows.Forms.ComboBox()
        Me.txtHeader = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbDataBit = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbStopBit = New System.Windows.Forms.ComboBox()
        Me.CmbPorts = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbTypeLED = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'CmdSpeed
        '
        resources.ApplyResources(Me.CmdSpeed, "CmdSpeed")
        Me.CmdSpeed.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmdSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmdSpeed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmdSpeed.FormattingEnabled = True
        Me.CmdSpeed.Items.AddRange(New Object() {resources.GetString("CmdSpeed.Items"), resources.GetString("CmdSpeed.Items1"), resources.GetString("CmdSpeed.Items2"), resources.GetString("CmdSpeed.Items3"), resources.GetString("CmdSpeed.Items4"), resources.GetString("CmdSpeed.Items5"), resources.GetString("CmdSpeed.Items6"), resources.GetString("CmdSpeed.Items7"), resources.GetString("CmdSpeed.Items8")})
        Me.CmdSpeed.Name = "CmdSpeed"
        '
        'txtHeader
        '
        resources.ApplyResources(Me.txtHeader, "txtHeader")
        Me.txtHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHeader.ForeColor = System.Drawing.Color.Navy
        Me.txtHeader.Name = "txtHeader"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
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
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'CmbType
        '
        resources.ApplyResources(Me.CmbType, "CmbType")
        Me.CmbType.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {resources.GetString("CmbType.Items"), resources.GetString("CmbType.Items1"), resources.GetString("CmbType.Items2"), resources.GetString("CmbType.Items3"), resources.GetString("CmbType.Items4")})
        Me.CmbType.Name = "CmbType"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'CmbDataBit
        '
        resources.ApplyResources(Me.CmbDataBit, "CmbDataBit")
        Me.CmbDataBit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbDataBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDataBit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbDataBit.FormattingEnabled = True
        Me.CmbDataBit.Items.AddRange(New Object() {resources.GetString("CmbDataBit.Items"), resources.GetString("CmbDataBit.Items1"), resources.GetString("CmbDataBit.Items2"), resources.GetString("CmbDataBit.Items3"), resources.GetString("CmbDataBit.Items4")})
        Me.CmbDataBit.Name = "CmbDataBit"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'CmbStopBit
        '
        resources.ApplyResources(Me.CmbStopBit, "CmbStopBit")
        Me.CmbStopBit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbStopBit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbStopBit.FormattingEnabled = True
        Me.CmbStopBit.Items.AddRange(New Object() {resources.GetString("CmbStopBit.Items"), resources.GetString("CmbStopBit.Items1"), resources.GetString("CmbStopBit.Items2")})
        Me.CmbStopBit.Name = "CmbStopBit"
        '
        'CmbPorts
        '
        resources.ApplyResources(Me.CmbPorts, "CmbPorts")
        Me.CmbPorts.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPorts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbPorts.FormattingEnabled = True
        Me.CmbPorts.Name = "CmbPorts"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'CmbTypeLED
        '
        resources.ApplyResources(Me.CmbTypeLED, "CmbTypeLED")
        Me.CmbTypeLED.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CmbTypeLED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeLED.ForeColor = System.Drawing.Color.Black
        Me.CmbTypeLED.FormattingEnabled = True
        Me.CmbTypeLED.Items.AddRange(New Object() {resources.GetString("CmbTypeLED.Items"), resources.GetString("CmbTypeLED.Items1")})
        Me.CmbTypeLED.Name = "CmbTypeLED"
        '
        'FrmDisplayCustomer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbTypeLED)
        Me.Controls.Add(Me.CmbPorts)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CmbStopBit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbDataBit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmdSpeed)
        Me.Controls.Add(Me.txtHeader)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDisplayCustomer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmdSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbDataBit As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPorts As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbTypeLED As System.Windows.Forms.ComboBox
End Class
