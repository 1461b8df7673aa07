<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSalesReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelTop = New System.Windows.Forms.FlowLayoutPanel()
        Me.LblFrom = New System.Windows.Forms.Label()
        Me.DTFrom = New System.Windows.Forms.DateTimePicker()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.DTTo = New System.Windows.Forms.DateTimePicker()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.PanelTop.SuspendLayout()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.LblFrom)
        Me.PanelTop.Controls.Add(Me.DTFrom)
        Me.PanelTop.Controls.Add(Me.LblTo)
        Me.PanelTop.Controls.Add(Me.DTTo)
        Me.PanelTop.Controls.Add(Me.BtnShow)
        Me.PanelTop.Controls.Add(Me.BtnExit)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(800, 34)
        Me.PanelTop.TabIndex = 0
        '
        'LblFrom
        '
        Me.LblFrom.Size = New System.Drawing.Size(60, 28)
        Me.LblFrom.Text = "From"
        Me.LblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTFrom
        '
        Me.DTFrom.CustomFormat = "yyyy/MM/dd"
        Me.DTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(120, 22)
        '
        'LblTo
        '
        Me.LblTo.Size = New System.Drawing.Size(60, 28)
        Me.LblTo.Text = "To"
        Me.LblTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DTTo
        '
        Me.DTTo.CustomFormat = "yyyy/MM/dd"
        Me.DTTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(120, 22)
        '
        'BtnShow
        '
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(90, 26)
        Me.BtnShow.Text = "Show (F7)"
        '
        'BtnExit
        '
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 26)
        Me.BtnExit.Text = "Exit"
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICE.TabIndex = 1
        '
        'LblTotal
        '
        Me.LblTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(800, 24)
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSalesReport
        '
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.LblTotal)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "FrmSalesReport"
        Me.PanelTop.ResumeLayout(False)
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As FlowLayoutPanel
    Friend WithEvents LblFrom As Label
    Friend WithEvents DTFrom As DateTimePicker
    Friend WithEvents LblTo As Label
    Friend WithEvents DTTo As DateTimePicker
    Friend WithEvents BtnShow As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents LblTotal As Label
End Class
