<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmSalesDocument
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
        Me.TableHead = New System.Windows.Forms.TableLayoutPanel()
        Me.LblNo = New System.Windows.Forms.Label()
        Me.LisNo = New System.Windows.Forms.ComboBox()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.LblTime = New System.Windows.Forms.Label()
        Me.TxtTime = New System.Windows.Forms.TextBox()
        Me.LblPayType = New System.Windows.Forms.Label()
        Me.TxtPayType = New System.Windows.Forms.TextBox()
        Me.LblCustomer = New System.Windows.Forms.Label()
        Me.TxtCustomer = New System.Windows.Forms.TextBox()
        Me.LblMobile = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.LblTaxNo = New System.Windows.Forms.Label()
        Me.TxtTaxNo = New System.Windows.Forms.TextBox()
        Me.LblDueDate = New System.Windows.Forms.Label()
        Me.TxtDueDate = New System.Windows.Forms.TextBox()
        Me.LblRefNo = New System.Windows.Forms.Label()
        Me.TxtRefNo = New System.Windows.Forms.TextBox()
        Me.LblNote = New System.Windows.Forms.Label()
        Me.TxtNote = New System.Windows.Forms.TextBox()
        Me.LblTotals = New System.Windows.Forms.Label()
        Me.TxtTotals = New System.Windows.Forms.TextBox()
        Me.LblDiscount = New System.Windows.Forms.Label()
        Me.TxtDiscountAmount = New System.Windows.Forms.TextBox()
        Me.LblTax = New System.Windows.Forms.Label()
        Me.TxtTaxTotal = New System.Windows.Forms.TextBox()
        Me.LblNet = New System.Windows.Forms.Label()
        Me.TxtNet = New System.Windows.Forms.TextBox()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.TableHead.SuspendLayout()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableHead
        '
        Me.TableHead.ColumnCount = 8
        For i As Integer = 0 To 7
            Me.TableHead.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, If(i Mod 2 = 0, 8.0!, 17.0!)))
        Next
        Me.TableHead.RowCount = 4
        Me.TableHead.Controls.Add(Me.LblNo, 0, 0)
        Me.TableHead.Controls.Add(Me.LisNo, 1, 0)
        Me.TableHead.Controls.Add(Me.LblDate, 2, 0)
        Me.TableHead.Controls.Add(Me.TxtDate, 3, 0)
        Me.TableHead.Controls.Add(Me.LblTime, 4, 0)
        Me.TableHead.Controls.Add(Me.TxtTime, 5, 0)
        Me.TableHead.Controls.Add(Me.LblPayType, 6, 0)
        Me.TableHead.Controls.Add(Me.TxtPayType, 7, 0)
        Me.TableHead.Controls.Add(Me.LblCustomer, 0, 1)
        Me.TableHead.Controls.Add(Me.TxtCustomer, 1, 1)
        Me.TableHead.Controls.Add(Me.LblMobile, 2, 1)
        Me.TableHead.Controls.Add(Me.TxtMobile, 3, 1)
        Me.TableHead.Controls.Add(Me.LblTaxNo, 4, 1)
        Me.TableHead.Controls.Add(Me.TxtTaxNo, 5, 1)
        Me.TableHead.Controls.Add(Me.LblDueDate, 6, 1)
        Me.TableHead.Controls.Add(Me.TxtDueDate, 7, 1)
        Me.TableHead.Controls.Add(Me.LblRefNo, 0, 2)
        Me.TableHead.Controls.Add(Me.TxtRefNo, 1, 2)
        Me.TableHead.Controls.Add(Me.LblNote, 2, 2)
        Me.TableHead.Controls.Add(Me.TxtNote, 3, 2)
        Me.TableHead.SetColumnSpan(Me.TxtNote, 5)
        Me.TableHead.Controls.Add(Me.LblTotals, 0, 3)
        Me.TableHead.Controls.Add(Me.TxtTotals, 1, 3)
        Me.TableHead.Controls.Add(Me.LblDiscount, 2, 3)
        Me.TableHead.Controls.Add(Me.TxtDiscountAmount, 3, 3)
        Me.TableHead.Controls.Add(Me.LblTax, 4, 3)
        Me.TableHead.Controls.Add(Me.TxtTaxTotal, 5, 3)
        Me.TableHead.Controls.Add(Me.LblNet, 6, 3)
        Me.TableHead.Controls.Add(Me.TxtNet, 7, 3)
        Me.TableHead.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableHead.Name = "TableHead"
        Me.TableHead.Size = New System.Drawing.Size(900, 116)
        Me.TableHead.TabIndex = 0
        '
        'Labels
        '
        Me.LblNo.Text = "No."
        Me.LblDate.Text = "Date"
        Me.LblTime.Text = "Time"
        Me.LblPayType.Text = "Payment"
        Me.LblCustomer.Text = "Customer"
        Me.LblMobile.Text = "Mobile"
        Me.LblTaxNo.Text = "Tax No."
        Me.LblDueDate.Text = "Due date"
        Me.LblRefNo.Text = "Ref. No."
        Me.LblNote.Text = "Note"
        Me.LblTotals.Text = "Total"
        Me.LblDiscount.Text = "Discount"
        Me.LblTax.Text = "Tax"
        Me.LblNet.Text = "Net"
        For Each Lbl As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me.LblNo, Me.LblDate, Me.LblTime, Me.LblPayType, Me.LblCustomer, Me.LblMobile, Me.LblTaxNo, Me.LblDueDate, Me.LblRefNo, Me.LblNote, Me.LblTotals, Me.LblDiscount, Me.LblTax, Me.LblNet}
            Lbl.Dock = System.Windows.Forms.DockStyle.Fill
            Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Next
        '
        'LisNo
        '
        Me.LisNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LisNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LisNo.Name = "LisNo"
        '
        'Read-only header fields
        '
        For Each Txt As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TxtDate, Me.TxtTime, Me.TxtPayType, Me.TxtCustomer, Me.TxtMobile, Me.TxtTaxNo, Me.TxtDueDate, Me.TxtRefNo, Me.TxtNote, Me.TxtTotals, Me.TxtDiscountAmount, Me.TxtTaxTotal, Me.TxtNet}
            Txt.Dock = System.Windows.Forms.DockStyle.Fill
            Txt.ReadOnly = True
        Next
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.TabIndex = 1
        '
        'FrmSalesDocument
        '
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.TableHead)
        Me.KeyPreview = True
        Me.Name = "FrmSalesDocument"
        Me.Text = "Sales invoice"
        Me.TableHead.ResumeLayout(False)
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableHead As TableLayoutPanel
    Friend WithEvents LblNo As Label
    Friend WithEvents LisNo As ComboBox
    Friend WithEvents LblDate As Label
    Friend WithEvents TxtDate As TextBox
    Friend WithEvents LblTime As Label
    Friend WithEvents TxtTime As TextBox
    Friend WithEvents LblPayType As Label
    Friend WithEvents TxtPayType As TextBox
    Friend WithEvents LblCustomer As Label
    Friend WithEvents TxtCustomer As TextBox
    Friend WithEvents LblMobile As Label
    Friend WithEvents TxtMobile As TextBox
    Friend WithEvents LblTaxNo As Label
    Friend WithEvents TxtTaxNo As TextBox
    Friend WithEvents LblDueDate As Label
    Friend WithEvents TxtDueDate As TextBox
    Friend WithEvents LblRefNo As Label
    Friend WithEvents TxtRefNo As TextBox
    Friend WithEvents LblNote As Label
    Friend WithEvents TxtNote As TextBox
    Friend WithEvents LblTotals As Label
    Friend WithEvents TxtTotals As TextBox
    Friend WithEvents LblDiscount As Label
    Friend WithEvents TxtDiscountAmount As TextBox
    Friend WithEvents LblTax As Label
    Friend WithEvents TxtTaxTotal As TextBox
    Friend WithEvents LblNet As Label
    Friend WithEvents TxtNet As TextBox
    Friend WithEvents DGVINVOICE As DataGridView
End Class
