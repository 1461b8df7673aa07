' Stand-in for the chart renderer of System.Windows.Forms.DataVisualization, with only the members that
' the program calls. It keeps the chart's areas, legends, titles, series and data source, and paints
' each series' values from the data source (XValueMember, YValueMembers) as plain columns with their
' labels, whatever the ChartType, under the title text.

Imports System.ComponentModel

Public Enum SeriesChartType
    Column
    Pie
    Area
    Line
    Doughnut
    Radar
    Funnel
End Enum

Public Class ChartArea
    Public Property Name As String = ""
End Class

Public Class Legend
    Public Property Name As String = ""
    ''' <summary>
    ''' Legends are kept but never drawn by OnPaint here, unlike the library's chart, which draws an
    ''' enabled legend beside the plot.
    ''' </summary>
    Public Property Enabled As Boolean = True
End Class

Public Class Title
    Public Property Name As String = ""
    Public Property Text As String = ""
    Public Property Font As Font
End Class

Public Class Series
    Public Property Name As String = ""
    Public Property ChartType As SeriesChartType = SeriesChartType.Column
    Public Property XValueMember As String = ""
    Public Property YValueMembers As String = ""
    Public Property IsValueShownAsLabel As Boolean
End Class

''' <summary>The chart's areas, legends, titles or series, found by position or by name.</summary>
Public Class ChartElementCollection(Of T)
    Inherits ObjectModel.Collection(Of T)

    Default Public Overloads ReadOnly Property Item(name As String) As T
        Get
            For Each e As Object In Me
                If e.Name = name Then Return CType(e, T)
            Next
            Throw New ArgumentException("No chart element named '" & name & "'.")
        End Get
    End Property
End Class

Public Class Chart
    Inherits Control
    Implements ISupportInitialize

    Private _DataSource As Object
    Private Initializing As Boolean

    Public ReadOnly Property ChartAreas As New ChartElementCollection(Of ChartArea)
    Public ReadOnly Property Legends As New ChartElementCollection(Of Legend)
    Public ReadOnly Property Titles As New ChartElementCollection(Of Title)
    Public ReadOnly Property Series As New ChartElementCollection(Of Series)
    Public Property BorderlineWidth As Integer = 1

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public Property DataSource As Object
        Get
            Return _DataSource
        End Get
        Set(value As Object)
            _DataSource = value
            Invalidate()
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        Initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Initializing = False
        Invalidate()
    End Sub

    ''' <summary>The rows of the data source: a data set's first table, or a table.</summary>
    Private Function Rows() As DataRow()
        ' Only a DataTable, or the first table of a DataSet, yields rows; any other source, such
        ' as a list or a DataView, draws no bars here, though the library's chart binds those too.
        Dim Table As DataTable = TryCast(_DataSource, DataTable)
        Dim Ds As DataSet = TryCast(_DataSource, DataSet)
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 Then Table = Ds.Tables(0)
        If Table Is Nothing Then Return New DataRow() {}
        Return Table.Select()
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Initializing Then Return
        Dim g = e.Graphics
        g.Clear(BackColor)
        Dim Top As Single = 4
        For Each T In Titles
            If String.IsNullOrEmpty(T.Text) Then Continue For
            Dim F = If(T.Font, Font)
            Dim H = g.MeasureString(T.Text, F, Width).Height
            Using Sf As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(T.Text, F, Brushes.Black, New RectangleF(0, Top, Width, H), Sf)
            End Using
            Top += H + 4
        Next
        Dim Data = Rows()
        If Series.Count = 0 OrElse Data.Length = 0 Then Return
        ' One slot per row, shared by the series side by side; the scale runs from the lowest to the
        ' highest value, with zero always in it.
        Dim Values(Series.Count - 1)() As Double
        Dim Low As Double = 0, High As Double = 0
        For s = 0 To Series.Count - 1
            ReDim Values(s)(Data.Length - 1)
            For r = 0 To Data.Length - 1
                Dim V = Data(r)(Series(s).YValueMembers)
                Values(s)(r) = If(IsDBNull(V), 0, Convert.ToDouble(V))
                Low = Math.Min(Low, Values(s)(r))
                High = Math.Max(High, Values(s)(r))
            Next
        Next
        If High = Low Then High = Low + 1
        Dim LabelH = Font.GetHeight(g)
        Dim PlotTop = Top + LabelH
        Dim PlotBottom = Height - LabelH - 8
        If PlotBottom <= PlotTop Then Return
        Dim PerUnit = (PlotBottom - PlotTop) / (High - Low)
        Dim Zero = CSng(PlotTop + High * PerUnit)
        Dim Slot = CSng((Width - 8) / Data.Length)
        Dim Bar = Slot * 0.7F / Series.Count
        Dim Colors = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.DarkOrange}
        Using Sf As New StringFormat With {.Alignment = StringAlignment.Center}
            g.DrawLine(Pens.Gray, 4, Zero, Width - 4, Zero)
            For r = 0 To Data.Length - 1
                Dim X0 = 4 + r * Slot
                Dim XLabel = Convert.ToString(Data(r)(Series(0).XValueMember))
                g.DrawString(XLabel, Font, Brushes.Black, New RectangleF(X0, PlotBottom + 4, Slot, LabelH), Sf)
                For s = 0 To Series.Count - 1
                    Dim X = X0 + Slot * 0.15F + s * Bar
                    Dim Y = CSng(PlotTop + (High - Math.Max(Values(s)(r), 0)) * PerUnit)
                    Dim H = CSng(Math.Abs(Values(s)(r)) * PerUnit)
                    Using B As New SolidBrush(Colors(s Mod Colors.Length))
                        g.FillRectangle(B, X, Y, Bar, H)
                    End Using
                    If Series(s).IsValueShownAsLabel Then
                        Dim LabelY = If(Values(s)(r) < 0, Y + H, Y - LabelH)
                        g.DrawString(Values(s)(r).ToString("#,##0.##"), Font, Brushes.Black, New RectangleF(X - Slot / 2, LabelY, Bar + Slot, LabelH), Sf)
                    End If
                Next
            Next
        End Using
    End Sub
End Class
