<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportDesign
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportDesign))
        Me.LSalasInvoice = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LRetrunSales = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LReturnPurchases = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LPurchases = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LReceive = New System.Windows.Forms.LinkLabel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LPayment = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LReceiptBranch = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LTransferBranch = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LDiscount = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LQutotion = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LGaid = New System.Windows.Forms.Label()
        Me.LPurchasesOrder = New System.Windows.Forms.LinkLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LBooking = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LReportTax = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LStstatment = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LSalasCashier = New System.Windows.Forms.LinkLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LReturnSalesCashier = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LSalasInvoice
        '
        resources.ApplyResources(Me.LSalasInvoice, "LSalasInvoice")
        Me.LSalasInvoice.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LSalasInvoice.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LSalasInvoice.Name = "LSalasInvoice"
        Me.LSalasInvoice.TabStop = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Name = "Label1"
        '
        'LRetrunSales
        '
        resources.ApplyResources(Me.LRetrunSales, "LRetrunSales")
        Me.LRetrunSales.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LRetrunSales.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LRetrunSales.Name = "LRetrunSales"
        Me.LRetrunSales.TabStop = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Name = "Label2"
        '
        'LReturnPurchases
        '
        resources.ApplyResources(Me.LReturnPurchases, "LReturnPurchases")
        Me.LReturnPurchases.Name = "LReturnPurchases"
        Me.LReturnPurchases.TabStop = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Name = "Label3"
        '
        'LPurchases
        '
        resources.ApplyResources(Me.LPurchases, "LPurchases")
        Me.LPurchases.Name = "LPurchases"
        Me.LPurchases.TabStop = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Name = "Label4"
        '
        'LReceive
        '
        resources.ApplyResources(Me.LReceive, "LReceive")
        Me.LReceive.LinkColor = System.Drawing.Color.Black
        Me.LReceive.Name = "LReceive"
        Me.LReceive.TabStop = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Name = "Label5"
        '
        'LPayment
        '
        resources.ApplyResources(Me.LPayment, "LPayment")
        Me.LPayment.LinkColor = System.Drawing.Color.Black
        Me.LPayment.Name = "LPayment"
        Me.LPayment.TabStop = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Name = "Label6"
        '
        'LReceiptBranch
        '
        resources.ApplyResources(Me.LReceiptBranch, "LReceiptBranch")
        Me.LReceiptBranch.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LReceiptBranch.Name = "LReceiptBranch"
        Me.LReceiptBranch.TabStop = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Name = "Label7"
        '
        'LTransferBranch
        '
        resources.ApplyResources(Me.LTransferBranch, "LTransferBranch")
        Me.LTransferBranch.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LTransferBranch.Name = "LTransferBranch"
        Me.LTransferBranch.TabStop = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Name = "Label8"
        '
        'LDiscount
        '
        resources.ApplyResources(Me.LDiscount, "LDiscount")
        Me.LDiscount.LinkColor = System.Drawing.Color.Black
        Me.LDiscount.Name = "LDiscount"
        Me.LDiscount.TabStop = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Name = "Label9"
        '
        'LQutotion
        '
        resources.ApplyResources(Me.LQutotion, "LQutotion")
        Me.LQutotion.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LQutotion.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LQutotion.Name = "LQutotion"
        Me.LQutotion.TabStop = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Name = "Label10"
        '
        'LinkLabel7
        '
        resources.ApplyResources(Me.LinkLabel7, "LinkLabel7")
        Me.LinkLabel7.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.TabStop = True
        '
        'LGaid
        '
        resources.ApplyResources(Me.LGaid, "LGaid")
        Me.LGaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LGaid.Name = "LGaid"
        '
        'LPurchasesOrder
        '
        resources.ApplyResources(Me.LPurchasesOrder, "LPurchasesOrder")
        Me.LPurchasesOrder.Name = "LPurchasesOrder"
        Me.LPurchasesOrder.TabStop = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Name = "Label12"
        '
        'LBooking
        '
        resources.ApplyResources(Me.LBooking, "LBooking")
        Me.LBooking.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBooking.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LBooking.Name = "LBooking"
        Me.LBooking.TabStop = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Name = "Label13"
        '
        'LReportTax
        '
        resources.ApplyResources(Me.LReportTax, "LReportTax")
        Me.LReportTax.LinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LReportTax.Name = "LReportTax"
        Me.LReportTax.TabStop = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Name = "Label11"
        '
        'LStstatment
        '
        resources.ApplyResources(Me.LStstatment, "LStstatment")
        Me.LStstatment.LinkColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LStstatment.Name = "LStstatment"
        Me.LStstatment.TabStop = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Name = "Label14"
        '
        'LSalasCashier
        '
        resources.ApplyResources(Me.LSalasCashier, "LSalasCashier")
        Me.LSalasCashier.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LSalasCashier.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LSalasCashier.Name = "LSalasCashier"
        Me.LSalasCashier.TabStop = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Name = "Label15"
        '
        'LReturnSalesCashier
        '
        resources.ApplyResources(Me.LReturnSalesCashier, "LReturnSalesCashier")
        Me.LReturnSalesCashier.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LReturnSalesCashier.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LReturnSalesCashier.Name = "LReturnSalesCashier"
        Me.LReturnSalesCashier.TabStop = True
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Name = "Label16"
        '
        'FrmReportDesign
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.LReturnSalesCashier)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.LSalasCashier)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.LReportTax)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LStstatment)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.LBooking)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.LPurchasesOrder)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LQutotion)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LinkLabel7)
        Me.Controls.Add(Me.LGaid)
        Me.Controls.Add(Me.LDiscount)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LReceive)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LPayment)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LReceiptBranch)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LTransferBranch)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LPurchases)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LReturnPurchases)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LRetrunSales)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LSalasInvoice)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmReportDesign"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LSalasInvoice As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LRetrunSales As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LReturnPurchases As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LPurchases As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LReceive As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LPayment As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LReceiptBranch As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LTransferBranch As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LDiscount As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LQutotion As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LGaid As System.Windows.Forms.Label
    Friend WithEvents LPurchasesOrder As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LBooking As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LReportTax As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LStstatment As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LSalasCashier As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LReturnSalesCashier As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
