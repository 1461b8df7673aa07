' Stand-in for Crystal Reports (see ReportDocument.vb): the report viewer control. It lays nothing
' out; it shows the report's name, its parameter values and each of its tables in a grid, so that
' a person can check which rows a report got.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
        GroupTree = 1
        ParameterPanel = 2
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _title As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(4)}
        Private ReadOnly _tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private _source As Object

        Public Sub New()
            Controls.Add(_tabs)
            Controls.Add(_title)
        End Sub

        Public Property ActiveViewIndex As Integer = -1
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowLogo As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType = ToolPanelViewType.GroupTree
        ''' <summary>The zoom factor last asked for (shown in no other way).</summary>
        Public ReadOnly Property ZoomLevel As Integer = 100

        ''' <summary>A ReportDocument, or an ICachedReport whose CreateReport gives one.</summary>
        Public Property ReportSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                ShowReport()
            End Set
        End Property

        Public Sub Zoom(ByVal zoomLevel As Integer)
            _ZoomLevel = zoomLevel
        End Sub

        ''' <summary>Fills the title with the report's name and parameters and a tab per table.</summary>
        Public Sub ShowReport()
            _tabs.TabPages.Clear()
            _title.Text = ""
            Dim report = TryCast(_source, ReportDocument)
            If report Is Nothing AndAlso TypeOf _source Is ICachedReport Then
                report = CType(_source, ICachedReport).CreateReport()
            End If
            If report Is Nothing Then Return
            Dim lines As New List(Of String) From {report.Name}
            For Each p As ParameterFieldDefinition In report.DataDefinition.ParameterFields
                lines.Add(p.Name & ": " & p.ValueText())
            Next
            _title.Text = String.Join(Environment.NewLine, lines)
            For Each t As DataTable In report.DataTables()
                Dim page As New TabPage(t.TableName & " (" & t.Rows.Count & ")")
                Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                    .AllowUserToDeleteRows = False, .DataSource = t}
                page.Controls.Add(grid)
                _tabs.TabPages.Add(page)
            Next
        End Sub
    End Class

End Namespace
