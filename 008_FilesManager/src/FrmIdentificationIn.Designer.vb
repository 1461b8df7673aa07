<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIdentificationIn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIdentificationIn))
        Me.txtIdentify = New System.Windows.Forms.TextBox()
        Me.cboReaders = New System.Windows.Forms.ComboBox()
        Me.pbFingerprint = New System.Windows.Forms.PictureBox()
        Me.BtnClean = New System.Windows.Forms.Button()
        CType(Me.pbFingerprint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtIdentify
        '
        Me.txtIdentify.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtIdentify, "txtIdentify")
        Me.txtIdentify.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtIdentify.Name = "txtIdentify"
        Me.txtIdentify.ReadOnly = True
        '
        'cboReaders
        '
        resources.ApplyResources(Me.cboReaders, "cboReaders")
        Me.cboReaders.Name = "cboReaders"
        '
        'pbFingerprint
        '
        Me.pbFingerprint.BackColor = System.Drawing.Color.Transparent
        Me.pbFingerprint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbFingerprint, "pbFingerprint")
        Me.pbFingerprint.Name = "pbFingerprint"
        Me.pbFingerprint.TabStop = False
        '
        'BtnClean
        '
        Me.BtnClean.BackColor = System.Drawing.Color.Wheat
        Me.BtnClean.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnClean, "BtnClean")
        Me.BtnClean.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnClean.Name = "BtnClean"
        Me.BtnClean.UseVisualStyleBackColor = False
        '
        'FrmIdentificationIn
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.BtnClean)
        Me.Controls.Add(Me.pbFingerprint)
        Me.Controls.Add(Me.txtIdentify)
        Me.Controls.Add(Me.cboReaders)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmIdentificationIn"
        CType(Me.pbFingerprint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtIdentify As System.Windows.Forms.TextBox
    Friend WithEvents pbFingerprint As System.Windows.Forms.PictureBox
    Friend WithEvents cboReaders As System.Windows.Forms.ComboBox
    Friend WithEvents BtnClean As Button
End Class
