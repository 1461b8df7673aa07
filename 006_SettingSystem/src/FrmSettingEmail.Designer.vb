<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSettingEmail))
        Me.TxtNameArb = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtNameEng = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TxtImageLog = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PCBLog = New System.Windows.Forms.PictureBox()
        Me.BtnClean = New System.Windows.Forms.PictureBox()
        CType(Me.PCBLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnClean, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtNameArb
        '
        Me.TxtNameArb.BackColor = System.Drawing.Color.White
        Me.TxtNameArb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNameArb, "TxtNameArb")
        Me.TxtNameArb.ForeColor = System.Drawing.Color.Black
        Me.TxtNameArb.Name = "TxtNameArb"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'TxtNameEng
        '
        Me.TxtNameEng.BackColor = System.Drawing.Color.White
        Me.TxtNameEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNameEng, "TxtNameEng")
        Me.TxtNameEng.ForeColor = System.Drawing.Color.Black
        Me.TxtNameEng.Name = "TxtNameEng"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        '
        'TxtImageLog
        '
        Me.TxtImageLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtImageLog, "TxtImageLog")
        Me.TxtImageLog.ForeColor = System.Drawing.Color.Navy
        Me.TxtImageLog.Name = "TxtImageLog"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'PCBLog
        '
        Me.PCBLog.BackColor = System.Drawing.Color.White
        Me.PCBLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PCBLog.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PCBLog, "PCBLog")
        Me.PCBLog.Name = "PCBLog"
        Me.PCBLog.TabStop = False
        '
        'BtnClean
        '
        Me.BtnClean.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BtnClean.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClean.Image = My.Resources.Resources.delete_32x32
        resources.ApplyResources(Me.BtnClean, "BtnClean")
        Me.BtnClean.Name = "BtnClean"
        Me.BtnClean.TabStop = False
        '
        'FrmSettingEmail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.BtnClean)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PCBLog)
        Me.Controls.Add(Me.TxtNameEng)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtNameArb)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtImageLog)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmSettingEmail"
        CType(Me.PCBLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnClean, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtNameArb As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtNameEng As TextBox
    Friend WithEvents PCBLog As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents TxtImageLog As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents BtnClean As PictureBox
End Class
