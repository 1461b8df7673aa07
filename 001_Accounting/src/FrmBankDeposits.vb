' Partial designer form declaring a cost-center combo box and label, plus SQL data-adapter and
' command-builder fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmBankDeposits
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to this combo box's events through Handles clauses.
    ''' </summary>
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents LabelCostCenter As Label

    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

End Class
