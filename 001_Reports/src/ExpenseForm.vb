' A Windows Forms form that holds two Boolean flags, each exposed through a read/write property
' with no checks or side effects. Construction runs InitializeComponent first and only then passes
' the form to AppHelpers.ScaleFormForDpi, so the helper gets the form in the state
' InitializeComponent left it. Disposal releases the _components container only on an explicit
' dispose, then always defers to the base Form. The remaining members are Friend WithEvents
' control fields, almost all UserControl.myLabel, which any code in the assembly can reach
' directly.
Option Explicit On
Partial Public Class ExpenseForm
    Inherits System.Windows.Forms.Form

#Region "変数"
    ''' <summary>
    ''' 初期処理実行フラグ
    ''' </summary>
    Private _initializedFlag As Boolean = False
    ''' <summary>
    '''  データ入力完了フラグ
    ''' </summary>
    Private _updatedFlag As Boolean = False

#End Region

    ''' <summary>
    ''' Passes _updatedFlag through unchanged. It starts False and changes only when a caller writes
    ''' it, and the setter raises no event, so code that must react to it has to read the property
    ''' itself.
    ''' </summary>
    Public Property Updated As Boolean
        Get
            Return _updatedFlag
        End Get
        Set(ByVal value As Boolean)
            ' Any Boolean is accepted, and writing the current value again has no further effect.
            _updatedFlag = value
        End Set
    End Property
    ''' <summary>
    ''' 初期処理実行フラグ
    ''' </summary>
    Public Property Inited() As Boolean
        Get
            ' Reads _initializedFlag directly. Like Updated, it is never reset automatically, so
            ' code that reuses one form instance sees whatever value was last written.
            Return _initializedFlag
        End Get
        Set(ByVal Value As Boolean)
            _initializedFlag = Value
        End Set
    End Property
    ''' <summary>
    ''' The order matters. In the standard designer pattern, InitializeComponent creates the child
    ''' controls declared below, so AppHelpers.ScaleFormForDpi receives a form that already has them
    ''' rather than an empty one.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dispose(True) comes from an explicit Dispose or Close, and Dispose(False) comes from
    ''' finalization. Only the True case touches _components, because managed objects must not be
    ''' used during finalization.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Nothing test lets a form whose container was never created skip this step instead of
        ' raising NullReferenceException.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' This runs whether disposing is True or False, so the base Form's own cleanup is never
        ' skipped.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' WithEvents makes each field a property whose setter detaches Handles-bound handlers from the
    ''' old control and attaches them to the new one, so assigning a new instance keeps the event
    ''' wiring. Friend opens every field to the whole assembly.
    ''' </summary>
    Friend WithEvents NumberLabel44 As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents NumberLabel43 As UserControl.myLabel
    Friend WithEvents NumberLabel42 As UserControl.myLabel
    Friend WithEvents NumberLabel41 As UserControl.myLabel
    Friend WithEvents NumberLabel40 As UserControl.myLabel
    Friend WithEvents NumberLabel39 As UserControl.myLabel
    Friend WithEvents NumberLabel38 As UserControl.myLabel
    Friend WithEvents NumberLabel37 As UserControl.myLabel
    Friend WithEvents NumberLabel46 As UserControl.myLabel
    Friend WithEvents NumberLabel47 As UserControl.myLabel
    Friend WithEvents NumberLabel48 As UserControl.myLabel
    ''' <summary>
    ''' The lblName fields do not form a continuous range. They cover 01 to 07 plus 31 to 37, 40 to
    ''' 42 and 45 to 49, so code that builds names from an index must allow for missing numbers.
    ''' </summary>
    Friend WithEvents lblName31 As UserControl.myLabel
    Friend WithEvents lblName35 As UserControl.myLabel
    Friend WithEvents lblName36 As UserControl.myLabel
    Friend WithEvents lblName37 As UserControl.myLabel
    Friend WithEvents lblName40 As UserControl.myLabel
    Friend WithEvents lblName41 As UserControl.myLabel
    Friend WithEvents NumberLabel36 As UserControl.myLabel
    Friend WithEvents lblName34 As UserControl.myLabel
    Friend WithEvents lblName33 As UserControl.myLabel
    Friend WithEvents lblName32 As UserControl.myLabel
    ''' <summary>
    ''' The Kamoku fields run from 05 to 08 and are declared in two places, in this group and
    ''' further down between the EntryLabel fields.
    ''' </summary>
    Friend WithEvents Kamoku05 As UserControl.myLabel
    Friend WithEvents Kamoku06 As UserControl.myLabel
    Friend WithEvents lblName47 As UserControl.myLabel
    Friend WithEvents lblName42 As UserControl.myLabel
    Friend WithEvents lblName49 As UserControl.myLabel
    Friend WithEvents lblName45 As UserControl.myLabel
    Friend WithEvents lblName46 As UserControl.myLabel
    Friend WithEvents lblName48 As UserControl.myLabel
    Friend WithEvents lblName02 As UserControl.myLabel
    Friend WithEvents NumberLabel35 As UserControl.myLabel
    Friend WithEvents lblName01 As UserControl.myLabel
    Friend WithEvents lblName03 As UserControl.myLabel
    Friend WithEvents lblName04 As UserControl.myLabel
    Friend WithEvents lblName05 As UserControl.myLabel
    Friend WithEvents lblName06 As UserControl.myLabel
    Friend WithEvents lblName07 As UserControl.myLabel
    ''' <summary>
    ''' The lblNo set covers 01 through 14 with no gaps, but 10 to 14 are declared much further
    ''' down, in reverse order.
    ''' </summary>
    Friend WithEvents lblNo01 As UserControl.myLabel
    Friend WithEvents Label8 As UserControl.myLabel
    Friend WithEvents lblNo02 As UserControl.myLabel
    Friend WithEvents lblNo03 As UserControl.myLabel
    Friend WithEvents lblNo04 As UserControl.myLabel
    Friend WithEvents lblNo05 As UserControl.myLabel
    Friend WithEvents NumberLabel34 As UserControl.myLabel
    Friend WithEvents lblNo06 As UserControl.myLabel
    Friend WithEvents lblNo07 As UserControl.myLabel
    Friend WithEvents lblNo08 As UserControl.myLabel
    Friend WithEvents lblNo09 As UserControl.myLabel
    Friend WithEvents lblColumn1 As UserControl.myLabel
    Friend WithEvents lblColumn2 As UserControl.myLabel
    Friend WithEvents lblColumn3 As UserControl.myLabel
    Friend WithEvents lblColumn4 As UserControl.myLabel
    Friend WithEvents lblColumn5 As UserControl.myLabel
    Friend WithEvents lblColumn6 As UserControl.myLabel
    ''' <summary>
    ''' The lblKeihi set covers 01 through 23 with no gaps, split between this group and a later
    ''' block, so a search by prefix must look in both places.
    ''' </summary>
    Friend WithEvents lblKeihi19 As UserControl.myLabel
    Friend WithEvents NumberLabel33 As UserControl.myLabel
    Friend WithEvents lblKeihi20 As UserControl.myLabel
    Friend WithEvents lblKeihi21 As UserControl.myLabel
    Friend WithEvents lblKeihi22 As UserControl.myLabel
    Friend WithEvents lblKeihi14 As UserControl.myLabel
    Friend WithEvents lblKeihi15 As UserControl.myLabel
    Friend WithEvents lblKeihi16 As UserControl.myLabel
    Friend WithEvents lblKeihi17 As UserControl.myLabel
    Friend WithEvents lblKeihi18 As UserControl.myLabel
    Friend WithEvents lblKeihi23 As UserControl.myLabel
    Friend WithEvents lblKeihi13 As UserControl.myLabel
    ''' <summary>
    ''' Label01 to Label14 are distinct from the single-digit Label1 to Label9 declared nearby.
    ''' Label1 and Label01, for example, are two different controls.
    ''' </summary>
    Friend WithEvents Label01 As UserControl.myLabel
    Friend WithEvents Label02 As UserControl.myLabel
    Friend WithEvents Label03 As UserControl.myLabel
    Friend WithEvents Label04 As UserControl.myLabel
    Friend WithEvents Label05 As UserControl.myLabel
    Friend WithEvents NumberLabel32 As UserControl.myLabel
    Friend WithEvents Label06 As UserControl.myLabel
    Friend WithEvents Label08 As UserControl.myLabel
    Friend WithEvents Label07 As UserControl.myLabel
    Friend WithEvents Label09 As UserControl.myLabel
    Friend WithEvents Label10 As UserControl.myLabel
    Friend WithEvents Label11 As UserControl.myLabel
    Friend WithEvents Label12 As UserControl.myLabel
    Friend WithEvents Label3 As UserControl.myLabel
    Friend WithEvents Label13 As UserControl.myLabel
    Friend WithEvents NumberLabel45 As UserControl.myLabel
    Friend WithEvents Label5 As UserControl.myLabel
    Friend WithEvents Label14 As UserControl.myLabel
    ''' <summary>
    ''' The NumberLabel fields cover 15 through 48 with no gaps, scattered out of order across this
    ''' list.
    ''' </summary>
    Friend WithEvents NumberLabel31 As UserControl.myLabel
    ''' <summary>
    ''' Despite the prefix, every EntryLabel field from 15 through 48 is a myLabel and not an input
    ''' control. EntryLabel36 is declared after 47.
    ''' </summary>
    Friend WithEvents EntryLabel15 As UserControl.myLabel
    Friend WithEvents EntryLabel16 As UserControl.myLabel
    Friend WithEvents EntryLabel17 As UserControl.myLabel
    Friend WithEvents EntryLabel18 As UserControl.myLabel
    Friend WithEvents NumberLabel30 As UserControl.myLabel
    Friend WithEvents NumberLabel29 As UserControl.myLabel
    Friend WithEvents NumberLabel28 As UserControl.myLabel
    Friend WithEvents NumberLabel27 As UserControl.myLabel
    Friend WithEvents NumberLabel26 As UserControl.myLabel
    Friend WithEvents NumberLabel25 As UserControl.myLabel
    Friend WithEvents EntryLabel19 As UserControl.myLabel
    Friend WithEvents NumberLabel24 As UserControl.myLabel
    Friend WithEvents NumberLabel23 As UserControl.myLabel
    Friend WithEvents NumberLabel22 As UserControl.myLabel
    Friend WithEvents NumberLabel21 As UserControl.myLabel
    Friend WithEvents NumberLabel20 As UserControl.myLabel
    Friend WithEvents NumberLabel19 As UserControl.myLabel
    Friend WithEvents EntryLabel20 As UserControl.myLabel
    Friend WithEvents EntryLabel21 As UserControl.myLabel
    Friend WithEvents EntryLabel22 As UserControl.myLabel
    Friend WithEvents EntryLabel23 As UserControl.myLabel
    Friend WithEvents EntryLabel24 As UserControl.myLabel
    Friend WithEvents EntryLabel25 As UserControl.myLabel
    Friend WithEvents EntryLabel26 As UserControl.myLabel
    Friend WithEvents EntryLabel27 As UserControl.myLabel
    Friend WithEvents NumberLabel18 As UserControl.myLabel
    Friend WithEvents NumberLabel17 As UserControl.myLabel
    Friend WithEvents NumberLabel16 As UserControl.myLabel
    Friend WithEvents NumberLabel15 As UserControl.myLabel
    Friend WithEvents Label7 As UserControl.myLabel
    Friend WithEvents lblNo14 As UserControl.myLabel
    Friend WithEvents lblNo13 As UserControl.myLabel
    Friend WithEvents lblNo12 As UserControl.myLabel
    Friend WithEvents Label4 As UserControl.myLabel
    Friend WithEvents lblNo11 As UserControl.myLabel
    Friend WithEvents lblNo10 As UserControl.myLabel
    ''' <summary>
    ''' EntryTextBox49 is the only field here typed UserControl.myTextBox. Code that treats these
    ''' fields uniformly as myLabel must handle it separately.
    ''' </summary>
    Friend WithEvents EntryTextBox49 As UserControl.myTextBox
    Friend WithEvents Label2 As UserControl.myLabel
    Friend WithEvents EntryLabel28 As UserControl.myLabel
    Friend WithEvents EntryLabel29 As UserControl.myLabel
    Friend WithEvents EntryLabel30 As UserControl.myLabel
    Friend WithEvents EntryLabel31 As UserControl.myLabel
    Friend WithEvents lblKeihi07 As UserControl.myLabel
    Friend WithEvents EntryLabel32 As UserControl.myLabel
    Friend WithEvents EntryLabel33 As UserControl.myLabel
    Friend WithEvents EntryLabel34 As UserControl.myLabel
    Friend WithEvents EntryLabel35 As UserControl.myLabel
    Friend WithEvents EntryLabel37 As UserControl.myLabel
    Friend WithEvents EntryLabel38 As UserControl.myLabel
    Friend WithEvents EntryLabel39 As UserControl.myLabel
    Friend WithEvents EntryLabel40 As UserControl.myLabel
    Friend WithEvents Kamoku07 As UserControl.myLabel
    Friend WithEvents lblKeihi12 As UserControl.myLabel
    Friend WithEvents Kamoku08 As UserControl.myLabel
    Friend WithEvents EntryLabel41 As UserControl.myLabel
    ''' <summary>
    ''' MyLabel1 follows none of the numbered prefix schemes, so index-based lookups over the
    ''' EntryLabel or lblKeihi sets will not reach it.
    ''' </summary>
    Friend WithEvents MyLabel1 As UserControl.myLabel
    Friend WithEvents EntryLabel42 As UserControl.myLabel
    Friend WithEvents EntryLabel43 As UserControl.myLabel
    Friend WithEvents EntryLabel44 As UserControl.myLabel
    Friend WithEvents EntryLabel45 As UserControl.myLabel
    Friend WithEvents EntryLabel46 As UserControl.myLabel
    Friend WithEvents EntryLabel47 As UserControl.myLabel
    Friend WithEvents EntryLabel36 As UserControl.myLabel
    Friend WithEvents EntryLabel48 As UserControl.myLabel
    Friend WithEvents lblKeihi01 As UserControl.myLabel
    Friend WithEvents lblKeihi11 As UserControl.myLabel
    Friend WithEvents lblKeihi02 As UserControl.myLabel
    Friend WithEvents lblKeihi03 As UserControl.myLabel
    Friend WithEvents Label9 As UserControl.myLabel
    Friend WithEvents lblKeihi04 As UserControl.myLabel
    Friend WithEvents lblKeihi05 As UserControl.myLabel
    Friend WithEvents lblKeihi06 As UserControl.myLabel
    Friend WithEvents lblKeihi08 As UserControl.myLabel
    Friend WithEvents Label1 As UserControl.myLabel
    Friend WithEvents lblKeihi09 As UserControl.myLabel
    ''' <summary>
    ''' With lblKeihi10, the later lblKeihi block is complete. Together with the block that starts
    ''' at lblKeihi19, it accounts for every number from 01 to 23.
    ''' </summary>
    Friend WithEvents lblKeihi10 As UserControl.myLabel

End Class
