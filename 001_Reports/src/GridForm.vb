' Declares the form's grid, dropdown, label and button controls alongside its data sets and OLE DB
' adapters, and exposes three Boolean flags through properties that let callers both read and
' overwrite them; construction creates the controls before DPI scaling, and disposal releases the
' component container before the base form.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents Grid As UserControl.myC1TrueDBGrid
    Friend WithEvents btnLineDelete As UserControl.myButton
    Friend WithEvents btnLineUp As UserControl.myButton
    Friend WithEvents DetailGrid As UserControl.myC1TrueDBGrid
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents btnLineInsert As UserControl.myButton
    Friend WithEvents lblColumn1 As UserControl.myLabel
    Friend WithEvents Label3 As UserControl.myLabel
    Friend WithEvents drpList1 As UserControl.myC1TrueDBDropdown
    Friend WithEvents MyLabel18 As UserControl.myLabel
    Friend WithEvents lblHelp As UserControl.myLabel
    Friend WithEvents MyLabel19 As UserControl.myLabel
    Friend WithEvents btnLineDown As UserControl.myButton

    Dim _gridDataSet As DataSet 'マスタ
    Dim _dataSet As DataSet 'データセット
    Dim _dataAdapter As OleDb.OleDbDataAdapter
    Dim _dataAdapter2 As OleDb.OleDbDataAdapter
    Dim _isInited As Boolean = False
    Dim _gridChanged As Boolean = False
    Dim _editingColumn As Boolean = False
    Dim _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reads and writes _gridChanged directly with no checks, so a caller setting False clears the
    ''' change flag.
    ''' </summary>
    Public Property Updated As Boolean
        Get
            Return _gridChanged
        End Get
        Set(ByVal value As Boolean)
            _gridChanged = value
        End Set
    End Property

    Public Property Inited As Boolean
        Get
            Return _isInited
        End Get
        Set(ByVal value As Boolean)
            _isInited = value
        End Set
    End Property

    Public Property GridEdit As Boolean
        Get
            Return _editingColumn
        End Get
        Set(ByVal value As Boolean)
            _editingColumn = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, once the form's controls have been created.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose; a finalizer call (disposing
        ' False) or a container that was never assigned skips this step.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base form is disposed in every case, after the container.
        MyBase.Dispose(disposing)
    End Sub
End Class
