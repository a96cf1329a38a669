' An XmlDocument that appends a declaration and a root element in call order and returns each one;
' the root is an ElementBuilder with no prefix or namespace.
Imports System.Xml

Public Class DocumentBuilder : Inherits XmlDocument
	Public Function AppendDeclaration(
	 ByVal version As String, ByVal encoding As String, ByVal standalone As String) As XmlDeclaration
		Dim xd As XmlDeclaration = Me.CreateXmlDeclaration(version, encoding, standalone)
		Me.AppendChild(xd)
		Return xd
	End Function
	Public Function AppendRootElement(ByVal name As String) As ElementBuilder
		Dim rt As New ElementBuilder(String.Empty, name, String.Empty, Me)
		Me.AppendChild(rt)
		Return rt
	End Function
End Class
