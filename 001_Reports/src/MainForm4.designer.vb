Imports System.ComponentModel
Imports System.Data.OleDb

Partial Class MainForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelFooter As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents btnOK As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents tabTab1 As UserControl.myTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GRD2 As UserControl.myC1TrueDBGrid
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents LB_002 As UserControl.myLabel
    Friend WithEvents LB_001 As UserControl.myLabel
    Friend WithEvents LB_003 As UserControl.myLabel
    Friend WithEvents GRD3 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD4 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD1 As UserControl.myC1TrueDBGrid
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents SttsBar2 As System.Windows.Forms.StatusBar
    Friend WithEvents Label2 As UserControl.myLabel
    Friend WithEvents Label3 As UserControl.myLabel
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel

    Private _dataSets As System.Data.DataSet() = New System.Data.DataSet(3) {}
    Private _dataAdapters As OleDbDataAdapter() = New OleDbDataAdapter(3) {}
    Private _grids As UserControl.myC1TrueDBGrid() = New UserControl.myC1TrueDBGrid(3) {}
    Private _tabPages As System.Windows.Forms.TabPage() = New System.Windows.Forms.TabPage(3) {}
    Private _hasChanges As Boolean = False
    Private _editBlocked As Boolean = False

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()
        BuildLayout()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If _components IsNot Nothing Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
