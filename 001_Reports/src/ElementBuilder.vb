' An XmlElement whose Append methods create a child in the same owner document, attach it and
' return it, so calls can chain down the tree. Self returns the same instance. The two-argument
' overload takes the namespace from the prefix in scope through GetNamespaceOfPrefix, so that
' prefix must be declared on this element or an ancestor.
Imports System.Xml
Imports System.Text.RegularExpressions

Public Class ElementBuilder : Inherits XmlElement
	Friend Sub New(ByVal prefix As String, ByVal localName As String, ByVal namespaceURI As String, ByVal doc As XmlDocument)
		MyBase.New(prefix, localName, namespaceURI, doc)
	End Sub
	Public ReadOnly Property Self() As ElementBuilder
		Get
			Return Me
		End Get
	End Property
	Public Function AppendElement(ByVal prefix As String, ByVal localName As String, ByVal namespaceURI As String) As ElementBuilder
		Dim node As New ElementBuilder(prefix, localName, namespaceURI, Me.OwnerDocument)
		Me.AppendChild(node)
		Return node
	End Function
	Public Function AppendElement(ByVal prefix As String, ByVal localName As String) As ElementBuilder
		With Me
			Return Me.AppendElement(prefix, localName, Me.GetNamespaceOfPrefix(prefix))
		End With
	End Function
	Public Function AppendElement(ByVal localName As String) As ElementBuilder
		Return Me.AppendElement(String.Empty, localName, String.Empty)
	End Function
	''' <summary>
	''' DBNull or empty text adds nothing and returns Nothing. With formatNumber, only the first
	''' regex match is kept and round-tripped through Decimal, so a match of 007 is written as 7; no
	''' match adds nothing.
	''' </summary>
	Public Function AppendText(ByVal content As Object, Optional ByVal formatNumber As Boolean = False) As XmlText
		Dim value As String
		If IsDBNull(content) Then Return Nothing
		If CStr(content).Length = 0 Then Return Nothing
		value = CStr(content)
		If formatNumber Then
			Dim pattern As String = TextTransformer.TransformAndIntern("鵯ຉꉩ")
			Dim m As Match = Regex.Match(value, pattern)
			If m.Value.Length = 0 Then Return Nothing
			Dim num As String = m.Value
			value = CStr(CDec(num))
		End If
		Dim xt As XmlText = Me.OwnerDocument.CreateTextNode(value)
		Me.AppendChild(xt)
		Return xt
	End Function
	Public Sub AddAttribute(ByVal name As String, ByVal value As String)
		MyBase.SetAttribute(name, value)
	End Sub
End Class
