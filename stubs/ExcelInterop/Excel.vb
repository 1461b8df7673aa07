' Replacement for Microsoft.Office.Interop.Excel (Excel through COM, which can't be had here), with
' only the members that the program calls. The cells are kept in memory and SaveAs writes them with
' NPOI, a served package: the binary .xls format for xlWorkbookNormal. Its ProgId is Excel's, so
' CreateObject("Excel.Application") finds it.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
            Workbooks.Items.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim book As New Workbook
            Items.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets

        ''' <summary>Writes every sheet's cells to Filename; only the .xls format is offered.</summary>
        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing,
                          Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                          Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing,
                          Optional Local As Object = Nothing)
            ' FileFormat, Password and the other options are ignored, so the file is always
            ' written as .xls and without a password, where Excel honours them.
            Dim book As New HSSFWorkbook
            For Each sheet In Worksheets.Items
                Dim target = book.CreateSheet(sheet.Name)
                For Each cell In sheet.Cells.Values
                    Dim row = If(target.GetRow(cell.Key.Item1 - 1), target.CreateRow(cell.Key.Item1 - 1))
                    Dim c = row.CreateCell(cell.Key.Item2 - 1)
                    Dim v = cell.Value
                    If TypeOf v Is DBNull OrElse v Is Nothing Then
                        Continue For
                    ElseIf TypeOf v Is String OrElse TypeOf v Is Char OrElse TypeOf v Is Date OrElse TypeOf v Is Boolean Then
                        c.SetCellValue(v.ToString)
                    Else
                        c.SetCellValue(Convert.ToDouble(v))
                    End If
                Next
                For Each col In sheet.FitColumns
                    Dim widest = sheet.Cells.Values.Where(Function(p) p.Key.Item2 = col).
                        Select(Function(p) If(p.Value, "").ToString.Length).DefaultIfEmpty(0).Max()
                    target.SetColumnWidth(col - 1, Math.Min(255, widest + 2) * 256)
                Next
            Next
            Using stream As New FileStream(CStr(Filename), FileMode.Create, FileAccess.Write)
                book.Write(stream)
            End Using
        End Sub

        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing,
                         Optional RouteWorkbook As Object = Nothing)
            ' Drops the sheets without saving, whatever SaveChanges says, where Excel saves first
            ' when it is True.
            Worksheets.Items.Clear()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)

        ''' <summary>Sheets are numbered from 1, as in Excel; a new workbook has one sheet.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                ' Asking for a sheet past the last one adds blank sheets up to it, where Excel
                ' fails with an error.
                While Items.Count < CInt(Index)
                    Items.Add(New Worksheet With {.Name = "Sheet" & (Items.Count + 1)})
                End While
                Return Items(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Name As String
        Friend ReadOnly FitColumns As New SortedSet(Of Integer)
        Public ReadOnly Property Cells As Range
        Public ReadOnly Property Columns As Range

        Public Sub New()
            Cells = New Range(Me)
            Columns = New Range(Me)
        End Sub
    End Class

    ''' <summary>Cells(row, column) reads or writes one cell; Columns.AutoFit widens the used columns.</summary>
    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Friend Sub New(owner As Worksheet)
            Sheet = owner
        End Sub

        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim v As Object = Nothing
                Sheet.Cells.Values.TryGetValue(Tuple.Create(CInt(RowIndex), CInt(ColumnIndex)), v)
                Return v
            End Get
            Set(value As Object)
                Sheet.Cells.Values(Tuple.Create(CInt(RowIndex), CInt(ColumnIndex))) = value
            End Set
        End Property

        Public Sub AutoFit()
            For Each key In Sheet.Cells.Values.Keys
                Sheet.FitColumns.Add(key.Item2)
            Next
        End Sub
    End Class

End Namespace
