<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NullableDateTimePicker4
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.TxtHo = New System.Windows.Forms.TextBox()
        Me.TxtMin = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.AsciiOnly = True
        Me.MaskedTextBox1.BeepOnError = True
        Me.MaskedTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaskedTextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaskedTextBox1.Location = New System.Drawing.Point(1, -1)
        Me.MaskedTextBox1.Mask = "00:00"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(49, 26)
        Me.MaskedTextBox1.TabIndex = 43
        '
        'TxtHo
        '
        Me.TxtHo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TxtHo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtHo.Location = New System.Drawing.Point(-1, -1)
        Me.TxtHo.MaxLength = 2
        Me.TxtHo.Name = "TxtHo"
        Me.TxtHo.Size = New System.Drawing.Size(32, 26)
        Me.TxtHo.TabIndex = 44
        Me.TxtHo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMin
        '
        Me.TxtMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMin.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TxtMin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtMin.Location = New System.Drawing.Point(31, -1)
        Me.TxtMin.MaxLength = 2
        Me.TxtMin.Name = "TxtMin"
        Me.TxtMin.Size = New System.Drawing.Size(32, 26)
        Me.TxtMin.TabIndex = 45
        Me.TxtMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NullableDateTimePicker3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TxtMin)
        Me.Controls.Add(Me.TxtHo)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Name = "NullableDateTimePicker3"
        Me.Size = New System.Drawing.Size(62, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtHo As System.Windows.Forms.TextBox
    Friend WithEvents TxtMin As System.Windows.Forms.TextBox

End Class
