' Stand-in for Excel's Range (Microsoft.Office.Interop.Excel): a block of cells on a sheet,
' read and written through Value.

Namespace Microsoft.Office.Interop.Excel

    Public Class Range

        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _row, _column, _rows, _columns As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal column As Integer, ByVal rows As Integer, ByVal columns As Integer)
            _sheet = sheet
            _row = row
            _column = column
            _rows = rows
            _columns = columns
        End Sub

        Friend Shared Function Parse(ByVal sheet As Worksheet, ByVal address As String) As Range
            ' Only A1-style cell or block addresses parse here. Anything else throws, including
            ' names and whole columns such as "A:A", which Excel's Range accepts.
            Dim m As Match = Regex.Match(address, "^\$?([A-Za-z]{1,3})\$?(\d+)(?::\$?([A-Za-z]{1,3})\$?(\d+))?$")
            If Not m.Success Then Throw New COMException("'" & address & "' is not a cell address.")
            Dim row As Integer = CInt(m.Groups(2).Value)
            Dim column As Integer = ColumnNumber(m.Groups(1).Value)
            If Not m.Groups(3).Success Then Return New Range(sheet, row, column, 1, 1)
            Dim row2 As Integer = CInt(m.Groups(4).Value)
            Dim column2 As Integer = ColumnNumber(m.Groups(3).Value)
            Return New Range(sheet, Math.Min(row, row2), Math.Min(column, column2), Math.Abs(row2 - row) + 1, Math.Abs(column2 - column) + 1)
        End Function

        Private Shared Function ColumnNumber(ByVal letters As String) As Integer
            Dim n As Integer = 0
            For Each ch As Char In letters.ToUpperInvariant()
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            Return n
        End Function

        ' One cell's value; for several cells, a two-dimensional array counted from 1. Setting a
        ' two-dimensional array fills the cells from its first element; any other value goes into
        ' every cell.
        Public Property Value As Object
            Get
                If _rows = 1 AndAlso _columns = 1 Then Return CellValue(_row, _column)
                Dim values As Array = Array.CreateInstance(GetType(Object), {_rows, _columns}, {1, 1})
                For r As Integer = 1 To _rows
                    For c As Integer = 1 To _columns
                        values.SetValue(CellValue(_row + r - 1, _column + c - 1), r, c)
                    Next
                Next
                Return values
            End Get
            Set(ByVal value As Object)
                Dim values As Array = TryCast(value, Array)
                For r As Integer = 0 To _rows - 1
                    For c As Integer = 0 To _columns - 1
                        If values IsNot Nothing AndAlso values.Rank = 2 Then
                            ' Cells beyond a smaller array's bounds are left as they were. Excel
                            ' writes #N/A into them.
                            If r >= values.GetLength(0) OrElse c >= values.GetLength(1) Then Continue For
                            SetCellValue(_row + r, _column + c, values.GetValue(values.GetLowerBound(0) + r, values.GetLowerBound(1) + c))
                        Else
                            SetCellValue(_row + r, _column + c, value)
                        End If
                    Next
                Next
            End Set
        End Property

        ' The cell at (RowIndex, ColumnIndex), counted from 1 at this range's first cell.
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(_sheet, _row + RowIndex - 1, _column + ColumnIndex - 1, 1, 1)
            End Get
        End Property

        Public Function Offset(ByVal RowOffset As Integer, ByVal ColumnOffset As Integer) As Range
            ' Nothing stops the range from moving past the sheet's edges. In Excel, an offset
            ' above row 1 or left of column A throws.
            Return New Range(_sheet, _row + RowOffset, _column + ColumnOffset, _rows, _columns)
        End Function

        Public Function Resize(ByVal RowSize As Integer, ByVal ColumnSize As Integer) As Range
            Return New Range(_sheet, _row, _column, RowSize, ColumnSize)
        End Function

        Private Function CellValue(ByVal row As Integer, ByVal column As Integer) As Object
            Dim value As Object = Nothing
            _sheet.Values.TryGetValue((row, column), value)
            Return value
        End Function

        Private Sub SetCellValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            If value Is Nothing Then
                _sheet.Values.Remove((row, column))
            Else
                _sheet.Values((row, column)) = value
            End If
        End Sub

    End Class

End Namespace
