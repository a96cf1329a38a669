<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm7
    Inherits System.Windows.Forms.Form

    'Form 재정의 dispose를 사용하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnManual As UserControl.myButton
    Friend WithEvents btnUpdate As UserControl.myButton
    Friend WithEvents btnSupportInfo As UserControl.myButton
    Friend WithEvents btnKamokuTekiyo As UserControl.myButton

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnManual = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.btnUpdate = New UserControl.myButton
        Me.btnSupportInfo = New UserControl.myButton
        Me.btnKamokuTekiyo = New UserControl.myButton
        Me.SuspendLayout()
        '
        'btnManual
        '
        Me.btnManual.CatchEnter = False
        Me.btnManual.ColorType = UserControl.myButton.GEnm_btnColorType.BLUE Or UserControl.myButton.GEnm_btnColorType.NEW_UI
        Me.btnManual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnManual.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnManual.Location = New System.Drawing.Point(24, 16)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(208, 32)
        Me.btnManual.TabIndex = 0
        Me.btnManual.Text = "マニュアル"
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.BLUE Or UserControl.myButton.GEnm_btnColorType.NEW_UI
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(24, 216)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(208, 32)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = ""
        '
        'btnUpdate
        '
        Me.btnUpdate.CatchEnter = False
        Me.btnUpdate.ColorType = UserControl.myButton.GEnm_btnColorType.BLUE Or UserControl.myButton.GEnm_btnColorType.NEW_UI
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(24, 160)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(207, 32)
        Me.btnUpdate.TabIndex = 3
        Me.btnUpdate.Text = ""
        '
        'btnSupportInfo
        '
        Me.btnSupportInfo.CatchEnter = False
        Me.btnSupportInfo.ColorType = UserControl.myButton.GEnm_btnColorType.BLUE Or UserControl.myButton.GEnm_btnColorType.NEW_UI
        Me.btnSupportInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSupportInfo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSupportInfo.Location = New System.Drawing.Point(24, 112)
        Me.btnSupportInfo.Name = "btnSupportInfo"
        Me.btnSupportInfo.Size = New System.Drawing.Size(207, 32)
        Me.btnSupportInfo.TabIndex = 2
        Me.btnSupportInfo.Text = ""
        '
        'btnKamokuTekiyo
        '
        Me.btnKamokuTekiyo.CatchEnter = False
        Me.btnKamokuTekiyo.ColorType = UserControl.myButton.GEnm_btnColorType.BLUE Or UserControl.myButton.GEnm_btnColorType.NEW_UI
        Me.btnKamokuTekiyo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKamokuTekiyo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKamokuTekiyo.Location = New System.Drawing.Point(24, 64)
        Me.btnKamokuTekiyo.Name = "btnKamokuTekiyo"
        Me.btnKamokuTekiyo.Size = New System.Drawing.Size(208, 32)
        Me.btnKamokuTekiyo.TabIndex = 1
        Me.btnKamokuTekiyo.Text = "科目摘要"
        '
        'MainForm7
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(258, 264)
        Me.Controls.Add(Me.btnKamokuTekiyo)
        Me.Controls.Add(Me.btnSupportInfo)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnManual)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm7"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub

End Class
