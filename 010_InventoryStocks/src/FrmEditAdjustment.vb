' Declares part of a designer-generated Windows form: a grid text column for per-item tax, plus a
' SQL data adapter and command builder held as form-level fields.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Accounting
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TaxPerItem As DataGridViewTextBoxColumn

    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A command builder derives insert, update and delete statements from the select command of
    ''' the adapter it is attached to.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
End Class
