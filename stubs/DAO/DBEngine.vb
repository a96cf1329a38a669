' Stand-in for DAO's DBEngine (the Jet database engine, DAO.DBEngine / DAO.DBEngineClass).
' There is no Jet engine here to read a database file: OpenDatabase fails for a file that does
' not exist, as DAO does, and for any other file because nothing here can read it.

Namespace DAO

    Public Class DBEngine

        Public Function OpenDatabase(ByVal Name As String, Optional ByVal Options As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Database
            If Not File.Exists(Name) Then
                Throw New COMException("Could not find file '" & Name & "'.")
            End If
            Throw New COMException("No Jet engine here to open '" & Name & "'.")
        End Function

    End Class

    Public Class DBEngineClass
        Inherits DBEngine
    End Class

End Namespace
