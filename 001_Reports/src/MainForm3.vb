''' <summary>
''' Hosts five child sheet forms inside tab pages and coordinates loading, totaling and saving them
''' as one report. On load, INI_Form opens the shared database connection and creates and seeds work
''' tables through Form_Ini. Form_Create1 then embeds and loads each sheet, and CalculateTotals
''' copies figures between the sheets and derives the summary values. The sheets report their state
''' through their Updated and GridEdit properties, which endcellupdate and begincellupdate fold into
''' Flg2 and Flg1. Every save path goes through WklibQuery, which recomputes, saves each sheet,
''' checks totals against the database and writes summary values in one transaction; closing, e-Tax,
''' export and print first offer that save when Flg2 is set.
''' </summary>
Public Class MainForm3

    'Grid編集中ﾌﾗｸﾞ
    Private Flg1 As Boolean = False
    'フォームが更新されたときの判定ﾌﾗｸﾞ
    Private Flg2 As Boolean = False

    ''' <summary>
    ''' One instance of each child sheet lives as long as this form. Form_Create1 embeds these
    ''' instances in the tabs, and the same object references are handed to RegistrationForm and
    ''' PrintForm, so those dialogs work on the sheets already loaded here.
    ''' </summary>
    Private frmSub1 As ExpenseForm = New ExpenseForm()
    Private frmSub2 As GridForm2 = New GridForm2()
    Private _frmSub3 As GridForm = New GridForm()
    ''' <summary>
    ''' Read-only accessor for the third sheet; in this file the backing field is only assigned at
    ''' construction, so callers get the instance embedded in TabPage3.
    ''' </summary>
    Public ReadOnly Property frmSub3() As GridForm
        Get
            Return Me._frmSub3
        End Get
    End Property
    Private _frmSub4 As DeductionForm = New DeductionForm()
    ''' <summary>
    ''' Read-only accessor for the fourth sheet, the instance embedded in TabPage4 and used by
    ''' CalculateTotals and CheckTotals.
    ''' </summary>
    Public ReadOnly Property frmSub4() As DeductionForm
        Get
            Return Me._frmSub4
        End Get
    End Property
    Private frmSub5 As GridEditorForm = New GridEditorForm()

    '集計用の加算額
    Private m_Extra1 As Decimal
    ''' <summary>
    ''' The four adders are read once by ExecuteScalar in Form_Ini and default to 0 when the result
    ''' does not convert. In CalculateTotals, m_Extra1 to m_Extra3 are added into row 23 of
    ''' frmSub5.GRD1 and m_Extra4 into row 13 of frmSub5.GRD2.
    ''' </summary>
    Private m_Extra2 As Decimal
    Private m_Extra3 As Decimal
    Private m_Extra4 As Decimal

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the controls created there already exist when the
        ' form is passed for DPI scaling.
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

#Region "         ﾌｫｰﾑｲﾍﾞﾝﾄ             "
    ''' <summary>
    ''' INI_Form does the whole build, including embedding and loading the sheets; ValidateGrid on
    ''' the third sheet runs only after INI_Form returns.
    ''' </summary>
    Private Sub cm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call INI_Form()
        _frmSub3.ValidateGrid()
    End Sub

    'ﾌｫｰﾑ キーダウン
    Private Sub cm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Flg1 is rebuilt from the sheets on every key press, so the function-key gate below
        ' reflects the current grid-edit state rather than a stale value.
        Call begincellupdate()
        Select Case e.KeyCode
            ' While any sheet's grid is editing, every key from F1 to F12 is ignored, so a
            ' shortcut cannot save, print or close while a cell edit is still open.
            Case Keys.F1 To Keys.F12
                If Flg1 = True Then Exit Sub
        End Select

        ' Shortcut map: F5 to btnETax, F6 to btnExport, F8 to btnPrint, F10 to btnOK and F12 to
        ' btnCancel; other function keys do nothing here.
        Select Case e.KeyCode
            Case Keys.F5
                Call btnETax.ClickMe()
            Case Keys.F6
                Call btnExport.ClickMe()
            Case Keys.F8
                Call btnPrint.ClickMe()
            Case Keys.F10
                Call btnOK.ClickMe()
            Case Keys.F12
                Call btnCancel.ClickMe()
        End Select

    End Sub

    ''' <summary>
    ''' Runs before the form closes. If Flg2 shows no pending changes, the close goes ahead without
    ''' a prompt.
    ''' </summary>
    Private Sub CloseQuery(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Merges the sheets' Updated flags into Flg2 first; without this, edits made since the
        ' last merge would not trigger the save prompt.
        Call endcellupdate()
        If Flg2 = False Then Exit Sub
        ' Yes means save, No means close without saving, and Cancel keeps the form open.
        Dim RTN As DialogResult = AppHelpers.ShowYesNoCancelMessage("全厗㉜㍕喌庱㚕煽鬷㥓㩽㭛㰃", MessageBoxIcon.Question)
        If RTN = DialogResult.No Then Exit Sub
        If RTN = DialogResult.Cancel Then e.Cancel = True : Exit Sub
        ' The close continues only when WklibQuery returns True; a failed save or a totals check
        ' the user stops keeps the form open with its data.
        If WklibQuery() = True Then Exit Sub
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Handles blnETaxTest rather than btnETax. It only shows NoticeForm modally over this form and
    ''' disposes it afterward.
    ''' </summary>
    Private Sub btnETax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnETaxTest.Click
        Dim frmSub As New NoticeForm
        Call frmSub.ShowDialog(Me)
        frmSub.Dispose()
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    'e-Tax起動
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub BtnETax2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnETax.Click

        ' The guard has three outcomes. When registered but not activated for this machine code, a
        ' warning is shown and activation is run, and the action stops if activation fails. When
        ' not registered, NoticeForm is shown and the action stops. Only a registered, activated
        ' install, or one activated just now, reaches the save prompt below.
        If ReportHelpers.IsRegistered(2016) Then
            If ActivationChecker.IsActivated(ActivationChecker.GetMachineCode()) = False Then
                Call AppHelpers.ShowMessage("m_PG_KEY & vbCrLf & ﾃﾞｰﾀ更新中のため、操作できません。", MessageBoxIcon.Warning)
                If ActivationChecker.RunActivation(Me) = False Then Exit Sub
            End If
        Else
            Dim frm As New NoticeForm
            frm.ShowDialog(Me)
            frm.Dispose()
            Exit Sub
        End If

        ' The same save gate as export and print: merge the sheets' Updated flags, and if anything
        ' changed, ask first. No cancels the action, and a failed WklibQuery stops it as well, so
        ' RegistrationForm only opens on saved data.
        Call endcellupdate()
        If Flg2 = True Then
            If AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            If WklibQuery() = False Then Exit Sub
        End If

        ' RegistrationForm receives the five live sheet instances by reference rather than
        ' reloading them.
        Dim frm2 As New RegistrationForm
        frm2.frmSub1 = frmSub1
        frm2.frmSub2 = frmSub2
        frm2.frmSub3 = _frmSub3
        frm2.frmSub4 = _frmSub4
        frm2.frmSub5 = frmSub5
        Call frm2.ShowDialog(Me)
        frm2.Dispose()

    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Export stops with an informational message when the Office check fails, before any save
        ' prompt is shown.
        If AppHelpers.IsOfficeInstalled() = False Then
            Call AppHelpers.ShowMessage("NT-6341.鋭ﾈ画面が前面に表示", MessageBoxIcon.Information)
            Exit Sub
        End If

        Call endcellupdate()
        If Flg2 = True Then
            If AppHelpers.ShowYesNoMessage("", MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            If WklibQuery() = False Then Exit Sub
        End If

        ' PrintForm gets the same five sheet references as RegistrationForm, after the save gate
        ' above has passed.
        Dim frm As New PrintForm
        frm.frmSub1 = frmSub1
        frm.frmSub2 = frmSub2
        frm.frmSub3 = _frmSub3
        frm.frmSub4 = _frmSub4
        frm.frmSub5 = frmSub5
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call endcellupdate()
        ' A No answer abandons printing altogether rather than printing unsaved figures.
        If Flg2 = True Then
            If AppHelpers.ShowYesNoMessage("窓檽㾇Ҕँङণ૓", MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            If WklibQuery() = False Then Exit Sub
        End If

        ' Unlike export and e-Tax, PrintOptionsForm is not given the sheet instances here.
        Dim frmPrint As PrintOptionsForm = New PrintOptionsForm()
        Call frmPrint.ShowDialog(Me)
        frmPrint.Dispose()

    End Sub

    '更新
    Private Sub BtnClick消費税集計表更新_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The confirmation appears only when the full recalculate, save, check and summary write
        ' succeeds; on failure nothing is shown here, because SaveTotals and Form_Ini log
        ' exceptions rather than raising them.
        If WklibQuery() = True Then
            Call AppHelpers.ShowMessage("汷窛擳描尸㖚灼鐴㡒㥺㩔㭝㰃", MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing runs CloseQuery, so F12 and this button still get the save prompt.
        Me.Close()
    End Sub

    Private Sub tabTab1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabTab1.SelectedIndexChanged
        ' Created is False while the form is still being built, so tab changes raised during
        ' initialization do not recalculate over half-loaded sheets.
        If Me.Created Then
            Select Case tabTab1.SelectedIndex
                ' Tabs 0, 3 and 4 show figures that CalculateTotals derives or writes, so they are
                ' refreshed on entry; tabs 1 and 2 are source sheets and are left as they are.
                Case 0, 3, 4
                    Call CalculateTotals()
                Case 1, 2
                Case Else
            End Select
        End If
    End Sub

#End Region

#Region "         関数ｲﾍﾞﾝﾄ             "
    '-------------------------------------------------------------------------------------------------------------------------------
    '　画面の初期化
    '-------------------------------------------------------------------------------------------------------------------------------
    Private Sub INI_Form()

        Me.Text = "汹窕擹"
        lblTitle.Text = "汹窕擹"

        ' The form caption gets the current date in yyyy/MM/dd form appended to its fixed text,
        ' and the title label gets the year 2016 between fixed pieces.
        Me.Text = Me.Text & "#įȡ" & Now.ToString("yyyy/MM/dd")
        lblTitle.Text = lblTitle.Text & """Ĭ" & 2016 & "幷匄Ȭ"

        Me.Icon = ReportHelpers.GetAppIcon(False)
        ' The form is shown before the long build so the progress bar and status label stay
        ' visible while work tables are prepared and sheets are loaded.
        Me.Visible = True

        ' The first tab stays hidden until every sheet is loaded and totals are computed, so
        ' partial figures are not displayed.
        Me.TabPage1.Visible = False

        Call ReportHelpers.SetLabelStatus(HDR_MSG, "誨躸䰮㍥㑘", True)

        PrgBar.Value = 0
        ' Maximum 15 matches the increments made during the build: Form_Ini adds 1 six times (6),
        ' and Form_Create1 adds 1, 3, 3 and 2 (9), for 6 + 9 = 15.
        PrgBar.Maximum = 15
        PrgBar.Step = 1
        Me.PrgBar.Show()

        'ワークテーブルの初期化
        If Form_Ini() = False Then Me.Close() : Exit Sub

        '各表を配置
        Call Form_Create1()

        ' The totals must run after Form_Create1, because they read values from every loaded
        ' sheet.
        Call CalculateTotals()

        ' Flg2 is set right after loading, so closing or starting e-Tax, export or print offers a
        ' save even if the user edited nothing.
        Flg2 = True

        Me.PrgBar.Hide()
        Me.TabPage1.Visible = True
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    '   ワークテーブルの初期化
    '------------------------------------------------------------------------------------------------------------------------------
    Private Function Form_Ini() As Boolean

        ' Starts as False, so any exception before the last step leaves the result False and
        ' INI_Form closes the form.
        Form_Ini = False

        Try

            ' All helper calls below share Database2.SharedCommand on this one open connection;
            ' the Finally block closes it whether or not a step fails.
            Database2.OpenConnection()

            ' The creation statements run before any seeding routine, and the seeding order below
            ' is kept as written, since each helper reuses the same command and its parameter
            ' collection.
            Call CreateWorkTables(Database2.SharedCommand)

            Call PrgBar.Increment(1)

            Call Form_Ini_ZEI_KBN_GET(Database2.SharedCommand)
            Call InitWorkTable1(Database2.SharedCommand)
            Call InitWorkTable2(Database2.SharedCommand)
            Call InitWorkTable3(Database2.SharedCommand)

            Call PrgBar.Increment(1)

            Call InitWorkTable4(Database2.SharedCommand)
            Call InitWorkTable5(Database2.SharedCommand)
            Call InitWorkTable6(Database2.SharedCommand)
            Call ComkMaster_第一表インサート(Database2.SharedCommand)
            Call InitWorkTable7(Database2.SharedCommand)
            Call InitWorkTable8(Database2.SharedCommand)

            Call PrgBar.Increment(1)

            Call InitWorkTable9(Database2.SharedCommand)
            Call JigyouSyoriNoInsert(Database2.SharedCommand)

            Call PrgBar.Increment(1)

            Call SummaryTableInit1(Database2.SharedCommand)

            Call PrgBar.Increment(1)

            Call SummaryTableInit2(Database2.SharedCommand)

            ' Each adder is one scalar query converted through ToDecimalOrDefault with 0D as the
            ' fallback, so a missing or null result adds nothing in CalculateTotals.
            m_Extra1 = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "ZŽɪ̮朌圂寭齏ࠨ", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", ""), 0D)
            m_Extra2 = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", ""), 0D)
            m_Extra3 = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", ""), 0D)
            m_Extra4 = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", ""), 0D)

            Call PrgBar.Increment(1)

            Form_Ini = True

        Catch oExcept As Exception

            ' The exception is logged and not rethrown; the False result is what tells INI_Form to
            ' close.
            AppHelpers.LogException(oExcept)

        Finally

            Database2.CloseConnection()

        End Try

    End Function

    ''' <summary>
    ''' Runs a fixed sequence of statements on the command it is given. Form_Ini calls it before any
    ''' of the seeding routines.
    ''' </summary>
    Private Sub CreateWorkTables(ByRef oCmd As OleDb.OleDbCommand)
        Call Database2.ExecuteSql(oCmd, "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉")
        Call Database2.ExecuteSql(oCmd, "[ŀɕ潳羟揿ٙ捝膅嬦鳄脉")
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        ' Form_Ini passes Database2.SharedCommand as oCmd, so this statement runs on the same
        ' command and connection as the lines around it.
        Database2.SharedCommand.CommandText = ""
        Database2.SharedCommand.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
    End Sub

    ' レコードがない場合には初期値をセットする
    Private Sub JigyouSyoriNoInsert(ByRef oCmd As OleDb.OleDbCommand)

        ' Seeds a single row when the table is empty, then rebuilds that row from a second result
        ' set and writes it back with one parameterized statement. The first result set supplies
        ' the row's column layout, and the second supplies a key and an amount per source row.
        Dim Intwk As Integer
        Dim RtMaster2 As OleDb.OleDbDataAdapter
        Dim rtDataSet, rtDataSet2 As DataSet
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠰")
        oCmd.CommandText = ""

        ' ExecuteNonQuery returns the number of affected rows; zero is taken as "no data yet", and
        ' only then is the default row inserted.
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            ' The loop runs exactly once and inserts key 1 with a second value of 0.
            For Intcnt As Integer = 1 To 1
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                ocol.Add("", AppHelpers.ValueOrDbNull(0))
                oCmd.ExecuteNonQuery()
            Next
        End If

        ' データアダプタ作成
        RtMaster2 = New OleDb.OleDbDataAdapter(oCmd)
        ' データセット作成
        rtDataSet = Database2.GetDataSet(oCmd, RtMaster2, "")

        ' The first row of the first table is used as a template whose columns are overwritten
        ' below; the seeding above ensures the row exists.
        Dim pDataRow1 As DataRow = rtDataSet.Tables(0).Rows(0)

        rtDataSet2 = Database2.GetDataSet(oCmd, "")

        ' For each source row, a column of pDataRow1 is chosen from that row's key field and
        ' filled with its amount.
        For iRecCount As Integer = 1 To rtDataSet2.Tables(0).Rows.Count
            With rtDataSet2.Tables(0).Rows(iRecCount - 1)
                ' A null flag with a zero amount stores DBNull; any other case stores the amount.
                ' For example, a null flag with amount 0 gives DBNull, a null flag with amount 500
                ' gives 500, and a set flag with amount 0 gives 0.
                If IsDBNull(.Item("秒矬嘌")) AndAlso AppHelpers.ToDecimalOrDefault(.Item("箓偦鏓魌"), 0D) = 0D Then
                    pDataRow1("" & String.Format("", .Item("WŖɀ̰"))) = DBNull.Value
                Else
                    pDataRow1("" & String.Format("", .Item("WŖɀ̰"))) = AppHelpers.ToDecimalOrDefault(.Item("箓偦鏓魌"), 0D)
                End If
            End With
        Next

        ' One long literal statement whose positional placeholders are filled by the loop below,
        ' in column order.
        oCmd.CommandText = " Ĥȷ̳ХԵُܹࠦळ昑烽檑഻ุབྷ၅ᄥሰፂ᐀ᕀᘌ" & ChrW(&H171B) & "᠉" & ChrW(&H197C) & "ᨺ᭴剿" & ChrW(&H2D2B) & "虑ὶ" & ChrW(&H2068) & "ⅴ≬⍾⑱┱♡✅⠄⤂⨌⬋Ⰲⴝ" & ChrW(&H2E77) &
            "⽷づㅹ㉣㍽㑭㕠㙞㜐㡶㥵㩵㭽㱸㵳㹢㼆䀇䄔䈎䌒䐎䔜䘏䝏䠃䥧䩢䭤䱮䵩乬佳倕儗刃匟吁唟嘳圾塼夲婐孓屗嵟幖彝恀愤戧挲搬攰昰朢栭業樥歁汀浆湀潇灎煑爳猷琡甽盟矁磑秜窚篔粲綱纹羱肴膿芦菂蓇藐蛒蟎裒觀請讋資趣躮辨邢醥銨鎷铑闗雿韣飽駣髷鯺鲸鷶麜龟ꂛꆓꊒꎙꒄꗠ꛷" & ChrW(&HA7EE) &
            "꣰ꧬꫴꯦ곩궩껩꾍낌놊늄뎃뒊떕뚏랇뢝릁몛뮅법붘뻖뾘샾쇽싽쏵쓰엻웺잟좝즌쪖쮊첖춄캇쿇킋퇯틪포퓦헡훔ퟋ" &
            ChrW(&HD8AC) & ChrW(&HD9AD) & ChrW(&HDABB) & ChrW(&HDBA7) & ChrW(&HDCB9) & ChrW(&HDDA7) & ChrW(&HDEBB) & ChrW(&HDFB6) &
            ChrW(&HE0F4) & ChrW(&HE1BA) & ChrW(&HE2D8) & ChrW(&HE3DB) & ChrW(&HE4DF) & ChrW(&HE5D7) & ChrW(&HE6CE) & ChrW(&HE7C5) &
            ChrW(&HE8D8) & ChrW(&HE9BD) & ChrW(&HEAB9) & ChrW(&HEBAA) & ChrW(&HECB4) & ChrW(&HEDA8) & ChrW(&HEEB8) & ChrW(&HEFAA) &
            ChrW(&HF0A5) & ChrW(&HF1E5) & ChrW(&HF2AD) & ChrW(&HF3C9) & ChrW(&HF4C8) & ChrW(&HF5CE) & ChrW(&HF638) & ChrW(&HF73F) & ChrW(&HF836) &
            "朗琢שּﱙ﵅﹗ｉYŔȒ͜кԹءܩࠬधਾ" & ChrW(&HB5B) & "ౝൈ๚ཆၚᅈቃጃᑏᔫᘖᜐ" & ChrW(&H181A) & "ᤝᨐᬏᱨᵭṷὫ⁵Ⅻ≿⍲" & ChrW(&H2430) & "╾☄✇⠃⤋⨊⬁Ⱌ" & ChrW(&H2D79) & ChrW(&H2E71) & "⽦へ" & ChrW(&H3164) &
            "㉼㍮㑡㔡㘑㝵㡴㥲㩼㭻㱲㵭㸆㼁䀕䄉䈓䌍䐝䔐䙎䜀䡦䥥䩥䭭䱨䵣乲众倝億刞匂吞唌嘿坿堳套婒孔属嵙幜彃怤愭戳振搱支昣朮桬椢橀歃汇浏湆潍灐然爳猢琼甠盀矒磝禝竕箱粰綶纰羷肾膡苁菃蓑藍蛏蟑裁觌誊评貢趡躩辡邤醯銶鏐铓闀離韾飢駰髻鮻鳷鶓麞龘ꂒꆕꊘꎇꓣꗣꛯꟳ꣭꧳ꫧꯪ겨귦꺌꾏낋놃늂뎉뒔뗲뚋랞뢀릜몄뮖벙뷙뺙뿽샼쇺싴쏳쓺엥욝잛좍즑쪋쮕첅춈컆쾈탮퇭틭폥퓠헫훊" &
            ChrW(&HD7AC) & ChrW(&HD8AB) & ChrW(&HD9BC) & ChrW(&HDAA6) & ChrW(&HDBBA) & ChrW(&HDCA6) & ChrW(&HDDB4) & ChrW(&HDEB7) & ChrW(&HDFF7) &
            ChrW(&HE0BB) & ChrW(&HE1DF) & ChrW(&HE2DA) & ChrW(&HE3DC) & ChrW(&HE4D6) & ChrW(&HE5D1) & ChrW(&HE6C4) & ChrW(&HE7DB) &
            ChrW(&HE8BF) & ChrW(&HE9BB) & ChrW(&HEAAB) & ChrW(&HEBB7) & ChrW(&HECA9) & ChrW(&HEDB7) & ChrW(&HEEAB) & ChrW(&HEFA6) &
            ChrW(&HF0E4) & ChrW(&HF1AA) & ChrW(&HF2C8) & ChrW(&HF3CB) & ChrW(&HF4CF) & ChrW(&HF5C7) & ChrW(&HF63E) & ChrW(&HF735) & ChrW(&HF828) &
            "漏暑ﭚﱄﵘ﹈ｚUĕɝ̹иԾبܯࠦहਖ਼" & ChrW(&HB53) & ChrW(&HC49) & "ൕ็ཙ၉ᅄሂፌᐪᔩᘑ" & ChrW(&H1719) & ChrW(&H181C) & "ᤗᨎ᭩ᱩᵸṪὶ" & ChrW(&H206A) & "ⅸ≳⌳⑿┛☆✀⠊⤍⨀⬟ⱺ" & ChrW(&H2D79) & ChrW(&H2E67) &
            "⽻づㅻ㉯㍢㐠㕮㙴㝷㡳㥻㩺㭱㱬㴋㸅㼖䀈䄔䈌䌞䐑䕑䘁䝥䡤䥢䩬䭫䱢䵽且伕倅儙刃匝名唀噾地塖奕婕孝屘嵓幂弥怡愴戮挲搮攼是杯栣楇橂歄汎浉湌潓瀶焱爣猿琡甿盓矞碜秒窰箳粷綿纶羽肠臇苅菒蓌藐蛐蟂裍覍諅计負趦躠辧邮醱鋐鏕铁闝雿韡飱駼骺鯴鲒鶑麙龑ꂔꆟꊆꏡꓩꗰ꛲" & ChrW(&HA7EE) &
            "ꣲꧠꫫꮫ곧궃꺎꾈낂놅늈뎗듲뗹뚟랃뢝릃몗뮚볘붖뻼뿿샻쇳싲쏹쓤얄욟잎좐즌쪔쮆첉췉캉쿭탬퇪틤폣퓪헵횫" &
            ChrW(&HD7AF) & ChrW(&HD8BD) & ChrW(&HD9A1) & ChrW(&HDABB) & ChrW(&HDBA5) & ChrW(&HDCB5) & ChrW(&HDDB8) & ChrW(&HDEF6) & ChrW(&HDFB8) &
            ChrW(&HE0DE) & ChrW(&HE1DD) & ChrW(&HE2DD) & ChrW(&HE3D5) & ChrW(&HE4D0) & ChrW(&HE5DB) & ChrW(&HE6DA) & ChrW(&HE7BA) &
            ChrW(&HE8BF) & ChrW(&HE9AC) & ChrW(&HEAB6) & ChrW(&HEBAA) & ChrW(&HECB6) & ChrW(&HEDA4) & ChrW(&HEEA7) & ChrW(&HEFE7) &
            ChrW(&HF0AB) & ChrW(&HF1CF) & ChrW(&HF2CA) & ChrW(&HF3CC) & ChrW(&HF4C6) & ChrW(&HF5C1) & ChrW(&HF634) & ChrW(&HF72B) & ChrW(&HF849) &
            "累者קּﱙ﵇﹛ｖ" & ChrW(&H14) & "Śȸ̻пԷخܥ࠸क़" & ChrW(&HA5F) & ChrW(&HB4A) & ChrW(&HC54) & "ൈ๘ཊ၅ᄅቍጩᐨᔮᘘᜟ᠖ᤉᩯ᭯ᱹᵥṷὩ⁹ⅴ∲⍼␚┙☁✉⠌⤇⨞⭾Ɀ" & ChrW(&H2D68) & ChrW(&H2E7A) &
            "⽦ぺㅨ㉣㌣㑯㔋㙶㝰㡺㥽㩰㭯㰍㴏㸗㼋䀕䄋䈟䌒䑐䔞䙤䝧䡣䥫䩪䭡䱼䴜丟伆倘億刜匎吁啁嘱坕塔奒婜孛屒嵍帣弯怵愩戳挭搽攰普朠框楅橅歍汈浃湒漳瀵焤爾猢琾"
        ' Clearing removes parameters left over from the seeding insert; OleDb binds parameters by
        ' position, so stale entries would shift every value.
        ocol.Clear()

        ' One parameter per column of pDataRow1 in column order, so the statement's placeholder
        ' count and order must match the table's columns exactly.
        For Intcnt As Integer = 1 To pDataRow1.Table.Columns.Count
            ocol.Add("", AppHelpers.ValueOrDbNull(pDataRow1(Intcnt - 1)))
        Next

        oCmd.ExecuteNonQuery()

    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    '　税区分の初期値をセットする
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub Form_Ini_ZEI_KBN_GET(ByRef oCmd As System.Data.OleDb.OleDbCommand)

        Dim PstrKbn As String
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠳")
        oCmd.CommandText = ""

        ' The same empty-table test as the other seeders: only when the statement affects zero
        ' rows are the sixteen default rows, keyed 0 to 15, inserted.
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            ' Each key gets a class string by range: key 0 gets the first value, keys 1 to 9 the
            ' second, keys 10 to 12 the third and keys 13 to 15 the fourth. For example, key 11
            ' gets the third value.
            For Intcnt = 0 To 15
                Select Case Intcnt
                    Case 0
                        PstrKbn = "牻檋"
                    Case 1 To 9
                        PstrKbn = ""
                    Case 10 To 12
                        PstrKbn = "牽檉枿褬"
                    Case 13 To 15
                        PstrKbn = "畘琠火䷗"
                    Case Else
                End Select
                ' Both parameters are rebuilt on each pass, so each insert carries only its own
                ' key and class string.
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                ocol.Add("", AppHelpers.ValueOrDbNull(PstrKbn))
                oCmd.ExecuteNonQuery()
            Next
        End If

        ' These three statements run on every load, whether or not the table was just seeded.
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Seeds keys 1 to 3, one parameter each, when the test statement affects zero rows; an
    ''' existing table is left as it is.
    ''' </summary>
    Private Sub InitWorkTable1(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠲")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 3
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Seeds keys 1 to 14 when the test statement affects zero rows.
    ''' </summary>
    Private Sub InitWorkTable2(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠵")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 14
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Seeds keys 1 to 4 when the test statement affects zero rows.
    ''' </summary>
    Private Sub InitWorkTable3(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠴")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 4
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Seeds keys 1 to 4 when the test statement affects zero rows, like InitWorkTable3 but for its
    ''' own table.
    ''' </summary>
    Private Sub InitWorkTable4(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠷")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 4
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs its statements without any seeding; the affected-row count is read but not used.
    ''' </summary>
    Private Sub InitWorkTable5(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠶")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Seeds keys 0 to 2, not 1 to 3, when the test statement affects zero rows.
    ''' </summary>
    Private Sub InitWorkTable6(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠹")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 0 To 2
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Inserts one default row, key 1, only when the test statement affects zero rows. The row
    ''' takes 13 positional parameters in order: the key, nine zeros, two DBNull values and a final
    ''' zero.
    ''' </summary>
    Private Sub ComkMaster_第一表インサート(ByRef oCmd As OleDb.OleDbCommand)

        Dim Wk_Drws As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "^Ńɘ潼羒揼ِݝ࠸")
        oCmd.CommandText = ""
        Wk_Drws = oCmd.ExecuteNonQuery()

        If Wk_Drws = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 1
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))  'ｷｰ  １から連番
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                ' The eleventh and twelfth parameters are left null rather than zero.
                ocol.Add("", DBNull.Value)
                ocol.Add("", DBNull.Value)
                ocol.Add("", AppHelpers.ValueOrDbNull(0))        '値は全て0でOK
                oCmd.ExecuteNonQuery()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Seeds 24 rows when the table is empty, runs four fixed statements, then writes a pair of
    ''' values derived from two scalar queries and runs three closing statements.
    ''' </summary>
    Private Sub SummaryTableInit1(ByRef oCmd As OleDb.OleDbCommand)
        Dim decValue2, decValue1 As Decimal
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            ' Keys 1 to 24, each with three zero values.
            For Intcnt = 1 To 24
                Dim iVal1 As Integer = 0
                Dim iVal2 As Integer = 0
                Dim iVal3 As Integer = 0
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                ocol.Add("", AppHelpers.ValueOrDbNull(iVal1))
                ocol.Add("", AppHelpers.ValueOrDbNull(iVal2))
                ocol.Add("", AppHelpers.ValueOrDbNull(iVal3))
                oCmd.ExecuteNonQuery()
            Next
        End If

        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()

        ' Both scalars fall back to 0 when the query returns nothing convertible.
        decValue1 = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(oCmd, "Xſɤ̠ѥԨ愚麒授鏚ਨ", "", ""), 0D)
        decValue2 = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(oCmd, "", "", ""), 0D)
        oCmd.CommandText = ""
        ocol.Clear()
        ocol.Add("", AppHelpers.ValueOrDbNull(decValue1))
        ' The second parameter is the running sum of the two scalars. For example, 300 and 50 are
        ' written as 300 and 350.
        ocol.Add("", AppHelpers.ValueOrDbNull(decValue1 + decValue2))
        oCmd.ExecuteNonQuery()

        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same shape as SummaryTableInit1: seeds 24 rows when empty, runs five fixed statements, then
    ''' writes one scalar value back and runs three more.
    ''' </summary>
    Private Sub SummaryTableInit2(ByRef oCmd As OleDb.OleDbCommand)
        Dim decValue As Decimal
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 24
                Dim iVal1 As Integer = 0
                Dim iVal2 As Integer = 0
                Dim iVal3 As Integer = 0
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                ocol.Add("", AppHelpers.ValueOrDbNull(iVal1))
                ocol.Add("", AppHelpers.ValueOrDbNull(iVal2))
                ocol.Add("", AppHelpers.ValueOrDbNull(iVal3))
                oCmd.ExecuteNonQuery()
            Next
        End If

        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()

        ' A single scalar, defaulting to 0, is written as the only parameter of the next
        ' statement.
        decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(oCmd, "", "[ŀɕ潳羟揿ٙ绔绪嬦鳄脉", ""), 0D)
        oCmd.CommandText = ""
        ocol.Clear()
        ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
        oCmd.ExecuteNonQuery()

        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
        oCmd.CommandText = ""
        oCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Seeds keys 1 and 2 when the test statement affects zero rows.
    ''' </summary>
    Private Sub InitWorkTable7(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 2
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Seeds keys 1 and 2 when the test statement affects zero rows.
    ''' </summary>
    Private Sub InitWorkTable8(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 2
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Seeds keys 1 and 2 when the test statement affects zero rows.
    ''' </summary>
    Private Sub InitWorkTable9(ByRef oCmd As OleDb.OleDbCommand)
        Dim Intwk As Integer
        Dim Intcnt As Integer
        Dim ocol As System.Data.OleDb.OleDbParameterCollection
        ocol = oCmd.Parameters

        Call Database2.ExecuteSql(oCmd, "")
        oCmd.CommandText = ""
        Intwk = oCmd.ExecuteNonQuery()
        If Intwk = 0 Then
            oCmd.CommandText = ""
            For Intcnt = 1 To 2
                ocol.Clear()
                ocol.Add("", AppHelpers.ValueOrDbNull(Intcnt))
                oCmd.ExecuteNonQuery()
            Next
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    '　各表の集計
    '------------------------------------------------------------------------------------------------------------------------------
    Public Sub CalculateTotals()
        ' Copies figures from the loaded sheets into frmSub1, derives its summary labels in a
        ' fixed order, then fills and balances the two grids of frmSub5. It is called on load, on
        ' entering tabs 0, 3 and 4, and before every save. Each read goes through
        ' ToDecimalOrDefault, so an empty cell counts as 0.
        frmSub1.Label01.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.GRD1(16, "貭姱鏓魌"), 0D)
        frmSub1.Label02.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.GRD1(16, "涌趸嘊褉"), 0D)
        frmSub1.Label03.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.SecondaryGrid(3, "釓饌"), 0D)
        frmSub1.Label05.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.GRD1(12, "望颕鏓魌"), 0D)
        frmSub1.Label06.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.GRD1(12, "望昨鏓魌"), 0D)
        frmSub1.EntryLabel20.intValue = AppHelpers.ToDecimalOrDefault(_frmSub3.Grid.Columns("忀袅罏边а").FooterText, 0D)
        frmSub1.EntryLabel22.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid(4, "吊謉"), 0D)
        frmSub1.EntryLabel24.intValue = AppHelpers.ToDecimalOrDefault(_frmSub4.AccountGrid2(2, "攬捗驌"), 0D)
        frmSub1.EntryLabel32.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(14, "望颕鏓魌"), 0D)
        frmSub1.EntryLabel33.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(14, "望昨鏓魌"), 0D)
        frmSub1.EntryLabel34.intValue = AppHelpers.ToDecimalOrDefault(_frmSub4.AccountGrid1(2, "對謉"), 0D)
        frmSub1.EntryLabel41.intValue = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid5(4, "吊謉"), 0D)
        frmSub1.EntryLabel42.intValue = _frmSub4.TotalLabel.intValue
        ' Label04 = Label01 + Label02 + Label03, and Label07 = Label04 − Label05 + Label06. For
        ' example, 1000, 200 and 50 in Label04, Label05 and Label06 give Label07 = 850.
        frmSub1.Label04.intValue = frmSub1.Label01.intValue + frmSub1.Label02.intValue + frmSub1.Label03.intValue
        frmSub1.Label07.intValue = frmSub1.Label04.intValue - frmSub1.Label05.intValue + frmSub1.Label06.intValue
        ' The sum of 23 labels, Label08 through Label14 and EntryLabel15 through EntryLabel30,
        ' including EntryLabel20 and EntryLabel22 just copied from the other sheets.
        frmSub1.EntryLabel31.intValue = frmSub1.Label08.intValue + frmSub1.Label09.intValue + frmSub1.Label10.intValue + frmSub1.Label11.intValue +
            frmSub1.Label12.intValue + frmSub1.Label13.intValue + frmSub1.Label14.intValue + frmSub1.EntryLabel15.intValue +
            frmSub1.EntryLabel16.intValue + frmSub1.EntryLabel17.intValue + frmSub1.EntryLabel18.intValue + frmSub1.EntryLabel19.intValue +
            frmSub1.EntryLabel20.intValue + frmSub1.EntryLabel21.intValue + frmSub1.EntryLabel22.intValue + frmSub1.EntryLabel23.intValue +
            frmSub1.EntryLabel24.intValue + frmSub1.EntryLabel25.intValue + frmSub1.EntryLabel26.intValue + frmSub1.EntryLabel27.intValue +
            frmSub1.EntryLabel28.intValue + frmSub1.EntryLabel29.intValue + frmSub1.EntryLabel30.intValue
        ' EntryLabel35 = EntryLabel31 + EntryLabel32 − EntryLabel33 − EntryLabel34, and
        ' EntryLabel36 = Label07 − EntryLabel35.
        frmSub1.EntryLabel35.intValue = frmSub1.EntryLabel31.intValue + frmSub1.EntryLabel32.intValue - frmSub1.EntryLabel33.intValue - frmSub1.EntryLabel34.intValue
        frmSub1.EntryLabel36.intValue = frmSub1.Label07.intValue - frmSub1.EntryLabel35.intValue
        frmSub1.EntryLabel40.intValue = frmSub1.EntryLabel37.intValue + frmSub1.EntryLabel38.intValue + frmSub1.EntryLabel39.intValue
        frmSub1.EntryLabel45.intValue = frmSub1.EntryLabel41.intValue + frmSub1.EntryLabel42.intValue + frmSub1.EntryLabel43.intValue + frmSub1.EntryLabel44.intValue
        ' EntryLabel46 = EntryLabel36 + EntryLabel40 − EntryLabel45, where EntryLabel40 and
        ' EntryLabel45 are the sums on the two lines just above.
        frmSub1.EntryLabel46.intValue = frmSub1.EntryLabel36.intValue + frmSub1.EntryLabel40.intValue - frmSub1.EntryLabel45.intValue
        ' A negative result is clamped to zero before it is handed to the fourth sheet. For
        ' example, EntryLabel46 = −300 gives 0, and 1200 stays 1200.
        _frmSub4.AvailableAmountLabel.intValue = Math.Max(frmSub1.EntryLabel46.intValue, 0D)
        ' Recalculate must run after AvailableAmountLabel is set and before EntryLabel47 is read,
        ' since EntryLabel47 is built from the labels it updates.
        _frmSub4.Recalculate()
        frmSub1.EntryLabel47.intValue = _frmSub4.FirstBracketLabel.intValue + _frmSub4.FeeLabel.intValue
        frmSub1.EntryLabel48.intValue = frmSub1.EntryLabel46.intValue - frmSub1.EntryLabel47.intValue

        Dim decTotal2, decAdjust, decAmount2, decAmount1, decTotal1 As Decimal
        ' decDiff is the difference between two footer totals of the third sheet's grid, so those
        ' footers must already hold current values when this runs.
        Dim decDiff As Decimal = AppHelpers.ToDecimalOrDefault(_frmSub3.Grid.Columns("儚剰躸褊а").FooterText, 0D) - AppHelpers.ToDecimalOrDefault(_frmSub3.Grid.Columns("忀袅罏边а").FooterText, 0D)
        decAdjust = AppHelpers.ToDecimalOrDefault(frmSub2.GRD1(16, "宲侈澊辺"), 0D)
        ' Row 23 of frmSub5.GRD1 gets its first-column value plus the three adders, the footer
        ' difference and the adjustment read from frmSub2, all written into its second column.
        Dim decValue As Decimal = AppHelpers.ToDecimalOrDefault(frmSub5.GRD1(23, "朝颗"), 0D) + m_Extra1 + m_Extra2 + decDiff + decAdjust + m_Extra3
        frmSub5.GRD1(23, "朝昪") = decValue

        decAmount1 = frmSub1.Label05.intValue
        decAmount2 = frmSub1.Label06.intValue
        ' Row 7 mirrors Label05 and Label06 of frmSub1 in the two value columns.
        frmSub5.GRD1(7, "朝颗") = decAmount1
        frmSub5.GRD1(7, "朝昪") = decAmount2

        ' Row 8 gets the sums of rows 0 to 5 of DetailGrid4; row 10 below gets the sums of rows 6
        ' to 13.
        decAmount1 = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(0, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(1, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(2, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(3, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(4, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(5, "望颕鏓魌"), 0D)
        decAmount2 = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(0, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(1, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(2, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(3, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(4, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(5, "望昨鏓魌"), 0D)
        frmSub5.GRD1(8, "朝颗") = decAmount1
        frmSub5.GRD1(8, "朝昪") = decAmount2

        decAmount1 = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(6, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(7, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(8, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(9, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(10, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(11, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(12, "望颕鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(13, "望颕鏓魌"), 0D)
        decAmount2 = AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(6, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(7, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(8, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(9, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(10, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(11, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(12, "望昨鏓魌"), 0D) +
            AppHelpers.ToDecimalOrDefault(frmSub2.DetailGrid4(13, "望昨鏓魌"), 0D)
        frmSub5.GRD1(10, "朝颗") = decAmount1
        frmSub5.GRD1(10, "朝昪") = decAmount2

        ' Row 9 takes two columns from row 2 of the fourth sheet's AccountGrid1.
        decAmount1 = AppHelpers.ToDecimalOrDefault(_frmSub4.AccountGrid1(2, "剈彰米躈鱌"), 0D)
        decAmount2 = AppHelpers.ToDecimalOrDefault(_frmSub4.AccountGrid1(2, "翉彰米躈鱌"), 0D)
        frmSub5.GRD1(9, "朝颗") = decAmount1
        frmSub5.GRD1(9, "朝昪") = decAmount2

        ' Rows 13, 14 and 15 take the same pair of columns from rows 0, 1 and 2 of the third
        ' sheet's DetailGrid.
        decAmount1 = AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(0, "望颕榉駙"), 0D)
        decAmount2 = AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(0, "朮倜其̰"), 0D)
        frmSub5.GRD1(13, "朝颗") = decAmount1
        frmSub5.GRD1(13, "朝昪") = decAmount2

        decAmount1 = AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(1, "望颕榉駙"), 0D)
        decAmount2 = AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(1, "朮倜其̰"), 0D)
        frmSub5.GRD1(14, "朝颗") = decAmount1
        frmSub5.GRD1(14, "朝昪") = decAmount2

        decAmount1 = AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(2, "望颕榉駙"), 0D)
        decAmount2 = AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(2, "朮倜其̰"), 0D)
        frmSub5.GRD1(15, "朝颗") = decAmount1
        frmSub5.GRD1(15, "朝昪") = decAmount2

        decAmount1 = 0D
        decAmount2 = 0D
        ' The footers add all 24 rows, indices 0 to 23, including the row 23 value written above,
        ' so this must follow every row assignment.
        For i As Integer = 1 To 24
            decAmount1 = decAmount1 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD1(i - 1, "朝颗"), 0D)
            decAmount2 = decAmount2 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD1(i - 1, "朝昪"), 0D)
        Next
        frmSub5.GRD1.Columns("朝颗").FooterText = Format(decAmount1, "&ĨȠ̡б")
        frmSub5.GRD1.Columns("朝昪").FooterText = Format(decAmount2, "&ĨȠ̡б")

        ' In frmSub5.GRD2, row 23 takes EntryLabel46 unclamped, and row 13 takes its first column
        ' plus m_Extra4 plus EntryLabel42.
        decValue = frmSub1.EntryLabel46.intValue
        frmSub5.GRD2(23, "朝昪") = decValue
        decValue = AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(13, "朝颗"), 0D) + m_Extra4 + frmSub1.EntryLabel42.intValue
        frmSub5.GRD2(13, "朝昪") = decValue

        decTotal1 = 0D
        decTotal2 = 0D
        For i As Integer = 1 To 24
            decTotal1 = decTotal1 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD1(i - 1, "朝颗"), 0D)
            decTotal2 = decTotal2 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(i - 1, "朝颗"), 0D)
        Next
        ' Row 22 is a balancing row. It is set to the GRD1 column total minus the sum of every
        ' other GRD2 row, so the GRD2 column total equals the GRD1 total. For example, GRD1 totals
        ' 5000 and the other GRD2 rows total 4200, giving row 22 = 800.
        decTotal2 = decTotal2 - AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(22, "朝颗"), 0D)
        frmSub5.GRD2(22, "朝颗") = decTotal1 - decTotal2

        decTotal1 = 0D
        decTotal2 = 0D
        For i As Integer = 1 To 24
            decTotal1 = decTotal1 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD1(i - 1, "朝昪"), 0D)
            decTotal2 = decTotal2 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(i - 1, "朝昪"), 0D)
        Next
        ' The same balancing for the second value column; row 22's old value is subtracted out
        ' first, so a previous result does not feed into the new one.
        decTotal2 = decTotal2 - AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(22, "朝昪"), 0D)
        frmSub5.GRD2(22, "朝昪") = decTotal1 - decTotal2

        ' The GRD2 footers are summed only after both balancing rows are written.
        decAmount1 = 0D
        decAmount2 = 0D
        For i As Integer = 1 To 24
            decAmount1 = decAmount1 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(i - 1, "朝颗"), 0D)
            decAmount2 = decAmount2 + AppHelpers.ToDecimalOrDefault(frmSub5.GRD2(i - 1, "朝昪"), 0D)
        Next
        frmSub5.GRD2.Columns("朝颗").FooterText = Format(decAmount1, "&ĨȠ̡б")
        frmSub5.GRD2.Columns("朝昪").FooterText = Format(decAmount2, "&ĨȠ̡б")
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    '　各表を配置して読み込む
    '------------------------------------------------------------------------------------------------------------------------------
    Private Sub Form_Create1()
        ' Each sheet is embedded only while its Inited is False. It becomes a non-top-level child
        ' of its tab page at the top-left corner; sheets 2 to 4 are also anchored on all sides so
        ' they resize with the tab.
        If Not frmSub1.Inited Then
            frmSub1.TopLevel = False
            TabPage1.Controls.Add(frmSub1)
            frmSub1.Top = 0
            frmSub1.Left = 0
            frmSub1.Show()
        End If
        If Not frmSub2.Inited Then
            frmSub2.TopLevel = False
            Me.TabPage2.Controls.Add(frmSub2)
            frmSub2.Top = 0
            frmSub2.Left = 0
            frmSub2.Show()
            frmSub2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End If
        If Not _frmSub3.Inited Then
            _frmSub3.TopLevel = False
            Me.TabPage3.Controls.Add(_frmSub3)
            _frmSub3.Top = 0
            _frmSub3.Left = 0
            _frmSub3.Show()
            _frmSub3.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End If
        If Not _frmSub4.Inited Then
            _frmSub4.TopLevel = False
            TabPage4.Controls.Add(_frmSub4)
            _frmSub4.Top = 0
            _frmSub4.Left = 0
            _frmSub4.Show()
            _frmSub4.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End If
        If Not frmSub5.Inited Then
            Me.frmSub5.TopLevel = False
            TabPage5.Controls.Add(frmSub5)
            frmSub5.Top = 0
            frmSub5.Left = 0
            frmSub5.Show()
        End If

        ' Every sheet reloads on each call whether or not it was just embedded. The increments 1,
        ' 3, 3 and 2 add up to 9 of the progress bar's 15 steps.
        frmSub1.LoadForm()
        PrgBar.Increment(1)
        frmSub2.Initialize()
        PrgBar.Increment(3)
        _frmSub3.LoadLines()
        PrgBar.Increment(3)
        _frmSub4.LoadData()
        PrgBar.Increment(2)
        frmSub5.LoadForm()
    End Sub

    '各表の保存
    Private Sub SaveSheets()
        ' Each sheet writes its own data, in tab order; WklibQuery runs this after
        ' CalculateTotals, so derived values are saved too.
        frmSub1.SaveValues()
        frmSub2.DB_UPDATE()
        _frmSub3.SaveChanges()
        _frmSub4.SaveAll()
        frmSub5.SaveChanges()
    End Sub

    '------------------------------------------------------------------------------------------------------------------------------
    '　各表の合計を比較する
    '------------------------------------------------------------------------------------------------------------------------------
    Private Function CheckTotals() As Boolean
        Dim intCol As Integer = 0
        Dim grd As UserControl.myC1TrueDBGrid = Nothing
        Dim blnErr() As Boolean
        Dim blnFound As Boolean
        Dim i, j As Integer
        Dim frm As IncomeSummaryForm
        Dim k As Integer

        ' Eight flags, one per grid that can be checked; a True flag marks a mismatch and is later
        ' handed to IncomeSummaryForm.
        blnErr = New Boolean() {False, False, False, False, False, False, False, False}

        ' Flags 0 to 3 compare four of frmSub2's total labels with scalar queries against the
        ' database.
        If frmSub2.TotalLabel04.intValue <> AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("", "^Ńɘ潼羒揼ِݝ࠳", ""), 0D) Then blnErr(0) = True
        If frmSub2.TotalLabel02.intValue <> AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("", "^Ńɘ潼羒揼ِݝ࠲", ""), 0D) Then blnErr(1) = True
        If frmSub2.TotalLabel01.intValue <> AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("", "^Ńɘ潼羒揼ِݝ࠴", ""), 0D) Then blnErr(2) = True
        If frmSub2.TotalLabel03.intValue <> AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("", "^Ńɘ潼羒揼ِݝ࠷", ""), 0D) Then blnErr(3) = True

        ' Flag 4 is raised if, in any of rows 0 to 2 of the third sheet's DetailGrid, the two
        ' compared columns differ.
        For i = 1 To 3
            If AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(i - 1, "未影岢縗埔媖"), 0D) <> AppHelpers.ToDecimalOrDefault(_frmSub3.DetailGrid(i - 1, "凼簈尷縗埔媖"), 0D) Then blnErr(4) = True
        Next

        ' Flags 5 and 6 compare the fourth sheet's two total labels with scalar queries.
        If Me._frmSub4.TotalLabelFirst.intValue <> AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("Yżɥ̯蒴朕調爫࠱न", "^Ńɘ潼羒揼ِݝ࠹", ""), 0D) Then blnErr(5) = True
        If _frmSub4.TotalLabelSecond.intValue <> AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar("[Ųɫ̭愫杖鹏ܨ", "", ""), 0D) Then blnErr(6) = True

        blnFound = False
        For j = LBound(blnErr, 1) To UBound(blnErr, 1)
            If blnErr(j) Then
                blnFound = True
                Exit For
            End If
        Next

        ' With at least one mismatch, the loop jumps to the first flagged grid only: it selects
        ' the outer tab and, where needed, the sheet's inner tab, then focuses the grid on a fixed
        ' column at row 0.
        If blnFound Then
            For k = LBound(blnErr, 1) To UBound(blnErr, 1)
                If blnErr(k) Then
                    Select Case k
                        Case 0
                            grd = frmSub2.GRD1
                            intCol = 12
                            tabTab1.SelectedIndex = 1
                            frmSub2.tabTab1.SelectedIndex = 0
                        Case 1
                            grd = frmSub2.SecondaryGrid
                            intCol = 2
                            tabTab1.SelectedIndex = 1
                            frmSub2.tabTab1.SelectedIndex = 1
                        Case 2
                            grd = frmSub2.DetailGrid
                            intCol = 3
                            tabTab1.SelectedIndex = 1
                            frmSub2.tabTab1.SelectedIndex = 1
                        Case 3
                            grd = frmSub2.DetailGrid5
                            intCol = 5
                            tabTab1.SelectedIndex = 1
                            frmSub2.tabTab1.SelectedIndex = 1
                        Case 4
                            grd = _frmSub3.DetailGrid
                            intCol = 7
                            tabTab1.SelectedIndex = 2
                        Case 5
                            grd = _frmSub4.AccountGrid1
                            intCol = 7
                            tabTab1.SelectedIndex = 3
                            _frmSub4.tabTab1.SelectedIndex = 0
                        Case 6
                            grd = _frmSub4.AccountGrid2
                            intCol = 5
                            tabTab1.SelectedIndex = 3
                            _frmSub4.tabTab1.SelectedIndex = 0
                        Case 7
                            grd = _frmSub4.AccountGrid3
                            intCol = 4
                            tabTab1.SelectedIndex = 3
                            _frmSub4.tabTab1.SelectedIndex = 0
                        Case Else
                    End Select
                    grd.Select()
                    grd.Col = intCol
                    grd.Row = 0
                    Exit For
                End If
            Next

            ' The dialog receives the whole flag array. An OK answer returns False, which stops
            ' WklibQuery before SaveTotals; any other answer falls through to True and the save
            ' goes on.
            frm = New IncomeSummaryForm
            frm._sectionEnabled = blnErr
            If frm.ShowDialog() = DialogResult.OK Then Return False
            frm.Dispose()
            Me.Refresh()
            Me.Cursor = Me.Cursor
        End If

        ' Reached with no mismatches, or when the dialog is closed with something other than OK.
        Return True
    End Function

    '------------------------------------------------------------------------------------------------------------------------------
    '　集計値をDBに書き込む
    '------------------------------------------------------------------------------------------------------------------------------
    Private Function SaveTotals() As Boolean
        Dim trans As OleDb.OleDbTransaction = Nothing
        Dim blnRet As Boolean = False
        ' All summary writes share one transaction on the shared connection, so either every
        ' statement below is committed or none is.
        Try
            Database2.OpenConnection()
            trans = Database2.SharedConnection.BeginTransaction()
            ' The shared command must be enlisted in the transaction before use, because its
            ' statements run on a connection that has an open transaction.
            Database2.SharedCommand.Transaction = trans

            Dim decValue As Decimal
            Dim ocol As System.Data.OleDb.OleDbParameterCollection

            ' Runs one statement per numbered table, i = 1 to 14, using a name formed by appending
            ' i to a fixed prefix; for example, i = 3 appends "3".
            For i As Integer = 1 To 14
                Dim sTable As String = "汿窓擻͑ў" & i.ToString()
                Call Database2.ExecuteSql(Database2.SharedCommand, sTable)
                Database2.SharedCommand.CommandText = "" & sTable & "" & sTable
                Database2.SharedCommand.ExecuteNonQuery()
            Next

            ocol = Database2.SharedCommand.Parameters

            ' Eight read-and-write pairs: each reads one scalar, defaulting to 0, and writes it
            ' back as the only parameter of the next statement.
            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            decValue = AppHelpers.ToDecimalOrDefault(Database2.ExecuteScalar(Database2.SharedCommand, "朝颗", "", ""), 0D)
            Database2.SharedCommand.CommandText = ""
            ocol.Clear()
            ocol.Add("", AppHelpers.ValueOrDbNull(decValue))
            Database2.SharedCommand.ExecuteNonQuery()

            trans.Commit()
            blnRet = True
        Catch oExcept As Exception
            ' trans is still Nothing if opening the connection or beginning the transaction
            ' failed, so there is nothing to roll back in that case.
            If Not IsNothing(trans) Then
                trans.Rollback()
            End If
            AppHelpers.LogException(oExcept)
        Finally
            ' The connection is closed on both success and failure; Form_Ini follows the same
            ' rule.
            Database2.CloseConnection()
        End Try
        Return blnRet
    End Function

    '------------------------------------------------------------------------------------------------------------------------------
    '　集計・保存
    '------------------------------------------------------------------------------------------------------------------------------
    Private Function WklibQuery() As Boolean
        Dim blnRet As Boolean = False
        ' The status label is set during the work and cleared at the end whatever the outcome.
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "百鈶䰮㍥㑘", True)
        Call CalculateTotals()
        ' Sheets are saved before the consistency check, so when the check stops the save, the
        ' sheets' own data is already written and only SaveTotals is skipped.
        Call SaveSheets()
        If CheckTotals() Then
            If SaveTotals() Then
                ' Change flags are cleared only when both the check and the summary transaction
                ' succeed; otherwise Flg2 stays set and the next close prompts again.
                Call ResetUpdated()
                blnRet = True
            End If
        End If
        Call ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        Return blnRet
    End Function

    '更新ﾌﾗｸﾞをクリアする
    Private Sub ResetUpdated()
        ' Clears every sheet's Updated flag together with Flg2; otherwise endcellupdate would set
        ' Flg2 again straight after a successful save.
        frmSub1.Updated = False
        frmSub2.Updated = False
        _frmSub3.Updated = False
        _frmSub4.Updated = False
        frmSub5.Updated = False
        Flg2 = False
    End Sub

    '各表の更新状態を取得する
    Private Sub endcellupdate()
        ' Only ever sets Flg2 to True; it is cleared only by ResetUpdated after a full save.
        If frmSub1.Updated Then Flg2 = True
        If frmSub2.Updated Then Me.Flg2 = True
        If _frmSub3.Updated Then Flg2 = True
        If _frmSub4.Updated Then Flg2 = True
        If frmSub5.Updated Then Flg2 = True
    End Sub

    '各表のGrid編集状態を取得する
    Private Sub begincellupdate()
        ' Rebuilt from False each time, so Flg1 drops as soon as no grid is editing. frmSub1 is
        ' not consulted.
        Flg1 = False
        If frmSub2.GridEdit Then Flg1 = True
        If _frmSub3.GridEdit Then Me.Flg1 = True
        If _frmSub4.GridEdit Then Flg1 = True
        If frmSub5.GridEdit Then Flg1 = True
    End Sub

#End Region

End Class
