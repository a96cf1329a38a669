' XOR-scrambles each character using only the string length and the index, so running Transform on
' its own output gives back the input; the result is interned.
Option Explicit On

Public Class StringHelper

    Public Shared Function Transform(ByVal s As String) As String
        ' Create an array to hold the results.
        Dim length As Integer = s.Length
        Dim result(0 To length - 1) As Char

        ' Scramble.
        Dim i As Integer
        For i = 0 To result.Length - 1
            Dim c As Integer = AscW(s.Chars(i))
            Dim c0 As Integer = (c And &HFF)
            Dim c1 As Integer = ((c >> 8) And &HFF)
            ' For a length of 3, the low bytes are XORed with 3, 2 and 1 and the high bytes with
            ' 0, 1 and 2.
            Dim d0 As Integer = c0 Xor ((length - i) And &HFF)
            Dim d1 As Integer = c1 Xor (i And &HFF)
            result(i) = ChrW(((d1 << 8) Or d0))
        Next i

        ' Return the result.
        Return [String].Intern(New String(result))
    End Function

End Class
