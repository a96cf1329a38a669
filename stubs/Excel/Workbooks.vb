' Stand-in for Excel's Workbooks and Workbook (Microsoft.Office.Interop.Excel): the open books
' and their sheets. Open reads a file as tab-separated text, the form SaveAs writes; a missing
' file fails as in Excel.

Namespace Microsoft.Office.Interop.Excel

    Public Class Workbooks

        Friend ReadOnly Application As Application
        Friend ReadOnly Items As New List(Of Workbook)

        Friend Sub New(ByVal application As Application)
            Me.Application = application
        End Sub

        Public Function Open(ByVal Filename As String, ParamArray Options As Object()) As Workbook
            If Not File.Exists(Filename) Then
                Throw New COMException("'" & Filename & "' could not be found.")
            End If
            Dim book As Workbook = Add()
            Dim sheet As Worksheet = book.Worksheets.Add(Path.GetFileNameWithoutExtension(Filename))
            Dim lines As String() = File.ReadAllLines(Filename)
            For r As Integer = 0 To lines.Length - 1
                Dim cells As String() = lines(r).Split(ControlChars.Tab)
                For c As Integer = 0 To cells.Length - 1
                    ' Every stored value stays a String. Excel would give a numeric cell's Value
                    ' as a Double.
                    If cells(c).Length <> 0 Then sheet.Cells(r + 1, c + 1).Value = cells(c)
                Next
            Next
            Application.Active = sheet
            Return book
        End Function

        Friend Function Add() As Workbook
            Dim book As New Workbook(Application)
            Items.Add(book)
            Return book
        End Function

    End Class

    Public Class Workbook

        Friend ReadOnly Application As Application

        Friend Sub New(ByVal application As Application)
            Me.Application = application
            Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets

        ' Writes every sheet's values, sheet after sheet, as tab-separated text.
        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Arg3 As Object = Nothing, Optional ByVal Arg4 As Object = Nothing, Optional ByVal Arg5 As Object = Nothing, Optional ByVal Arg6 As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange)
            ' FileFormat and the other options are ignored. Whatever format is asked for, the file
            ' is written as tab-separated text.
            File.WriteAllText(Filename, String.Concat(Worksheets.Items.Select(Function(s) s.ToText())))
        End Sub

        ' Closes the book; the values are dropped (the program always closes without saving).
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Arg2 As Object = Nothing, Optional ByVal Arg3 As Object = Nothing)
            ' SaveChanges is ignored. Excel saves the book first when SaveChanges is True.
            Application.Workbooks.Items.Remove(Me)
        End Sub

    End Class

    Public Class Sheets

        Friend ReadOnly Book As Workbook
        Friend ReadOnly Items As New List(Of Worksheet)

        Friend Sub New(ByVal book As Workbook)
            Me.Book = book
        End Sub

        ' By name, or by position counted from 1.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    Dim found As Worksheet = Items.Find(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found IsNot Nothing Then Return found
                ElseIf CInt(Index) >= 1 AndAlso CInt(Index) <= Items.Count Then
                    Return Items(CInt(Index) - 1)
                End If
                Throw New COMException("Invalid index.")
            End Get
        End Property

        Friend Function Add(ByVal name As String) As Worksheet
            Dim sheet As New Worksheet(Book, name)
            Items.Add(sheet)
            Return sheet
        End Function

    End Class

End Namespace
