' Stand-in for Crystal Reports (SAP's renderer, served by no package registry), not the real engine:
' a report keeps what the program hands it (the layout's path or name, its data source, parameter
' values, print and export options). Nothing is laid out or printed; the viewer shows that data in a
' grid and Export writes the rows to the file named. The .rpt layouts are not read.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private _fileName As String = ""
        Private _data As Object
        Private _dataDefinition As New DataDefinition
        Private _reportDefinition As New ReportDefinition
        Private _printOptions As New PrintOptions
        Private _exportOptions As New ExportOptions

        ''' <summary>The layout file given to Load ("" until then).</summary>
        Public ReadOnly Property FileName As String
            Get
                Return _fileName
            End Get
        End Property

        ''' <summary>The report's name: the layout file's name without folder and extension.</summary>
        Public Overridable ReadOnly Property Name As String
            Get
                Return Path.GetFileNameWithoutExtension(Replace(_fileName, "\", "/"))
            End Get
        End Property

        ''' <summary>Opens a layout: a fresh document (no data, no parameter values) named after the file.</summary>
        Public Sub Load(ByVal filename As String)
            _fileName = If(filename, "")
            _data = Nothing
            _dataDefinition = New DataDefinition
            _reportDefinition = New ReportDefinition
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _data = dataSet
        End Sub

        Public Sub SetDataSource(ByVal dataTable As DataTable)
            _data = dataTable
        End Sub

        ''' <summary>The tables of the data source that hold rows, in order (a DataSet's tables, or the one table).</summary>
        Public Function DataTables() As List(Of DataTable)
            Dim list As New List(Of DataTable)
            If TypeOf _data Is DataSet Then
                For Each t As DataTable In CType(_data, DataSet).Tables
                    If t.Rows.Count > 0 Then list.Add(t)
                Next
            ElseIf TypeOf _data Is DataTable Then
                list.Add(CType(_data, DataTable))
            End If
            Return list
        End Function

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _printOptions
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return _exportOptions
            End Get
        End Property

        ''' <summary>No printer is driven here: the stand-in prints nothing.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
        End Sub

        ''' <summary>Writes the report to ExportOptions' disk file: XML for the Xml format, else text
        ''' (report name, parameter values, then each table as comma-separated rows).</summary>
        Public Sub Export()
            Dim disk = TryCast(_exportOptions.DestinationOptions, DiskFileDestinationOptions)
            If disk Is Nothing OrElse String.IsNullOrEmpty(disk.DiskFileName) Then
                Throw New InvalidOperationException("No export file name is set.")
            End If
            If _exportOptions.ExportFormatType = ExportFormatType.Xml Then
                Dim ds As New DataSet(If(Name = "", "Report", Name))
                For Each t As DataTable In DataTables()
                    ds.Tables.Add(t.Copy())
                Next
                ds.WriteXml(disk.DiskFileName)
            Else
                File.WriteAllText(disk.DiskFileName, ToText(), Encoding.UTF8)
            End If
        End Sub

        ''' <summary>The report as text: what Export writes for the non-XML formats.</summary>
        Public Function ToText() As String
            Dim sb As New StringBuilder
            sb.AppendLine(Name)
            For Each p As ParameterFieldDefinition In _dataDefinition.ParameterFields
                sb.AppendLine(p.Name & " = " & p.ValueText())
            Next
            For Each t As DataTable In DataTables()
                sb.AppendLine()
                sb.AppendLine(t.TableName)
                Dim cols As New List(Of String)
                For Each c As DataColumn In t.Columns
                    cols.Add(Csv(c.ColumnName))
                Next
                sb.AppendLine(String.Join(",", cols))
                For Each r As DataRow In t.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    Dim cells As New List(Of String)
                    For Each c As DataColumn In t.Columns
                        cells.Add(Csv(Convert.ToString(r(c))))
                    Next
                    sb.AppendLine(String.Join(",", cells))
                Next
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Csv(ByVal s As String) As String
            If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                Return """" & s.Replace("""", """""") & """"
            End If
            Return s
        End Function
    End Class

    ''' <summary>Base of the typed report classes: named after the embedded layout.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
            Get
                Return Me.GetType().Name & ".rpt"
            End Get
            Set(value As String)
            End Set
        End Property

        Public Overridable Property NewGenerator As Boolean
            Get
                Return True
            End Get
            Set(value As Boolean)
            End Set
        End Property

        Public Overridable Property FullResourceName As String
            Get
                Return Me.GetType().Namespace & "." & ResourceName
            End Get
            Set(value As String)
            End Set
        End Property

        Public Overrides ReadOnly Property Name As String
            Get
                If FileName <> "" Then Return MyBase.Name
                Return Path.GetFileNameWithoutExtension(ResourceName)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ''' <summary>The report's parameters. Without the layout the stand-in knows no parameter in
    ''' advance: one comes into being the first time the code names it (or reaches it by position).</summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable

        Private ReadOnly _fields As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                For Each f In _fields
                    If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then Return f
                Next
                Dim added As New ParameterFieldDefinition(name)
                _fields.Add(added)
                Return added
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                While _fields.Count <= index
                    _fields.Add(New ParameterFieldDefinition("Parameter" & (_fields.Count + 1)))
                End While
                Return _fields(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _fields.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _fields.GetEnumerator()
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Private _values As New ParameterValues

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String Implements IParameterField.Name

        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Return _values
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal currentValues As ParameterValues)
            _values = currentValues
        End Sub

        ''' <summary>The values, joined by "; ".</summary>
        Public Function ValueText() As String
            Dim parts As New List(Of String)
            For Each v As ParameterDiscreteValue In _values
                parts.Add(Convert.ToString(v.Value))
            Next
            Return String.Join("; ", parts)
        End Function
    End Class

    Public Class Sections
        Private ReadOnly _sections As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While _sections.Count <= index
                    _sections.Add(New Section("Section" & (_sections.Count + 1)))
                End While
                Return _sections(index)
            End Get
        End Property
    End Class

    Public Class Section
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
    End Class

    Public Class PrintOptions
        Public Property NoPrinter As Boolean = True
        Public Property PrinterName As String = ""
        Public Property PaperSize As PaperSize = PaperSize.DefaultPaperSize
        Public Property PaperOrientation As PaperOrientation = PaperOrientation.DefaultPaperOrientation
    End Class

End Namespace
