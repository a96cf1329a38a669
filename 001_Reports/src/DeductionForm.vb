' Form that declares grid, label and text box controls along with DataSet and OleDb adapter
' fields, and exposes three Boolean flags as properties. The constructor builds the controls
' through InitializeComponent, then passes the form to AppHelpers.ScaleFormForDpi. Dispose
' releases the _components container before handing off to the base form.
Partial Public Class DeductionForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets event handlers in this class attach to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Label1 As UserControl.myLabel
 Friend WithEvents AccountGrid1 As UserControl.myC1TrueDBGrid
 Friend WithEvents Label2 As UserControl.myLabel
 Friend WithEvents AccountGrid2 As UserControl.myC1TrueDBGrid
 Friend WithEvents DetailGrid As UserControl.myC1TrueDBGrid
 Friend WithEvents txtKeisanhouhou As UserControl.myTextBox
 Friend WithEvents Label3 As UserControl.myLabel
 Friend WithEvents Label147 As UserControl.myLabel
 Friend WithEvents Label4 As UserControl.myLabel
 Friend WithEvents Label5 As UserControl.myLabel
 Friend WithEvents AccountGrid3 As UserControl.myC1TrueDBGrid
 Friend WithEvents Label7 As UserControl.myLabel
 Friend WithEvents Label10 As UserControl.myLabel
 Friend WithEvents Label91 As UserControl.myLabel
 Friend WithEvents Label94 As UserControl.myLabel
 Friend WithEvents Label98 As UserControl.myLabel
 Friend WithEvents Label97 As UserControl.myLabel
 Friend WithEvents Label90 As UserControl.myLabel
 Friend WithEvents Label93 As UserControl.myLabel
 Friend WithEvents Label51 As UserControl.myLabel
 Friend WithEvents Label321 As UserControl.myLabel
 Friend WithEvents Label322 As UserControl.myLabel
 Friend WithEvents Label323 As UserControl.myLabel
 Friend WithEvents Label324 As UserControl.myLabel
 Friend WithEvents Label325 As UserControl.myLabel
 Friend WithEvents Label327 As UserControl.myLabel
 Friend WithEvents Label328 As UserControl.myLabel
 Friend WithEvents Label329 As UserControl.myLabel
 Friend WithEvents Label330 As UserControl.myLabel
 Friend WithEvents Label331 As UserControl.myLabel
 Friend WithEvents Label332 As UserControl.myLabel
 Friend WithEvents Label333 As UserControl.myLabel
 Friend WithEvents Label34 As UserControl.myLabel
 Private _calculationData As DataSet
    Private _dataSet As DataSet
    Private _dataSet3 As DataSet
    Private _dataSet4 As DataSet
    Private _dataAdapter As System.Data.OleDb.OleDbDataAdapter
 Private _dataAdapter2 As System.Data.OleDb.OleDbDataAdapter
 Private _oleDbAdapter3 As System.Data.OleDb.OleDbDataAdapter
 Private _oleDbAdapter4 As System.Data.OleDb.OleDbDataAdapter
 ''' <summary>
 ''' These three flags start False and are changed here only through the Inited, Updated and
 ''' GridEdit setters.
 ''' </summary>
 Private _inited As Boolean = False
 Private _dataLoaded As Boolean = False
 Private _columnEditing As Boolean = False
 Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Updated reads and writes _dataLoaded. For either input the setter leaves the flag equal to
    ''' value, so Updated = False stores False and Updated = True stores True.
    ''' </summary>
    Public Property Updated() As Boolean
        Get
            Return _dataLoaded
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                _dataLoaded = False
            End If
            _dataLoaded = value
        End Set
    End Property

    Public Property Inited() As Boolean
        Get
            Return _inited
        End Get
        Set(ByVal value As Boolean)
            _inited = value
        End Set
    End Property

    Public Property GridEdit() As Boolean
        Get
            Return _columnEditing
        End Get
        Set(ByVal value As Boolean)
            _columnEditing = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent so the controls it creates are already on the form when
        ' scaling runs.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, meaning an explicit Dispose call;
        ' a Nothing container is skipped. MyBase.Dispose runs in every case.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
