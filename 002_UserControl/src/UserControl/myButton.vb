' A Button subclass that recolors itself while it holds focus and can claim arrow and Enter keys
' as input. ColorType or Init picks a color type. The Enter handler maps that type to fore and
' back colors, and the Leave handler resets both to Color.Empty; NoControl leaves the colors alone
' in both. OnClick raises the extra ClickEvent after Click, and ClickMe drives that path only when
' focus succeeds.
Option Explicit On
Imports System.Windows.Forms


Namespace UserControl
Public Class myButton
    Inherits System.Windows.Forms.Button
#Region "멤버"
	Private components As System.ComponentModel.IContainer

#End Region

#Region "생성자"
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

#End Region

#Region "상수"

	''' <summary>
	''' Values up to 34 pick a color scheme, and NEW_UI (64) is a bit flag combined with one. The
	''' Enter handler gives real colors only to RedBorder, red, BlueBorder, BLUE, DARK, OrangeColor,
	''' pnkC2, RedBack and BlueBack.
	''' </summary>
	Enum GEnm_btnColorType As Byte
		NoControl = 0       '사용 안함
		Normal = 1          '변경없이?
		RedBorder = 2       '빨강 테두리
		BlueBorder = 3      '파랑 테두리
		RedBack = 4         '빨강 배경
        BlueBack = 5        '파랑 배경
        ctDefault = 6       '기본
        CB_UPDATE = 7       '갱신
        CO = 8
        CA = 9
        Execute = 10        '실행
        red = 11            '빨강 글자
        DARK = 12           '어두운 배경
        Insert = 13         '삽입
        Fond2 = 14
        Setting = 15        '설정
        EIGYO_BTNSTYLE_8COLOR = 16
        BLUE = 17           '파랑 글자
        ''' <summary>
        ''' Bit 64 is masked off before each color Select, so NEW_UI Or RedBack (68) behaves as
        ''' RedBack (4).
        ''' </summary>
        NEW_UI = 64         '색과 함께 지정하는 플래그 (색 선택에서는 무시)
        BackColor = 19
        Cancel = 20         '취소
        Color2 = 21
        Color4 = 22
        ColorType1 = 23
        Delete = 24         '삭제
        DoEvents基準 = 25
        EnterButton = 26
        FromBmp = 27
        OC = 28
        OK = 29
        OrangeColor = 30    '주황 배경
        Trial = 31
        btnNomal = 32
        pnkC2 = 33          '분홍 배경
        tColor = 34
	End Enum


#End Region

#Region "Property 선언"
    ''' <summary>
    ''' Defaults to Normal, which gets Color.Empty on focus, so a new button keeps its default look.
    ''' </summary>
    Private mbtnType As GEnm_btnColorType = GEnm_btnColorType.Normal

    '---ButtonType 지정할 수 있는 Property:성공
    Public Property ColorType() As GEnm_btnColorType
        Get
            Return mbtnType
        End Get
        Set(ByVal Value As GEnm_btnColorType)
            mbtnType = Value
        End Set
    End Property

    ''' <summary>
    ''' Set only through the two-argument Init; the one-argument overload leaves it unchanged.
    ''' </summary>
    Private mbNextFocus As Boolean = False

    Public Sub Init(ByVal btnType As GEnm_btnColorType, ByVal bNextFocus As Boolean)
        Me.mbtnType = btnType
        Me.mbNextFocus = bNextFocus
    End Sub

    Public Sub Init(ByVal btnType As GEnm_btnColorType)
        Me.mbtnType = btnType
    End Sub

    Private mCatchEnter As Boolean = False
    Public Property CatchEnter() As Boolean
        Get
            Return Me.mCatchEnter
        End Get
        Set(ByVal Value As Boolean)
            Me.mCatchEnter = Value
        End Set
    End Property


    ''' <summary>
    ''' Claims keys the button would otherwise leave to dialog navigation: bare arrows when
    ''' mbNextFocus is set and bare Enter when CatchEnter is set. keyData carries modifiers, so
    ''' Shift+Up or Ctrl+Enter fall through to the base check.
    ''' </summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        If Me.mbNextFocus = True Then
            If keyData = Keys.Up Or keyData = Keys.Down Or keyData = Keys.Left Or keyData = Keys.Right Then
                Return True
            End If
        End If

        If Me.mCatchEnter = True Then
            Select Case keyData
                Case Keys.Enter
                    Return True
            End Select
        End If

        Return MyBase.IsInputKey(keyData)

    End Function

#End Region

#Region "생성자 재정의"

    '--Dispose(): 컨테이너 delete
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only on an explicit Dispose, not on the finalizer path where
        ' disposing is False.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '--Container 초기화
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub


#End Region

#Region "생성함수"

    ''' <summary>
    ''' Runs on the Enter event. Both colors start as Color.Empty, so any type without a case below,
    ''' such as ctDefault or Execute, also ends up with default colors.
    ''' </summary>
    Private Sub myButton_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        Dim myBColor, myFColor As System.Drawing.Color

        Select Case mbtnType And Not GEnm_btnColorType.NEW_UI
            Case GEnm_btnColorType.Normal
                myFColor = Color.Empty
                myBColor = Color.Empty
            Case GEnm_btnColorType.RedBorder, GEnm_btnColorType.red
                myFColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(0, Byte), CType(0, Byte))
                myBColor = Color.Empty
            Case GEnm_btnColorType.BlueBorder, GEnm_btnColorType.BLUE
                myFColor = System.Drawing.Color.FromArgb(CType(0, Byte), CType(0, Byte), CType(255, Byte))
                myBColor = Color.Empty
            Case GEnm_btnColorType.DARK
                myFColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
                myBColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(64, Byte))
            Case GEnm_btnColorType.OrangeColor
                myFColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
                myBColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(0, Byte))
            Case GEnm_btnColorType.pnkC2
                myFColor = Color.Empty
                myBColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(192, Byte), CType(192, Byte))
            Case GEnm_btnColorType.RedBack
                myFColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
                myBColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(64, Byte), CType(64, Byte))
            Case GEnm_btnColorType.BlueBack
                myFColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(255, Byte))
                myBColor = System.Drawing.Color.FromArgb(CType(64, Byte), CType(64, Byte), CType(255, Byte))
            Case Else

        End Select


        ' NoControl skips the assignment and keeps whatever colors the form set.
        Select Case Me.mbtnType And Not GEnm_btnColorType.NEW_UI
            Case GEnm_btnColorType.NoControl

            Case Else
                Me.ForeColor = myFColor
                Me.BackColor = myBColor
        End Select
    End Sub
    ''' <summary>
    ''' Runs on Leave and resets both colors to Color.Empty, undoing the Enter handler for every
    ''' type but NoControl.
    ''' </summary>
    Private Sub myButton_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

        Select Case mbtnType And Not GEnm_btnColorType.NEW_UI
            Case GEnm_btnColorType.NoControl

            Case Else
                Me.ForeColor = Color.Empty
                Me.BackColor = Color.Empty
        End Select

    End Sub

#End Region

#Region "메소드 선언"

    '--Click 때 발생하는 이벤트
    Public Event ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Base OnClick raises Click first, so Click handlers run before ClickEvent handlers.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        RaiseEvent ClickEvent(Me, e)
    End Sub

    ''' <summary>
    ''' Clicks in code only if Focus succeeds, so a hidden or disabled button raises neither Click
    ''' nor ClickEvent.
    ''' </summary>
    Public Sub ClickMe()
        If Me.Focus() = False Then
            Exit Sub
            End If
        Me.OnClick(New System.EventArgs)

    End Sub

#End Region

End Class
End Namespace
