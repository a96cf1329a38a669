' Declares a Windows Forms form's labels, two grids, five data sets, five OleDb adapters and three
' Boolean flags, and exposes those flags to other forms through the Updated, Inited and GridEdit
' properties. Construction builds the controls first and then passes the form to
' AppHelpers.ScaleFormForDpi, while Dispose releases the component container before the base form.
Imports System.Data.OleDb

Partial Public Class GridForm2
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles clauses receive these labels' events.
    ''' </summary>
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents Label912 As UserControl.myLabel
    Friend WithEvents Label118 As UserControl.myLabel
    Friend WithEvents Label3 As UserControl.myLabel
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents Label21 As UserControl.myLabel
    Friend WithEvents Label22 As UserControl.myLabel
    Friend WithEvents Label23 As UserControl.myLabel
    Friend WithEvents Kamoku01 As UserControl.myLabel
    Friend WithEvents Kamoku03 As UserControl.myLabel
    Friend WithEvents Kamoku02 As UserControl.myLabel
    Friend WithEvents Kamoku04 As UserControl.myLabel
    Friend WithEvents Kamoku05 As UserControl.myLabel
    Friend WithEvents Kamoku06 As UserControl.myLabel
    Friend WithEvents Kamoku12 As UserControl.myLabel
    Friend WithEvents Kamoku11 As UserControl.myLabel
    Friend WithEvents Kamoku10 As UserControl.myLabel
    Friend WithEvents Kamoku08 As UserControl.myLabel
    Friend WithEvents Kamoku09 As UserControl.myLabel
    Friend WithEvents Kamoku07 As UserControl.myLabel
    Friend WithEvents Kamoku15 As UserControl.myLabel
    Friend WithEvents Kamoku13 As UserControl.myLabel
    Friend WithEvents Kamoku14 As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents GRD1 As UserControl.myC1TrueDBGrid
    Friend WithEvents DetailGrid As UserControl.myC1TrueDBGrid

#Region "私用変数定義"

    Private _baseDataSet As DataSet
    Private _dataSet2 As DataSet
    Private _dataSet3 As DataSet
    Private _adjustDataSet As DataSet
    Private _dataSet5 As DataSet

    Private _dataAdapter1 As OleDbDataAdapter
    Private _dataAdapter2 As OleDbDataAdapter
    Private _dataAdapter3 As OleDbDataAdapter
    Private _adapterGrid4 As OleDbDataAdapter
    Private _adapterGrid5 As OleDbDataAdapter

    ''' <summary>
    ''' All three flags start False, and each is read and written only through its matching property
    ''' below.
    ''' </summary>
    Private _initedFlag As Boolean = False
    Private _isCellChanging As Boolean = False
    Private _gridEditFlag As Boolean = False

#End Region

    '他のフォームから参照・設定できるプロパティ
    Public Property Updated() As Boolean
        Set(ByVal Value As Boolean)
            ' Updated has no field of its own, so setting it from another form changes the same
            ' _isCellChanging flag.
            _isCellChanging = Value
        End Set
        Get
            '_isCellChangingの内容を返す
            Return _isCellChanging
        End Get
    End Property

    Public Property Inited() As Boolean
        Set(ByVal Value As Boolean)
            _initedFlag = Value
        End Set
        Get
            '_initedFlagの内容を返す
            Return _initedFlag
        End Get
    End Property

    Public Property GridEdit() As Boolean
        Set(ByVal Value As Boolean)
            _gridEditFlag = Value
        End Set
        Get
            '_gridEditFlagの内容を返す
            Return _gridEditFlag
        End Get
    End Property


#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        ' The controls must exist before Me is handed to the DPI scaling call, so this call has to
        ' come first.
        Call InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, as on the finalizer path, the container is left alone and only
        ' the base form's Dispose runs. A Nothing container is also skipped.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
