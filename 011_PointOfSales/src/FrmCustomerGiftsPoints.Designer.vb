<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCustomerGiftsPoints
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
        Me.TableGift = New System.Windows.Forms.TableLayoutPanel()
        Me.LblNo = New System.Windows.Forms.Label()
        Me.TxtNo = New System.Windows.Forms.TextBox()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.LblName = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LblTypeGift = New System.Windows.Forms.Label()
        Me.TxtTypeGift = New System.Windows.Forms.TextBox()
        Me.LblPointCount = New System.Windows.Forms.Label()
        Me.TxtPointCount = New System.Windows.Forms.TextBox()
        Me.LblPointDis = New System.Windows.Forms.Label()
        Me.TxtPointDis = New System.Windows.Forms.TextBox()
        Me.LblState = New System.Windows.Forms.Label()
        Me.TxtState = New System.Windows.Forms.TextBox()
        Me.BtnApprove = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.TableGift.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableGift
        '
        Me.TableGift.ColumnCount = 2
        Me.TableGift.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableGift.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableGift.RowCount = 8
        Me.TableGift.Controls.Add(Me.LblNo, 0, 0)
        Me.TableGift.Controls.Add(Me.TxtNo, 1, 0)
        Me.TableGift.Controls.Add(Me.LblDate, 0, 1)
        Me.TableGift.Controls.Add(Me.TxtDate, 1, 1)
        Me.TableGift.Controls.Add(Me.LblName, 0, 2)
        Me.TableGift.Controls.Add(Me.TxtName, 1, 2)
        Me.TableGift.Controls.Add(Me.LblTypeGift, 0, 3)
        Me.TableGift.Controls.Add(Me.TxtTypeGift, 1, 3)
        Me.TableGift.Controls.Add(Me.LblPointCount, 0, 4)
        Me.TableGift.Controls.Add(Me.TxtPointCount, 1, 4)
        Me.TableGift.Controls.Add(Me.LblPointDis, 0, 5)
        Me.TableGift.Controls.Add(Me.TxtPointDis, 1, 5)
        Me.TableGift.Controls.Add(Me.LblState, 0, 6)
        Me.TableGift.Controls.Add(Me.TxtState, 1, 6)
        Me.TableGift.Controls.Add(Me.BtnApprove, 0, 7)
        Me.TableGift.Controls.Add(Me.BtnExit, 1, 7)
        Me.TableGift.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableGift.Name = "TableGift"
        Me.TableGift.TabIndex = 0
        '
        'Labels and read-only fields
        '
        Me.LblNo.Text = "No."
        Me.LblDate.Text = "Date"
        Me.LblName.Text = "Name"
        Me.LblTypeGift.Text = "Gift"
        Me.LblPointCount.Text = "Points"
        Me.LblPointDis.Text = "Points value"
        Me.LblState.Text = "State"
        For Each Lbl As System.Windows.Forms.Label In New System.Windows.Forms.Label() {Me.LblNo, Me.LblDate, Me.LblName, Me.LblTypeGift, Me.LblPointCount, Me.LblPointDis, Me.LblState}
            Lbl.Dock = System.Windows.Forms.DockStyle.Fill
            Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Next
        For Each Txt As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TxtNo, Me.TxtDate, Me.TxtName, Me.TxtTypeGift, Me.TxtPointCount, Me.TxtPointDis, Me.TxtState}
            Txt.Dock = System.Windows.Forms.DockStyle.Fill
            Txt.ReadOnly = True
        Next
        '
        'BtnApprove
        '
        Me.BtnApprove.Enabled = False
        Me.BtnApprove.Name = "BtnApprove"
        Me.BtnApprove.Size = New System.Drawing.Size(110, 26)
        Me.BtnApprove.Text = "Approve"
        '
        'BtnExit
        '
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(110, 26)
        Me.BtnExit.Text = "Exit"
        '
        'FrmCustomerGiftsPoints
        '
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.Add(Me.TableGift)
        Me.KeyPreview = True
        Me.Name = "FrmCustomerGiftsPoints"
        Me.Text = "Customer gift points"
        Me.TableGift.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableGift As TableLayoutPanel
    Friend WithEvents LblNo As Label
    Friend WithEvents TxtNo As TextBox
    Friend WithEvents LblDate As Label
    Friend WithEvents TxtDate As TextBox
    Friend WithEvents LblName As Label
    Friend WithEvents TxtName As TextBox
    Friend WithEvents LblTypeGift As Label
    Friend WithEvents TxtTypeGift As TextBox
    Friend WithEvents LblPointCount As Label
    Friend WithEvents TxtPointCount As TextBox
    Friend WithEvents LblPointDis As Label
    Friend WithEvents TxtPointDis As TextBox
    Friend WithEvents LblState As Label
    Friend WithEvents TxtState As TextBox
    Friend WithEvents BtnApprove As Button
    Friend WithEvents BtnExit As Button
End Class
