' Declares fields of a partial designer-generated form class: a date picker, a label, a Boolean
' flag, and two pairs of SQL data adapters and command builders.
Imports System.Data.SqlClient
Imports Classes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents DTEndContract As DateTimePicker
    Friend WithEvents Label50 As Label

    Private bReturn As Boolean
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    Private Ad1 As SqlDataAdapter
    Private cmd1 As SqlCommandBuilder
End Class
