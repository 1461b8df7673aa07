' Declares a Windows form class holding a SQL Server data adapter and a command builder as fields.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder generates insert, update and delete commands from a data adapter's
    ''' select command.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
End Class
