' Stand-in for DAO's Database, TableDefs and TableDef: an open database's table definitions;
' a linked (attached) table keeps its link in Connect and re-links with RefreshLink.

Namespace DAO

    Public Enum TableDefAttributeEnum
        dbAttachedTable = 1
    End Enum

    Public Class Database

        Public ReadOnly Property TableDefs As New TableDefs()

        Public Sub Close()
            TableDefs.Items.Clear()
        End Sub

    End Class

    Public Class TableDefs

        Friend ReadOnly Items As New List(Of TableDef)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As TableDef
            Get
                If Index < 0 OrElse Index >= Items.Count Then Throw New COMException("Item not found in this collection.")
                Return Items(Index)
            End Get
        End Property

    End Class

    Public Class TableDef

        Public Property Name As String = ""
        Public Property Attributes As Integer
        Public Property Connect As String = ""

        ' The linked database is the path after the last "=" of Connect (the whole of it if none).
        Public Sub RefreshLink()
            Dim linked As String = Connect.Substring(Connect.LastIndexOf("="c) + 1)
            If Not File.Exists(linked) Then
                Throw New COMException("Could not find file '" & linked & "'.")
            End If
        End Sub

    End Class

    ' Named by the program's release helpers; none of their members is called.
    Public Class Recordset
    End Class

    Public Class Field
    End Class

    Public Class [Property]
    End Class

End Namespace
