Partial Public Class DataEntryForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents GRD3 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD4 As UserControl.myC1TrueDBGrid
    Friend WithEvents tabTab4 As UserControl.myTabControl
    Friend WithEvents GRD5 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD6 As UserControl.myC1TrueDBGrid
    Friend WithEvents tabTab5 As UserControl.myTabControl
    Friend WithEvents GRD7 As UserControl.myC1TrueDBGrid
    Friend WithEvents GRD8 As UserControl.myC1TrueDBGrid
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage

    'Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New UserControl.myLabel
        Me.Label1 = New UserControl.myLabel
        Me.HDR_MSG = New UserControl.myLabel
        Me.MyLabel1 = New UserControl.myLabel
        Me.btnExcel = New UserControl.myButton
        Me.btnPrint = New UserControl.myButton
        Me.btnLineDelete = New UserControl.myButton
        Me.btnOK = New UserControl.myButton
        Me.btnCancel = New UserControl.myButton
        Me.tabTab1 = New UserControl.myTabControl
        Me.SttsBar2 = New System.Windows.Forms.StatusBar
        Me.SuspendLayout()
        '
        'lblTitle, Label1, HDR_MSG
        '
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(255, 136, 119)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(283, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(283, 28)
        Me.HDR_MSG.Name = "HDR_MSG"
        Me.HDR_MSG.ForeColor = System.Drawing.Color.Red
        Me.HDR_MSG.Location = New System.Drawing.Point(300, 44)
        Me.HDR_MSG.Size = New System.Drawing.Size(300, 22)
        Me.MyLabel1.Name = "MyLabel1"
        Me.MyLabel1.Location = New System.Drawing.Point(610, 44)
        Me.MyLabel1.Size = New System.Drawing.Size(100, 22)
        '
        'ボタン (F6 btnExcel, F8 btnPrint, btnLineDelete, F10 btnOK, F12 btnCancel)
        '
        Dim buttons() As UserControl.myButton = {Me.btnExcel, Me.btnPrint, Me.btnLineDelete, Me.btnOK, Me.btnCancel}
        Dim buttonNames() As String = {"btnExcel", "btnPrint", "btnLineDelete", "btnOK", "btnCancel"}
        Dim buttonTexts() As String = {"", "印刷", "", "OK", "キャンセル"}
        For i As Integer = 0 To buttons.Length - 1
            buttons(i).Name = buttonNames(i)
            buttons(i).Text = buttonTexts(i)
            buttons(i).Location = New System.Drawing.Point(300 + i * 112, 8)
            buttons(i).Size = New System.Drawing.Size(112, 32)
            buttons(i).TabIndex = 1 + i
            Me.Controls.Add(buttons(i))
        Next
        '
        'tabTab1: TabPage1-4 にそれぞれ内側のタブ (tabTab2-5) を置き、その2ページ (TabPage5-12) に GRD1-8 と drpList1-8
        '
        Me.tabTab1.Name = "tabTab1"
        Me.tabTab1.Location = New System.Drawing.Point(16, 48)
        Me.tabTab1.Size = New System.Drawing.Size(848, 610)
        Me.tabTab1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tabTab1.TabIndex = 0
        Me.tabTab2 = New UserControl.myTabControl
        Me.tabTab3 = New UserControl.myTabControl
        Me.tabTab4 = New UserControl.myTabControl
        Me.tabTab5 = New UserControl.myTabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage : Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage : Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage : Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage : Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage : Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TabPage11 = New System.Windows.Forms.TabPage : Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GRD1 = New UserControl.myC1TrueDBGrid : Me.GRD2 = New UserControl.myC1TrueDBGrid
        Me.GRD3 = New UserControl.myC1TrueDBGrid : Me.GRD4 = New UserControl.myC1TrueDBGrid
        Me.GRD5 = New UserControl.myC1TrueDBGrid : Me.GRD6 = New UserControl.myC1TrueDBGrid
        Me.GRD7 = New UserControl.myC1TrueDBGrid : Me.GRD8 = New UserControl.myC1TrueDBGrid
        Me.drpList1 = New UserControl.myC1TrueDBDropdown : Me.drpList2 = New UserControl.myC1TrueDBDropdown
        Me.drpList3 = New UserControl.myC1TrueDBDropdown : Me.drpList4 = New UserControl.myC1TrueDBDropdown
        Me.drpList5 = New UserControl.myC1TrueDBDropdown : Me.drpList6 = New UserControl.myC1TrueDBDropdown
        Me.drpList7 = New UserControl.myC1TrueDBDropdown : Me.drpList8 = New UserControl.myC1TrueDBDropdown
        Dim outerPages() As System.Windows.Forms.TabPage = {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4}
        Dim innerTabs() As UserControl.myTabControl = {Me.tabTab2, Me.tabTab3, Me.tabTab4, Me.tabTab5}
        Dim innerPages() As System.Windows.Forms.TabPage = {Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.TabPage8, Me.TabPage9, Me.TabPage10, Me.TabPage11, Me.TabPage12}
        Dim grids() As UserControl.myC1TrueDBGrid = {Me.GRD1, Me.GRD2, Me.GRD3, Me.GRD4, Me.GRD5, Me.GRD6, Me.GRD7, Me.GRD8}
        Dim drops() As UserControl.myC1TrueDBDropdown = {Me.drpList1, Me.drpList2, Me.drpList3, Me.drpList4, Me.drpList5, Me.drpList6, Me.drpList7, Me.drpList8}
        For i As Integer = 0 To 3
            outerPages(i).Name = "TabPage" & (i + 1)
            outerPages(i).Text = CStr(i + 1)
            Me.tabTab1.Controls.Add(outerPages(i))
            innerTabs(i).Name = "tabTab" & (i + 2)
            innerTabs(i).Dock = System.Windows.Forms.DockStyle.Fill
            outerPages(i).Controls.Add(innerTabs(i))
            For j As Integer = 0 To 1
                Dim k As Integer = i * 2 + j
                innerPages(k).Name = "TabPage" & (k + 5)
                innerPages(k).Text = CStr(j + 1)
                innerTabs(i).Controls.Add(innerPages(k))
                grids(k).Name = "GRD" & (k + 1)
                grids(k).Dock = System.Windows.Forms.DockStyle.Fill
                drops(k).Name = "drpList" & (k + 1)
                drops(k).Visible = False
                innerPages(k).Controls.Add(drops(k))
                innerPages(k).Controls.Add(grids(k))
            Next
        Next
        '
        'SttsBar2
        '
        Me.SttsBar2.Name = "SttsBar2"
        Me.SttsBar2.SizingGrip = False
        '
        'DataEntryForm
        '
        Me.ClientSize = New System.Drawing.Size(880, 683)
        Me.Controls.Add(Me.SttsBar2)
        Me.Controls.Add(Me.HDR_MSG)
        Me.Controls.Add(Me.MyLabel1)
        Me.Controls.Add(Me.tabTab1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "DataEntryForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

End Class
