<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmDemoWarning
    Inherits System.Windows.Forms.Form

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
        Me.LblDemo = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.LblDemo.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LblDemo.Location = New System.Drawing.Point(12, 12)
        Me.LblDemo.Name = "LblDemo"
        Me.LblDemo.Size = New System.Drawing.Size(376, 90)
        Me.LblDemo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(150, 110)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(100, 30)
        Me.BtnOK.Text = "OK"
        Me.AcceptButton = Me.BtnOK
        Me.ClientSize = New System.Drawing.Size(400, 152)
        Me.Controls.Add(Me.LblDemo)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDemoWarning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LblDemo As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
