' Stand-in for Excel's Worksheet (Microsoft.Office.Interop.Excel): a sheet that holds cell values
' by row and column.

Namespace Microsoft.Office.Interop.Excel

    Public Class Worksheet

        Friend ReadOnly Book As Workbook
        Friend ReadOnly Name As String
        Friend ReadOnly Values As New Dictionary(Of (Row As Integer, Column As Integer), Object)

        Friend Sub New(ByVal book As Workbook, ByVal name As String)
            Me.Book = book
            Me.Name = name
        End Sub

        ' An address such as "C4" or "B2:D5".
        Public Function Range(ByVal Cell1 As Object) As Range
            Return Global.Microsoft.Office.Interop.Excel.Range.Parse(Me, CStr(Cell1))
        End Function

        ' Every cell of the sheet; Cells(row, column) is one cell.
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        Public Sub [Select]()
            Book.Application.Active = Me
        End Sub

        ' Copies the sheet into a new workbook; the copy becomes the active sheet.
        Public Sub Copy()
            Dim sheet As Worksheet = Book.Application.Workbooks.Add().Worksheets.Add(Name)
            For Each cell As KeyValuePair(Of (Row As Integer, Column As Integer), Object) In Values
                sheet.Values(cell.Key) = cell.Value
            Next
            Book.Application.Active = sheet
        End Sub

        ' Writes the sheet's values as tab-separated text.
        Public Sub SaveAs(ByVal Filename As String, ByVal FileFormat As Object, ParamArray Options As Object())
            File.WriteAllText(Filename, ToText())
        End Sub

        Friend Function ToText() As String
            Dim text As New StringBuilder()
            If Values.Count = 0 Then Return ""
            Dim rows As Integer = Values.Keys.Max(Function(k) k.Row)
            Dim columns As Integer = Values.Keys.Max(Function(k) k.Column)
            For r As Integer = 1 To rows
                For c As Integer = 1 To columns
                    If c > 1 Then text.Append(ControlChars.Tab)
                    Dim value As Object = Nothing
                    If Values.TryGetValue((r, c), value) Then text.Append(Convert.ToString(value))
                Next
                text.Append(ControlChars.CrLf)
            Next
            Return text.ToString()
        End Function

    End Class

End Namespace
