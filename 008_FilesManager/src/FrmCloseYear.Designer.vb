<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCloseYear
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
        Me.LblNewDataBase = New System.Windows.Forms.Label()
        Me.TxtNewDataBase = New System.Windows.Forms.TextBox()
        Me.LblFrom = New System.Windows.Forms.Label()
        Me.DTFrom = New System.Windows.Forms.DateTimePicker()
        Me.LblTo = New System.Windows.Forms.Label()
        Me.DTTo = New System.Windows.Forms.DateTimePicker()
        Me.ChkBalances = New System.Windows.Forms.CheckBox()
        Me.ChkQuantities = New System.Windows.Forms.CheckBox()
        Me.ChkProfit = New System.Windows.Forms.CheckBox()
        Me.ChkPoints = New System.Windows.Forms.CheckBox()
        Me.ChkPromissory = New System.Windows.Forms.CheckBox()
        Me.ChkOffers = New System.Windows.Forms.CheckBox()
        Me.ChkJobOrders = New System.Windows.Forms.CheckBox()
        Me.ChkCoupons = New System.Windows.Forms.CheckBox()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.LblNewDataBase.Location = New System.Drawing.Point(12, 15)
        Me.LblNewDataBase.Name = "LblNewDataBase"
        Me.LblNewDataBase.Size = New System.Drawing.Size(150, 20)
        Me.LblNewDataBase.Text = "New year's database"
        Me.TxtNewDataBase.Location = New System.Drawing.Point(170, 12)
        Me.TxtNewDataBase.Name = "TxtNewDataBase"
        Me.TxtNewDataBase.Size = New System.Drawing.Size(220, 22)
        Me.LblFrom.Location = New System.Drawing.Point(12, 45)
        Me.LblFrom.Name = "LblFrom"
        Me.LblFrom.Size = New System.Drawing.Size(150, 20)
        Me.LblFrom.Text = "First day"
        Me.DTFrom.Location = New System.Drawing.Point(170, 42)
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(220, 22)
        Me.LblTo.Location = New System.Drawing.Point(12, 75)
        Me.LblTo.Name = "LblTo"
        Me.LblTo.Size = New System.Drawing.Size(150, 20)
        Me.LblTo.Text = "Last day"
        Me.DTTo.Location = New System.Drawing.Point(170, 72)
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(220, 22)
        Me.ChkBalances.Location = New System.Drawing.Point(12, 108)
        Me.ChkBalances.Name = "ChkBalances"
        Me.ChkBalances.Size = New System.Drawing.Size(380, 22)
        Me.ChkBalances.Text = "Carry closing balances over as opening balances"
        Me.ChkQuantities.Location = New System.Drawing.Point(12, 134)
        Me.ChkQuantities.Name = "ChkQuantities"
        Me.ChkQuantities.Size = New System.Drawing.Size(380, 22)
        Me.ChkQuantities.Text = "Carry available quantities over"
        Me.ChkProfit.Location = New System.Drawing.Point(12, 160)
        Me.ChkProfit.Name = "ChkProfit"
        Me.ChkProfit.Size = New System.Drawing.Size(380, 22)
        Me.ChkProfit.Text = "Post the year's profit to each branch"
        Me.ChkPoints.Location = New System.Drawing.Point(12, 186)
        Me.ChkPoints.Name = "ChkPoints"
        Me.ChkPoints.Size = New System.Drawing.Size(380, 22)
        Me.ChkPoints.Text = "Carry customers' points over"
        Me.ChkPromissory.Location = New System.Drawing.Point(12, 212)
        Me.ChkPromissory.Name = "ChkPromissory"
        Me.ChkPromissory.Size = New System.Drawing.Size(380, 22)
        Me.ChkPromissory.Text = "Carry open promissory notes over"
        Me.ChkOffers.Location = New System.Drawing.Point(12, 238)
        Me.ChkOffers.Name = "ChkOffers"
        Me.ChkOffers.Size = New System.Drawing.Size(380, 22)
        Me.ChkOffers.Text = "Carry running special offers over"
        Me.ChkJobOrders.Location = New System.Drawing.Point(12, 264)
        Me.ChkJobOrders.Name = "ChkJobOrders"
        Me.ChkJobOrders.Size = New System.Drawing.Size(380, 22)
        Me.ChkJobOrders.Text = "Carry open job orders over"
        Me.ChkCoupons.Location = New System.Drawing.Point(12, 290)
        Me.ChkCoupons.Name = "ChkCoupons"
        Me.ChkCoupons.Size = New System.Drawing.Size(380, 22)
        Me.ChkCoupons.Text = "Carry running coupons over"
        Me.BtnRun.Location = New System.Drawing.Point(290, 322)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(100, 30)
        Me.BtnRun.Text = "Close year"
        Me.ClientSize = New System.Drawing.Size(404, 362)
        Me.Controls.Add(Me.LblNewDataBase)
        Me.Controls.Add(Me.TxtNewDataBase)
        Me.Controls.Add(Me.LblFrom)
        Me.Controls.Add(Me.DTFrom)
        Me.Controls.Add(Me.LblTo)
        Me.Controls.Add(Me.DTTo)
        Me.Controls.Add(Me.ChkBalances)
        Me.Controls.Add(Me.ChkQuantities)
        Me.Controls.Add(Me.ChkProfit)
        Me.Controls.Add(Me.ChkPoints)
        Me.Controls.Add(Me.ChkPromissory)
        Me.Controls.Add(Me.ChkOffers)
        Me.Controls.Add(Me.ChkJobOrders)
        Me.Controls.Add(Me.ChkCoupons)
        Me.Controls.Add(Me.BtnRun)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmCloseYear"
        Me.Text = "Close the financial year"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LblNewDataBase As System.Windows.Forms.Label
    Friend WithEvents TxtNewDataBase As System.Windows.Forms.TextBox
    Friend WithEvents LblFrom As System.Windows.Forms.Label
    Friend WithEvents DTFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblTo As System.Windows.Forms.Label
    Friend WithEvents DTTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkBalances As System.Windows.Forms.CheckBox
    Friend WithEvents ChkQuantities As System.Windows.Forms.CheckBox
    Friend WithEvents ChkProfit As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPoints As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPromissory As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOffers As System.Windows.Forms.CheckBox
    Friend WithEvents ChkJobOrders As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCoupons As System.Windows.Forms.CheckBox
    Friend WithEvents BtnRun As System.Windows.Forms.Button
End Class
