''' <summary>
''' Scrambles a string by XOR-ing each character's bytes with its position, then interns the result
''' so equal outputs share one instance.
''' </summary>
Public Class TextTransformer
    Public Shared Function TransformAndIntern(ByVal s As String) As String
        Dim length As Integer = s.Length
        Dim chars As Char() = New Char(length - 1) {}
        Dim inLength As Integer = length

        Dim i As Integer = 0
        Do While i < chars.Length
            Dim c As Char = s(i)
            Dim ic1 As Byte = CByte(AscW(c) And &HFF)
            Dim ic2 As Byte = CByte((AscW(c) >> 8) And &HFF)
            ' The low byte is XORed with the distance to the end: for "ab", index 0 uses 2 and
            ' index 1 uses 1.
            Dim oc1 As Byte = CByte((ic1 Xor (inLength - i)) And &HFF)
            ' Only the index's low eight bits are used, so index 256 behaves like index 0.
            Dim oc2 As Byte = CByte((ic2 Xor i) And &HFF)

            chars(i) = ChrW((CInt(oc2) << 8) Or CInt(oc1))
            i += 1
        Loop

        ' Empty input yields the interned empty string.
        Return String.Intern(New String(chars))
    End Function
End Class
