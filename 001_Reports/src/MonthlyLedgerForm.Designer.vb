Partial Public Class MonthlyLedgerForm
    Inherits System.Windows.Forms.Form

    Private _dataSet As DataSet = New DataSet
    Private _dataAdapter As System.Data.OleDb.OleDbDataAdapter
    Private _changePending As Boolean = False
    Private _isColumnEditing As Boolean = False
    Private _dropdownLoaded As Boolean = False
    Private ReadOnly _modeId As Integer = 999
    Private _monthStart As DateTime
    Private _lastSelectedIndex As Integer = 12
    Private _isBusy As Boolean = False
    Private _fiscalStart As DateTime
    Private _enterCellNull As Boolean = False
    Private _isPrinting As Boolean = False
    Private _caption As String

    Private ReadOnly Property ModeID() As Integer
        Get
            Return _modeId
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        BuildLayout()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private _components As System.ComponentModel.IContainer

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
    Friend WithEvents MonthComboBox As UserControl.myComboBox
    Friend WithEvents lblTuki As UserControl.myLabel
    Friend WithEvents drpKamoku As UserControl.myC1TrueDBDropdown
    Friend WithEvents btnLineDelete As UserControl.myButton
    Friend WithEvents btnLineCopy As UserControl.myButton
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents btnResetCol As UserControl.myButton
    Friend WithEvents btnLineInsert As UserControl.myButton
    Friend WithEvents btnLineDown As UserControl.myButton
    Friend WithEvents btnLineUp As UserControl.myButton
    Friend WithEvents btnSort As UserControl.myButton
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents btnAllManth As UserControl.myButton
    Friend WithEvents btnCurMonth As UserControl.myButton
    Friend WithEvents btnNextMonth As UserControl.myButton
    Friend WithEvents btnPrevMonth As UserControl.myButton
End Class
