Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserShowBranchesZacat
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserShowBranchesZacat))
        Me.CKBBranches = New System.Windows.Forms.CheckedListBox()
        Me.TxtSearchItem = New System.Windows.Forms.TextBox()
        Me.TxtValue = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChSelect = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'CKBBranches
        '
        resources.ApplyResources(Me.CKBBranches, "CKBBranches")
        Me.CKBBranches.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CKBBranches.FormattingEnabled = True
        Me.CKBBranches.Name = "CKBBranches"
        '
        'TxtSearchItem
        '
        resources.ApplyResources(Me.TxtSearchItem, "TxtSearchItem")
        Me.TxtSearchItem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtSearchItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSearchItem.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtSearchItem.Name = "TxtSearchItem"
        Me.TxtSearchItem.ReadOnly = True
        '
        'TxtValue
        '
        Me.TxtValue.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtValue, "TxtValue")
        Me.TxtValue.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtValue.Name = "TxtValue"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Name = "Label8"
        Me.Label8.Tag = ""
        '
        'ChSelect
        '
        resources.ApplyResources(Me.ChSelect, "ChSelect")
        Me.ChSelect.Name = "ChSelect"
        Me.ChSelect.UseVisualStyleBackColor = True
        '
        'UserShowBranchesZacat
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.ChSelect)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CKBBranches)
        Me.Controls.Add(Me.TxtSearchItem)
        Me.Controls.Add(Me.TxtValue)
        Me.Name = "UserShowBranchesZacat"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CKBBranches As CheckedListBox
    Friend WithEvents TxtSearchItem As TextBox
    Friend WithEvents TxtValue As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents ChSelect As CheckBox
End Class
