Partial Class PrintOptionsForm2
    Inherits System.Windows.Forms.Form

#Region "初期処理関連"
#Region "Windows フォーム デザイナで必要です。"
    Private components As System.ComponentModel.IContainer
#End Region
#Region "上書き"
    '*** Dispose ***
    Protected Overloads Overrides Sub Dispose( _
    ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region
#Region "デザイナで使用"
    Friend WithEvents btnPrint As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents chkPreview As System.Windows.Forms.CheckBox
    Friend WithEvents TitleLabel As UserControl.myLabel
    Friend WithEvents Label6 As UserControl.myLabel
    Friend WithEvents chkKaipage As System.Windows.Forms.CheckBox
    Friend WithEvents StartMonthCombo As UserControl.myComboBox
    Friend WithEvents EndMonthCombo As UserControl.myComboBox
#End Region
#Region "Windows フォーム デザイナ生成コード"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnPrint = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.chkKaipage = New System.Windows.Forms.CheckBox
        Me.chkPreview = New System.Windows.Forms.CheckBox
        Me.StartMonthCombo = New UserControl.myComboBox
        Me.TitleLabel = New UserControl.myLabel
        Me.Label6 = New UserControl.myLabel
        Me.EndMonthCombo = New UserControl.myComboBox
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.CatchEnter = False
        Me.btnPrint.ColorType = UserControl.myButton.GEnm_btnColorType.Execute
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(32, 128)
        Me.btnPrint.Name = ""
        Me.btnPrint.Size = New System.Drawing.Size(128, 32)
        Me.btnPrint.TabIndex = 6
        Me.btnPrint.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Execute
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(176, 128)
        Me.btnCancel.Name = ""
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = ""
        '
        'chkKaipage
        '
        Me.chkKaipage.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkKaipage.ForeColor = System.Drawing.Color.Navy
        Me.chkKaipage.Location = New System.Drawing.Point(24, 48)
        Me.chkKaipage.Name = ""
        Me.chkKaipage.Size = New System.Drawing.Size(192, 24)
        Me.chkKaipage.TabIndex = 4
        Me.chkKaipage.Text = ""
        '
        'chkPreview
        '
        Me.chkPreview.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPreview.Location = New System.Drawing.Point(24, 88)
        Me.chkPreview.Name = ""
        Me.chkPreview.Size = New System.Drawing.Size(192, 24)
        Me.chkPreview.TabIndex = 5
        Me.chkPreview.Text = ""
        '
        'StartMonthCombo
        '
        Me.StartMonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartMonthCombo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartMonthCombo.Location = New System.Drawing.Point(72, 16)
        Me.StartMonthCombo.MaxDropDownItems = 30
        Me.StartMonthCombo.myAutoComplete = False
        Me.StartMonthCombo.myAutoDropDown = False
        Me.StartMonthCombo.myValue = Nothing
        Me.StartMonthCombo.Name = ""
        Me.StartMonthCombo.Size = New System.Drawing.Size(104, 24)
        Me.StartMonthCombo.TabIndex = 1
        '
        'TitleLabel
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(16, 16)
        Me.TitleLabel.Name = ""
        Me.TitleLabel.Size = New System.Drawing.Size(48, 20)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "月間"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(176, 16)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(37, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "～"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EndMonthCombo
        '
        Me.EndMonthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndMonthCombo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EndMonthCombo.Location = New System.Drawing.Point(208, 16)
        Me.EndMonthCombo.MaxDropDownItems = 30
        Me.EndMonthCombo.myAutoComplete = False
        Me.EndMonthCombo.myAutoDropDown = False
        Me.EndMonthCombo.myValue = Nothing
        Me.EndMonthCombo.Name = ""
        Me.EndMonthCombo.Size = New System.Drawing.Size(104, 24)
        Me.EndMonthCombo.TabIndex = 3
        '
        'PrintOptionsForm2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(338, 176)
        Me.Controls.Add(Me.EndMonthCombo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.StartMonthCombo)
        Me.Controls.Add(Me.chkPreview)
        Me.Controls.Add(Me.chkKaipage)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub
#End Region
#End Region

End Class
