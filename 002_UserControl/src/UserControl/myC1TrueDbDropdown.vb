' A C1TrueDBDropdown subclass that exposes its DataTable source, rescales row, caption and column
' sizes by given ratios, and re-raises AfterSort. ScaleRowCol scales the heights directly. It then
' walks the visible columns left to right, carrying a running unscaled position and a pixel
' position through ScaleColum so that each column starts where the previous one ended.
Option Explicit On 
Imports C1.Win.C1TrueDBGrid

Namespace UserControl
<System.ComponentModel.LicenseProvider(GetType(System.ComponentModel.LicenseProvider))> _
Public Class myC1TrueDBDropdown
    Inherits C1.Win.C1TrueDBGrid.C1TrueDBDropdown
#Region "헤더"
    'v2.3
    '- addRow방식 변경
    '- dataSource중복설정 처리안
    'v2.4
    '- 스크롤바 표시
    '	1. 동적 표시: 
    '	2. never표시: scrollbars = fGridConst.GC_ScrollNone
    '	3. 항상 표시: scrollbars = fGridConst.GC_ScrollBoth


#End Region

#Region "Event"

    Event AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs)

#End Region

#Region "초기화"


	Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    '--Container 지정
    Private components As System.ComponentModel.IContainer
   
    '--dispose()오버로드
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub




    '--InitializeComponent(): Container 초기화
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()

	End Sub

#End Region

#Region "속성"

	''' <summary>
	''' Returns the DataSource only when it is a DataTable; an unset source or any other source type
	''' gives Nothing.
	''' </summary>
	Public ReadOnly Property SourceTable() As DataTable
		Get
			If IsNothing(Me.DataSource) = True Then
				Return Nothing
			End If

			Dim source As DataTable = TryCast(Me.DataSource, DataTable)
			If source Is Nothing Then
				Return Nothing
            Else
				Return DirectCast(Me.DataSource, DataTable)
			End If

		End Get
	End Property
#End Region

#Region "펑션"

    Public Sub ScaleRowCol(ByVal xRatio As Single, ByVal yRatio As Single)

        Dim myChrPos As Integer
        Dim mypxPos As Integer
        Dim dCol As C1.Win.C1TrueDBGrid.C1DisplayColumn

        Dim mypxHeight As Integer


        mypxHeight = Me.CaptionHeight
        Call GS_ScaleCord_Num(mypxHeight, yRatio)
        Me.CaptionHeight = mypxHeight

        mypxHeight = Me.RowHeight
        Call GS_ScaleCord_Num(mypxHeight, yRatio)
        Me.RowHeight = mypxHeight

        mypxHeight = Me.ColumnCaptionHeight
        Call GS_ScaleCord_Num(mypxHeight, yRatio)
        Me.ColumnCaptionHeight = mypxHeight

        mypxHeight = Me.ColumnFooterHeight
        Call GS_ScaleCord_Num(mypxHeight, yRatio)
        Me.ColumnFooterHeight = mypxHeight

        ' myChrPos holds Left in unscaled units and mypxPos holds Left in pixels; a border shifts
        ' both by 1 or 2.
        myChrPos = CInt(Math.Floor(Me.Left / xRatio))
       
        mypxPos = Me.Left

        Select Case Me.BorderStyle
            Case BorderStyle.FixedSingle
                myChrPos += 1
                mypxPos += 1
            Case BorderStyle.Fixed3D
                myChrPos += 2
                mypxPos += 2
        End Select

        '콤보 폭
        For Each dCol In DisplayColumns
            If dCol.Visible = True Then
                ' dCol.Width is passed ByRef, so VB writes the new width back to the property, and
                ' both positions advance to the next column's start.
                Call Me.ScaleColum(dCol.Width, myChrPos, mypxPos, xRatio)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Maps a column's unscaled end edge to pixels with Ceiling and sizes the column from pxPos to
    ''' that edge. With xRatio 1.5, Pos 10, pxPos 15 and width 20: EndPos 29 becomes 28, EndPxPos is
    ''' 42, width 28, next Pos 29 and pxPos 43.
    ''' </summary>
    Private Sub ScaleColum(ByRef intCompWidth As Integer, ByRef Pos As Integer, ByRef pxPos As Integer, ByVal xRatio As Single)

        Dim EndPos As Integer
        Dim EndPxPos As Integer

        EndPos = Pos + intCompWidth - 1


        ' At ratio 1 the end is not shortened, so when Pos equals pxPos the width stays the same.
        Select Case xRatio
            Case 1
            Case Else
                EndPos -= 1
        End Select

        EndPxPos = CInt(Math.Ceiling(EndPos * xRatio))

        intCompWidth = EndPxPos - pxPos + 1

        Pos = EndPos + 1
        pxPos = EndPxPos + 1

    End Sub

    ''' <summary>
    ''' Rounds up, e.g. 17 at a ratio of 1.25 gives 21.25, which becomes 22.
    ''' </summary>
    Private Sub GS_ScaleCord_Num(ByRef StartPos As Integer, ByVal yRatio As Single)
        '높이만    
        StartPos = CInt(Math.Ceiling(StartPos * yRatio))
    End Sub

    ''' <summary>
    ''' Base handling runs first, then AfterSort is raised with this dropdown as the sender.
    ''' </summary>
    Protected Overrides Sub OnAfterSort(ByVal e As C1.Win.C1TrueDBGrid.FilterEventArgs)
        MyBase.OnAfterSort(e)

        RaiseEvent AfterSort(Me, e)

    End Sub


#End Region


End Class
End Namespace
