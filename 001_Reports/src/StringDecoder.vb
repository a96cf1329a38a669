''' <summary>
''' 文字列の復号。隠された文字列は復号しない：各メンバーは引数をそのまま返す。
''' </summary>
Public NotInheritable Class StringDecoder

    ''' <summary>
    ''' The private constructor blocks instances, so only the Shared members are used.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function Decode(ByVal s As String) As String
        Return s
    End Function

    Public Shared Function Lookup(ByVal s As String) As String
        Return s
    End Function

    Public Shared Function TransformAndIntern(ByVal s As String) As String
        Return s
    End Function

End Class
