Partial Class ImportForm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents btnImport As UserControl.myButton
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel
    Friend WithEvents txtLog As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As UserControl.myLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnImport = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.btnExport = New UserControl.myButton()
        Me.HDR_MSG = New UserControl.myLabel()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.Label1 = New UserControl.myLabel()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.CatchEnter = False
        Me.btnImport.ColorType = UserControl.myButton.GEnm_btnColorType.Insert
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImport.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnImport.Location = New System.Drawing.Point(144, 40)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(128, 32)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "F8:XNL IMPORT"
        '
        'btnCancel
        '
        Me.btnCancel.CatchEnter = False
        Me.btnCancel.ColorType = UserControl.myButton.GEnm_btnColorType.Insert
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(272, 40)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "F12:CANCEL"
        '
        'btnExport
        '
        Me.btnExport.CatchEnter = False
        Me.btnExport.ColorType = UserControl.myButton.GEnm_btnColorType.Insert
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExport.Location = New System.Drawing.Point(16, 40)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(128, 32)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "F3:X Ű"
        '
        'HDR_MSG
        '
        Me.HDR_MSG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HDR_MSG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HDR_MSG.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.Location = New System.Drawing.Point(16, 8)
        Me.HDR_MSG.Name = "HDR_MSG"
        Me.HDR_MSG.Size = New System.Drawing.Size(384, 22)
        Me.HDR_MSG.TabIndex = 0
        Me.HDR_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLog
        '
        Me.txtLog.AcceptsReturn = True
        Me.txtLog.AutoSize = False
        Me.txtLog.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLog.Location = New System.Drawing.Point(16, 112)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(384, 320)
        Me.txtLog.TabIndex = 5
        Me.txtLog.Text = ""
        Me.txtLog.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("AŘȪ͜сԧفݪࡰ५੫ୢ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "宛襏罒撝"
        '
        'ImportForm2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(418, 448)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportForm2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FORM I"
        Me.ResumeLayout(False)

    End Sub

End Class
