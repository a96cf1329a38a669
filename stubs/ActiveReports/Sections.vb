' Stand-in for the ActiveReports sections (DataDynamics.ActiveReports: Section, PageHeader, PageFooter,
' ReportHeader, ReportFooter, GroupHeader, GroupFooter, Detail, SectionCollection, NewPage, SectionType).
' Written from the callers in 001_Reports/src. The report engine (ActiveReport.vb) raises Format and
' BeforePrint in print order and honours NewPage.
Namespace DataDynamics.ActiveReports

    ''' <summary>
    ''' This stub's enum has three values; the real ActiveReports NewPage also has BeforeAfter,
    ''' which breaks the page on both sides of a section.
    ''' </summary>
    Public Enum NewPage
        None = 0
        Before = 1
        After = 2
    End Enum

    Public Enum SectionType
        ReportHeader = 0
        ReportFooter = 1
        PageHeader = 2
        PageFooter = 3
        GroupHeader = 4
        GroupFooter = 5
        Detail = 6
    End Enum

    Partial Public MustInherit Class Section
        Public Property Name As String = ""
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property NewPage As NewPage = NewPage.None
        Public ReadOnly Property Controls As New ControlCollection

        Public Event Format As EventHandler
        ''' <summary>
        ''' Sections in this stub raise only Format and BeforePrint; real ActiveReports sections
        ''' also raise AfterPrint once the section has been rendered.
        ''' </summary>
        Public Event BeforePrint As EventHandler

        Public MustOverride ReadOnly Property Type As SectionType

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub
    End Class

    Partial Public Class ReportHeader
        Inherits Section
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.ReportHeader
            End Get
        End Property
    End Class

    Partial Public Class ReportFooter
        Inherits Section
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.ReportFooter
            End Get
        End Property
    End Class

    Partial Public Class PageHeader
        Inherits Section
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.PageHeader
            End Get
        End Property
    End Class

    Partial Public Class PageFooter
        Inherits Section
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.PageFooter
            End Get
        End Property
    End Class

    ' グループヘッダ: DataField の値が変わるとグループが改まる
    Partial Public Class GroupHeader
        Inherits Section
        Public Property DataField As String = ""
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.GroupHeader
            End Get
        End Property
    End Class

    Partial Public Class GroupFooter
        Inherits Section
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.GroupFooter
            End Get
        End Property
    End Class

    Partial Public Class Detail
        Inherits Section
        Public Overrides ReadOnly Property Type As SectionType
            Get
                Return SectionType.Detail
            End Get
        End Property
    End Class

    Partial Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Section
            Get
                For Each s As Section In Me
                    If s.Name = name Then Return s
                Next
                Return Nothing
            End Get
        End Property

        ' 種類で引く（その種類の最初のセクション）
        Default Public Overloads ReadOnly Property Item(ByVal type As SectionType) As Section
            Get
                For Each s As Section In Me
                    If s.Type = type Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
