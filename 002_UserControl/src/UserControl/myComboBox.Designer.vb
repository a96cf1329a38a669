Imports System.ComponentModel

Namespace UserControl
Partial Public Class myComboBox
    Inherits System.Windows.Forms.ComboBox
    Private components As IContainer

#Region " Windows Form Designer generated code "
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Name = ("")

    End Sub

#End Region
End Class
End Namespace
