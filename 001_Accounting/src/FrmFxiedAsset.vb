' Declares part of a Windows Forms form class: designer-managed controls, grid columns, and two
' pairs of SQL Server data adapters with command builders. Because the class is Partial, these
' fields belong to every declaration of FrmFxiedAsset, and the form's logic can reach them by
' name. WithEvents on each control lets methods elsewhere in the class attach to its events
' through Handles clauses. The Imports apply only to this file: they bring in SqlClient data
' access, printing and Crystal Reports types, plus the members of Classes.ClsMain and
' Classes.ClsPostingAcc.TypeDocument, so these can be used unqualified.
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports Classes.ClsPostingAcc.TypeDocument
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtNoteAdded As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtAddAmount As System.Windows.Forms.TextBox
    Friend WithEvents LBL3 As System.Windows.Forms.Label
    Friend WithEvents LBL2 As System.Windows.Forms.Label
    Friend WithEvents LBL1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    ''' <summary>
    ''' Holding grid columns as fields lets code address cells through the column object itself, for
    ''' example row.Cells(PriceAdded.Index), so cell lookups keep working if the designer changes
    ''' the column order.
    ''' </summary>
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceAdded As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateAddGr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteW As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LblCountAddNo As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LblSecurityInNo As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents LblCopyNo As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents LblCountDepNo As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LblUserNo As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblGaidNo As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A second set of grid columns, from AssetNo through Done, is declared the same way, and each
    ''' field refers to exactly one column instance.
    ''' </summary>
    Friend WithEvents AssetNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RateM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PerAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BookAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Done As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseGaid As System.Windows.Forms.Button
    Friend WithEvents LblBrCode As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these fields Private to FrmFxiedAsset. A SqlCommandBuilder attached
    ''' to an adapter generates that adapter's insert, update and delete commands from its
    ''' single-table select, which must return a key column. Ad with cmd and AdA with cmdA are
    ''' separate pairs, so each adapter carries its own generated commands.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim AdA As SqlDataAdapter
    Dim cmdA As SqlCommandBuilder

End Class
