' Makes Enter, Down or Up on a focused tab control move focus to the neighbouring tab-stop control
' on its form, unless mySelectNextControl is false. Up moves backward; Enter and Down move
' forward.
Option Strict On
Option Explicit On 

Imports System
Imports System.Windows.Forms

Namespace UserControl
Partial Public Class myTabControl

    ''' <summary>
    ''' Navigation is on by default.
    ''' </summary>
    Protected _selectNextEnabled As Boolean = True

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Property mySelectNextControl() As Boolean
        Get
            Return _selectNextEnabled
        End Get
        Set(ByVal Value As Boolean)
            _selectNextEnabled = Value
        End Set
    End Property
    Private Sub myTabControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If Not _selectNextEnabled Then
            Return
        End If

        If Focused Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
                Dim parentControl As Control = Parent

                ' Climbs the parent chain to the nearest Form, because SelectNextControl is called
                ' on the form.
                While Not TypeOf parentControl Is Form
                    parentControl = parentControl.Parent
                End While

                Dim parentForm As Form = CType(parentControl, Form)
                ' Searches nested controls and tab stops only, without wrapping past the last or
                ' first control.
                parentForm.SelectNextControl(Me, e.KeyCode <> Keys.Up, True, True, False)
                e.Handled = True
            End If
        End If

    End Sub
End Class
End Namespace
