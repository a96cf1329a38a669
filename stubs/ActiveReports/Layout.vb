' Stand-in for ActiveReports' layout loading (ActiveReport.LoadLayout). The stand-in reads its own plain
' XML form, not the maker's .rpx format:
'   <Layout PrintWidth="6.5">
'     <Section Type="PageHeader|ReportHeader|GroupHeader|Detail|GroupFooter|ReportFooter|PageFooter"
'              Name="..." Height="0.25" [DataField="..."] [NewPage="Before|After"]>
'       <TextBox|Label|Shape|Line|Picture|SubReport|PageBreak Name="..." [DataField="..."] [Text="..."] />
'     </Section>
'   </Layout>
' The controls of a section come in document order, so that Controls(i) gives the i-th one.
' A resource that the assembly does not hold makes LoadLayout fail.

Namespace DataDynamics.ActiveReports

    Partial Public Class ActiveReport

        ' type のアセンブリに埋め込まれたレイアウト resourceName を読み込む
        Public Sub LoadLayout(ByVal type As Type, ByVal resourceName As String)
            Dim s As Stream = Nothing
            If Not String.IsNullOrEmpty(resourceName) Then s = type.Assembly.GetManifestResourceStream(resourceName)
            If s Is Nothing Then
                Throw New ArgumentException("Layout resource '" & resourceName & "' was not found in " & type.Assembly.GetName().Name & ".", "resourceName")
            End If
            Using s
                LoadLayout(s)
            End Using
        End Sub

        Public Sub LoadLayout(ByVal stream As Stream)
            Dim doc As New XmlDocument()
            doc.Load(stream)
            Dim root As XmlElement = doc.DocumentElement
            If root.HasAttribute("PrintWidth") Then PrintWidth = ToSingle(root.GetAttribute("PrintWidth"))
            Sections.Clear()
            For Each se As XmlElement In root.SelectNodes("Section")
                Dim sec As Section = NewSection(se.GetAttribute("Type"))
                sec.Name = se.GetAttribute("Name")
                If se.HasAttribute("Height") Then sec.Height = ToSingle(se.GetAttribute("Height"))
                If se.HasAttribute("NewPage") Then sec.NewPage = CType([Enum].Parse(GetType(NewPage), se.GetAttribute("NewPage")), NewPage)
                If TypeOf sec Is GroupHeader Then DirectCast(sec, GroupHeader).DataField = se.GetAttribute("DataField")
                For Each ce As XmlElement In se.ChildNodes.OfType(Of XmlElement)()
                    sec.Controls.Add(NewControl(ce))
                Next
                Sections.Add(sec)
            Next
        End Sub

        Private Shared Function ToSingle(ByVal s As String) As Single
            Return Single.Parse(s, Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function NewSection(ByVal kind As String) As Section
            Select Case kind
                Case "ReportHeader" : Return New ReportHeader()
                Case "ReportFooter" : Return New ReportFooter()
                Case "PageHeader" : Return New PageHeader()
                Case "PageFooter" : Return New PageFooter()
                Case "GroupHeader" : Return New GroupHeader()
                Case "GroupFooter" : Return New GroupFooter()
                Case "Detail" : Return New Detail()
            End Select
            Throw New InvalidDataException("Unknown section type '" & kind & "'.")
        End Function

        Private Shared Function NewControl(ByVal e As XmlElement) As ARControl
            Dim c As ARControl
            Select Case e.Name
                Case "TextBox" : c = New TextBox()
                Case "Label" : c = New Label()
                Case "Shape" : c = New Shape()
                Case "Line" : c = New Line()
                Case "Picture" : c = New Picture()
                Case "SubReport" : c = New SubReport()
                Case "PageBreak" : c = New PageBreak()
                Case Else : Throw New InvalidDataException("Unknown control type '" & e.Name & "'.")
            End Select
            ' Only Name, DataField and Text are read, so positions, sizes and fonts keep their
            ' defaults. A layout loaded by the library sets these as well.
            c.Name = e.GetAttribute("Name")
            c.DataField = e.GetAttribute("DataField")
            Dim t As TextControl = TryCast(c, TextControl)
            If t IsNot Nothing Then
                t.Text = e.GetAttribute("Text")
            End If
            Return c
        End Function

    End Class

End Namespace
