' Part of a Windows Forms form class. It declares the form's input controls as event-bound fields,
' holds references to five other forms handed in from outside, and keeps two lookup tables for tax
' offices and addresses. The constructor builds the controls and then rescales the form for screen
' DPI. Dispose releases the component container before handing off to the base form. The sub-form
' references can be set from outside but not read, so only this class uses them.
Imports System.Windows.Forms
Imports System.Data.OleDb
Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls' events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents txtSimei As UserControl.myTextBox
    Friend WithEvents Label8 As UserControl.myLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents MyLabel5 As UserControl.myLabel
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents MyLabel13 As UserControl.myLabel
    Friend WithEvents btnSetZeimusyo As UserControl.myButton
    Friend WithEvents MyLabel12 As UserControl.myLabel
    Friend WithEvents cmbAddr As UserControl.myComboBox
    Friend WithEvents cmbAddrKen As UserControl.myComboBox
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents TaxOfficePrefecture As UserControl.myComboBox
    Friend WithEvents txtAddr As UserControl.myTextBox
    Friend WithEvents btnSetAddr As UserControl.myButton
    Friend WithEvents MyLabel3 As UserControl.myLabel
    Friend WithEvents lblHelp2 As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents Label10 As UserControl.myLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents txtPost1 As UserControl.myTextBox
    Friend WithEvents Label12 As UserControl.myLabel
    Friend WithEvents lblHelp3 As UserControl.myLabel
    Friend WithEvents txtTel1 As UserControl.myTextBox
    Friend WithEvents Label13 As UserControl.myLabel
    Friend WithEvents txtPost2 As UserControl.myTextBox
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents txtTel2 As UserControl.myTextBox
    Friend WithEvents MyLabel4 As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents lblHelp1 As UserControl.myLabel
    Friend WithEvents MyLabel2 As UserControl.myLabel
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents btnAboutETax As UserControl.myButton
    Friend WithEvents Label14 As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents txtTel3 As UserControl.myTextBox
    Friend WithEvents TaxOffice As UserControl.myComboBox
    Friend WithEvents txtRiyosyaNo As UserControl.myTextBox

    ''' <summary>
    ''' Container for non-visual components. It may stay Nothing, which Dispose checks for.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    'sub-form
    Public WriteOnly Property frmSub1() As ExpenseForm
        Set(ByVal value As ExpenseForm)
            ' Only stores the reference. The form is not shown here, and Dispose below does not
            ' release it.
            _ledgerInputs = value
        End Set
    End Property
    Private _ledgerInputs As ExpenseForm

    Public WriteOnly Property frmSub2() As GridForm2
        Set(ByVal value As GridForm2)
            _subFormTwo = value
        End Set
    End Property
    Private _subFormTwo As GridForm2

    Public WriteOnly Property frmSub3() As GridForm
        Set(ByVal value As GridForm)
            _mainGridPanel = value
        End Set
    End Property
    Private _mainGridPanel As GridForm

    Public WriteOnly Property frmSub4() As DeductionForm
        Set(ByVal value As DeductionForm)
            _subFormFour = value
        End Set
    End Property
    Private _subFormFour As DeductionForm

    Public WriteOnly Property frmSub5() As GridEditorForm
        Set(ByVal value As GridEditorForm)
            _gridPanel = value
        End Set
    End Property
    Private _gridPanel As GridEditorForm

    ''' <summary>
    ''' These are ReadOnly, so only a constructor could assign them. The constructor shown leaves
    ''' them at their initial values.
    ''' </summary>
    Private ReadOnly _dataFilePath As String = ""
    Private ReadOnly _textValue2 As String = ""
    Private ReadOnly _csvFileName As String = ""
    ''' <summary>
    ''' Both tables start as Nothing, so any code that reads them must handle the case where they
    ''' are not yet loaded.
    ''' </summary>
    Private _taxOfficeTable As DataTable = Nothing
    Private _addressTable As DataTable = Nothing

    Public Sub New()
        InitializeComponent()
        ' Scaling runs after InitializeComponent so that it acts on controls that already exist.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose. During finalization, disposing is
        ' False and managed objects must not be touched.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' This runs on both paths, so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
