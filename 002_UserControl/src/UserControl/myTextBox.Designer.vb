Option Strict On
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports System.ComponentModel

Namespace UserControl
Partial Class myTextBox
    Inherits Windows.Forms.TextBox

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' リソースをクリーンアップします。
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' デザイン サポートに必要なメソッドです。コード エディタで内容を変更しないでください。
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub

End Class
End Namespace
