''************************************************************************************
''　機能：掛帳データリスト画面
''************************************************************************************
Partial Public Class LedgerForm
    Inherits System.Windows.Forms.Form

    Private _dataSet As New DataSet      'データセット
    Private _dataAdapter As OleDb.OleDbDataAdapter      'アダプタ
    Private _dataTable As DataTable
    Private _isDirty As Boolean = False
    Private _isDirty2 As Boolean = False
    Private _isDropdownLoaded As Boolean = False
    ''' <summary>
    ''' Setting the code also reloads the display style for it, so ModeID and UseTyohyo only reflect
    ''' a new code after it has been assigned here.
    ''' </summary>
    Public Property KamokuCD() As Integer
        Get
            Return _kamokuCode
        End Get
        Set(ByVal Value As Integer)
            _kamokuCode = Value
            ' This reads KamokuCD back after _kamokuCode has been assigned, so the style loads for
            ' the new code; swapping the two lines would load the style of the previous code.
            _displayMode = ReportHelpers.LoadDisplayStyle(KamokuCD)
        End Set
    End Property
    Private _kamokuCode As Integer          '科目コード
    Private _displayMode As ReportHelpers.DisplayStyle
    ''' <summary>
    ''' This and UseTyohyo both read the style loaded by the last KamokuCD assignment, so they
    ''' return style values, not the code itself.
    ''' </summary>
    Private ReadOnly Property ModeID() As Integer
        Get
            Return _displayMode.StyleId
        End Get
    End Property

    Public ReadOnly Property UseTyohyo As Integer
        Get
            Return _displayMode.StyleAlignment
        End Get
    End Property
    Private _currentDate As Date
    Private _lastSelectedIndex As Integer = 12
    Private _hasCarryOver As Boolean = True
    Private _endDate As Date
    Private _memoEditor As New UserControl.myTextBox
    Private _components As System.ComponentModel.IContainer
    Private _ignoreRowChange As Boolean = False
    Private _cellIsNull As Boolean = False
    Private _lastTekiyouFilter As String
    Private _filterText As String

    ''' <summary>
    ''' The controls are built first so that the DPI scaling call has created controls to resize;
    ''' calling it earlier would leave the later-created controls unscaled.
    ''' </summary>
    Public Sub New()
        Call Me.InitializeComponent()
        Call AppHelpers.ScaleFormForDpi(Me)
    End Sub

    ''' <summary>
    ''' The component container is released only on an explicit dispose (disposing True), not during
    ''' finalization, where other managed objects may already be gone; the base call runs in both
    ''' cases so the form's own resources are still freed.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Each WithEvents control field lets handlers declared with Handles bind to it, and replacing
    ''' a field's value rebinds those handlers to the new control.
    ''' </summary>
    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents SttsBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DataGrid As UserControl.myC1TrueDBGrid
    Friend WithEvents btnKamoku As UserControl.myButton
    Friend WithEvents btnTekiyou As UserControl.myButton
    Friend WithEvents MonthComboBox As UserControl.myComboBox
    Friend WithEvents MonthLabel As UserControl.myLabel
    Friend WithEvents DescriptionDropdown As UserControl.myC1TrueDBDropdown
    Friend WithEvents drpKamoku As UserControl.myC1TrueDBDropdown
    Friend WithEvents btnLineDelete As UserControl.myButton
    Friend WithEvents btnLineCopy As UserControl.myButton
    Friend WithEvents btnExport As UserControl.myButton
    Public WithEvents lblKurikosiZandaka As UserControl.myLabel
    Friend WithEvents btnResetCol As UserControl.myButton
    Friend WithEvents btnLineInsert As UserControl.myButton
    Friend WithEvents btnLineUp As UserControl.myButton
    Friend WithEvents btnLineDown As UserControl.myButton
    Friend WithEvents btnSort As UserControl.myButton
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents btnPrevMonth As UserControl.myButton
    Friend WithEvents btnNextMonth As UserControl.myButton
    Friend WithEvents btnCurMonth As UserControl.myButton
    Friend WithEvents btnAllManth As UserControl.myButton
    Friend WithEvents drpMemo As UserControl.myC1TrueDBDropdown
    Friend WithEvents lblZandakaTitle As UserControl.myLabel

End Class
