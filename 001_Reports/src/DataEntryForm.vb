' Declares part of a data-entry window: the constructor builds the designer controls and then
' applies DPI scaling, and Dispose releases the designer's component container before the base
' form cleans up. Fixed 4-by-2 arrays hold data sets, OleDb adapters, grids and dropdowns, beside
' dirty, closable, read-only and closing flags.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bounds (3, 1) give indices 0 to 3 and 0 to 1, so eight slots, each Nothing until assigned.
    ''' </summary>
    Private _dataSets(3, 1) As DataSet
    Private _dataAdapters(3, 1) As OleDbDataAdapter
    Private _grids(3, 1) As UserControl.myC1TrueDBGrid
    Private _dropdowns(3, 1) As UserControl.myC1TrueDBDropdown
    Private _isDirty As Boolean = False
    Private _canClose As Boolean = False
    Private _isReadOnly As Boolean = False
    ''' <summary>
    ''' Starts at -1, which no tab page index can equal.
    ''' </summary>
    Private _selectedTabIndex As Integer = -1
    Private _isClosing As Boolean = False

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        AppHelpers.ScaleFormForDpi(Me)

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call passes True; during finalization the container is skipped,
        ' while MyBase.Dispose runs either way.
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
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GRD1 As UserControl.myC1TrueDBGrid
    Friend WithEvents tabTab2 As UserControl.myTabControl
    Friend WithEvents GRD2 As UserControl.myC1TrueDBGrid
    Friend WithEvents tabTab3 As UserControl.myTabControl
#End Region

End Class
