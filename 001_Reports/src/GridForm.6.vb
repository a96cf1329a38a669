' Sets up the form's data grid in one pass. It applies grid-wide behaviour, fonts and sizes, then
' assigns captions and number formats by column position, attaches value lists to two columns,
' sets the input mode for each field, and styles every display column in every split by its data
' field. After that it scales the grid, makes split 0 a one-column pane, hides the first two
' columns in split 1, and turns on per-cell style fetching. The split is inserted before the
' styling loop so that both panes get the heading, footer and width settings; the pane-specific
' visibility changes come afterwards and override them. The grid must already have at least 25
' columns and two display columns per split, because columns are indexed up to 24 and display
' columns by position.
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

#Region " ŠŠŠŠIŠŠŠŠ "
    'ŠŠIŠŠŠŠ
    Private Sub ConfigureGrid()
        ' Users can add and delete rows in place, but cannot move, sort, select or split columns
        ' themselves, so the two-pane layout built further down can only change through this code.
        With Grid
            .AllowAddNew = True      'śiŠĆpŠśŚ
            .AllowDelete = True     '’œŠśŚ
            .AllowColMove = False   'śŚ¶°ÜįŠł­~
            .AllowSort = False      'ąéłŠÓŹ}Žęžśę
            .AllowColSelect = False 'śŚØĐļžĻē­~
            .AllowHorizontalSplit = False    'Ļŗ―Š”Â―[ŠAŠÉ­~
            .AllowVerticalSplit = False      '–ŋ―Š”Â―[ŠAŠÉ­~
            ' Record selectors are turned on for the whole grid here and switched off again for
            ' split 1 near the end, so they show only in the left pane.
            .RecordSelectors = True  '­ņÚśę
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle 'ŠŠŠtŠ[ŠĀŠŠŠL
            .RowDivider.Color = System.Drawing.Color.Black
            .HScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.Automatic
            .VScrollBar.Style = C1.Win.C1TrueDBGrid.ScrollBarStyleEnum.Automatic
            ' With Tab set to grid navigation, Tab moves from cell to cell and WrapCellPointer
            ' carries it from the last cell of a row to the next row; TabAcrossSplits lets it pass
            ' from the left pane into the right one.
            .WrapCellPointer = True
            .TabAction = C1.Win.C1TrueDBGrid.TabActionEnum.GridNavigation
            .TabAcrossSplits = True
            .FlatStyle = C1.Win.C1TrueDBGrid.FlatModeEnum.System 'Õp»Ķ°ŠÜ»ŠX½¸ŠAŠĘžóŠY
            .Font = New System.Drawing.Font _
                ("Ŋŧ ­ž", 11.25!, System.Drawing.FontStyle.Regular)
            .ColumnHeaders = True   'ŠŠŠ}ŠņŠ`ŠFŠbŠN­~
            ' These split 0 heights are set while only one split exists, so the split inserted
            ' later starts from them; split 0's own footer height is reset to -1 further down.
            .Splits.Item(0).ColumnCaptionHeight = 67    'ŠŠŠ}Šģ(Ž­)
            .ColumnFooters = True   'ŠŠŠ[Š^ŠĖ­~
            .Splits.Item(0).ColumnFooterHeight = 23     'ŠŠŠ[Š^ŠĖŠģ­~
            ' The row height matches the footer height, and turning off row sizing keeps every row
            ' at this height.
            .RowHeight = 23         '[ŠķģąÞ
            .Style.VerticalAlignment = C1.Win.C1TrueDBGrid.AlignVertEnum.Center 'Ļ_ŠķŠŠ
            .AllowRowSizing = C1.Win.C1TrueDBGrid.RowSizingEnum.None    '[Šķģ§įŠł­~
            '-------------------------------------------------
            'Ļß[ŠķÉį(śŚ)
            '-------------------------------------------------
            .Columns(1).Caption = StringDecoder.Decode("渔亯匒偸裌瀩" & ChrW(&H604) & "܂㡩㤆师㬄痳㴂畈")
            ' Captions are assigned by column position, not by field name, so any change in the
            ' order of the bound columns moves each caption onto a different field; column 0 is
            ' not touched here.
            .Columns(2).Caption = StringDecoder.Decode("匸匇")
            .Columns(3).Caption = StringDecoder.Decode("儙剱ȉ̉憻槔")
            .Columns(4).Caption = StringDecoder.Decode("牙颭")
            .Columns(5).Caption = StringDecoder.Decode("焧幧ȉ̉装瀢")
            .Columns(6).Caption = StringDecoder.Decode("靤筈凌㍬慲铎")
            .Columns(7).Caption = ""
            .Columns(8).Caption = ""
            .Columns(9).Caption = ""
            .Columns(10).Caption = ""
            .Columns(11).Caption = ""
            .Columns(12).Caption = ""
            .Columns(13).Caption = StringDecoder.Decode("耖琭ȉ̉婶恱")
            .Columns(14).Caption = ""
            .Columns(15).Caption = ""
            .Columns(16).Caption = ""
            .Columns(17).Caption = ""
            .Columns(18).Caption = ""
            .Columns(19).Caption = ""
            .Columns(20).Caption = ""
            .Columns(21).Caption = StringDecoder.Decode("朩彰倅洙鱌")
            .Columns(22).Caption = ""
            .Columns(23).Caption = StringDecoder.Decode("摚袀")
            .Columns(24).Caption = ""
            '-------------------------------------------------
            'Ļ[Šķ°įŠŌÉ(âVČlÆĖŠAšĖļÆĖ)
            '-------------------------------------------------
            Dim Mcol As Integer                                       '[Šķç
            ' Each column's number format is chosen by its index. Indexes 0 to 6 and 23 fall
            ' through without a format being assigned, so they keep whatever format they already
            ' had.
            For Mcol = 0 To .Columns.Count - 1
                Select Case Mcol
                    Case 7                                '[ŠķžÉį
                        .Columns(Mcol).NumberFormat = ""
                    ' These thirteen indexes share one format string, while 14 and the pair 11 and
                    ' 15 each get a format of their own.
                    Case 8, 9, 10, 12, 13, 16, 17, 18, 19, 20, 21, 22, 24       '[ŠķžÉįŠŌŠzŠŠUŠäŠĻķ\ÍÉĖŽâ
                        .Columns(Mcol).NumberFormat = StringDecoder.Decode("&ĨȠ̡б")
                    Case 14              '[ŠķžÉįŠŌŠzŠŠŠŠŠĖŠVŠAÚŠ\ÍÉĖŽâ
                        .Columns(Mcol).NumberFormat = StringDecoder.Decode("5Īȳ̲б")
                    Case 11, 15          'Ōčž­ķ100"0"ŠĖ'
                        .Columns(Mcol).NumberFormat = StringDecoder.Decode("1")
                    Case 23
                End Select
            Next
            '------------------------------------------------
            '[ŠķĖ[Š^ŠĖŠķĪĮ―Š[
            '------------------------------------------------
            .Columns("").FooterText = StringDecoder.Decode("吊謉")
            ' With Translate on, the cell shows an item's display text for its stored value; here
            ' each of the three items stores and shows the same string. Validate rejects any entry
            ' not in the list, and MaxComboItems 3 lets the drop-down show all three items without
            ' scrolling.
            With .Columns(StringDecoder.Decode("匹匄Ȱ")).ValueItems             '[Šķç
                .Translate = True
                .Validate = True
                .MaxComboItems = 3
                .Presentation = C1.Win.C1TrueDBGrid.PresentationEnum.ComboBox
                .Values.Add(New C1.Win.C1TrueDBGrid.ValueItem(StringDecoder.Decode("廸獨"), StringDecoder.Decode("廸獨")))
                .Values.Add(New C1.Win.C1TrueDBGrid.ValueItem(StringDecoder.Decode("辱歝卶"), StringDecoder.Decode("辱歝卶")))
                .Values.Add(New C1.Win.C1TrueDBGrid.ValueItem(StringDecoder.Decode("枟欻灚"), StringDecoder.Decode("枟欻灚")))
            End With
            '-------------------------------------------------
            '[ŠķĖÆŠŲģÞŽâŠĖŠ}ŠX^Ėv
            '-------------------------------------------------
            With .Columns(StringDecoder.Decode("儚剰攜隑а")).ValueItems             '[Šķç
                .Translate = True
                .Validate = False
                .MaxComboItems = 13
                .Presentation = C1.Win.C1TrueDBGrid.PresentationEnum.ComboBox
                'ûŲƒŽæžŦšďŠŲģÞŽâŠĖŠ}ŠX^ĖŽŪÜ·
                For i As Integer = 0 To 12
                    ' Each item stores the bare number as text and displays that number followed
                    ' by a decoded suffix, so for i = 5 the stored value is "5".
                    .Values.Add(New C1.Win.C1TrueDBGrid.ValueItem(i.ToString, i.ToString + StringDecoder.Decode(",ĳȳ")))
                Next
            End With

            '--------------------------------------------------------------------
            'Ļ[ŠķÉįžÉIMEDuk|[Ģ
            '--------------------------------------------------------------------
            .CellImeMode(StringDecoder.Decode("后磲Ȱ")) = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode(StringDecoder.Decode("匹匄Ȱ")) = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode(StringDecoder.Decode("儚剰枺濗а")) = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode(StringDecoder.Decode("牙颭")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("焣幣")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("靡筏Ȱ")) = System.Windows.Forms.ImeMode.Off
            .CellImeMode(StringDecoder.Decode("叓库屷搊а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("望颕榉駙")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("殏婛偰圉")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("埿砊鏒魏а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("耕琬屷晲а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("儛剷熅̰")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("儚剰攜隑а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("晫鄞匜偶а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("剷妓匜偶а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("儚剰躸褊а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("于桩币瘪а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("忀袅罏边а")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode("") = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("朮倜其̰")) = System.Windows.Forms.ImeMode.Disable
            .CellImeMode(StringDecoder.Decode("遪琪Ȱ")) = System.Windows.Forms.ImeMode.Hiragana
            .CellImeMode(StringDecoder.Decode("攽媙凔岖")) = System.Windows.Forms.ImeMode.Disable
            ' This field takes its drop-down from drpList1. The styling loop below clears
            ' AutoDropDown, AutoComplete and DropDownList for it, so the list opens only when
            ' asked for and typed text is not restricted to the list.
            .Columns(StringDecoder.Decode("儚剰枺濗а")).DropDown = Me.drpList1

            'Horizontal Split
            If .Splits.Count = 1 Then
                .InsertHorizontalSplit(0)    'Šģ°ŠŠ[Š]öÉv`F`FbN
            End If

            ' Each split keeps its own DisplayColumns, so every style below has to be applied once
            ' per column in each pane.
            For Each spl As C1.Win.C1TrueDBGrid.Split In .Splits
                For Each colSpArray As C1.Win.C1TrueDBGrid.C1DisplayColumn In spl.DisplayColumns

                    With colSpArray

                        .HeadingStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                        ' Headings are blue with white, centred text. The right and top borders
                        ' are set to zero and HeaderDivider draws the line under the headings.
                        .HeadingStyle.BackColor = System.Drawing.Color.FromArgb(0, 98, 196)
                        .HeadingStyle.ForeColor = System.Drawing.Color.White
                        .HeadingStyle.Borders.Color = System.Drawing.Color.Black
                        .HeadingStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                        .HeadingStyle.Borders.Right = 0
                        .HeadingStyle.Borders.Top = 0
                        .HeaderDivider = True
                        .FooterStyle.Borders.Color = System.Drawing.Color.Black
                        .FooterStyle.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                        .FooterStyle.Borders.Right = 0
                        .FooterDivider = True

                        ' Every field except one literal name gets a blue, white-text, centred
                        ' footer. The next Select always replaces the footer BackColor, so what
                        ' this branch leaves in effect is the white text and the centring.
                        Select Case .DataColumn.DataField
                            Case "ŠŌŠĩŠß"
                            Case Else

                                .FooterStyle.BackColor = System.Drawing.Color.FromArgb(0, 98, 196)
                                .FooterStyle.ForeColor = System.Drawing.Color.White
                                .FooterStyle.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center

                        End Select

                        Select Case .DataColumn.DataField
                            ' The listed fields get a pale green footer and all other fields a
                            ' transparent one. This runs after the previous Select, so it sets the
                            ' final footer background for every column.
                            Case StringDecoder.Decode("望颕榉駙"), StringDecoder.Decode("晫鄞匜偶а"), StringDecoder.Decode("剷妓匜偶а"), StringDecoder.Decode("儚剰躸褊а"), StringDecoder.Decode("忀袅罏边а"), StringDecoder.Decode("朮倜其̰"), "Ūää‹ùŠU", "ŠøŠTŠLŠn"
                                .FooterStyle.BackColor = System.Drawing.Color.FromArgb(204, 255, 204)
                            Case Else
                                .FooterStyle.BackColor = System.Drawing.Color.Transparent
                        End Select

                        ' Column dividers are turned off, and the cell borders draw a left edge of
                        ' 1 with no right edge, so each cell shows a single line on its left side.
                        .ColumnDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
                        .ColumnDivider.Color = System.Drawing.Color.Black
                        .Style.Borders.BorderType = C1.Win.C1TrueDBGrid.BorderTypeEnum.Flat
                        .Style.Borders.Color = System.Drawing.Color.Black
                        .Style.Borders.Right = 0
                        .Style.Borders.Left = 1

                        ' Widths and alignment are chosen by data field; fields that match no case
                        ' keep their current width. The first case hides its field and locks its
                        ' sizing in both panes.
                        Select Case .DataColumn.DataField

                            Case StringDecoder.Decode("严ㅱ騇")
                                .Visible = False
                                .AllowSizing = False
                            Case StringDecoder.Decode("后磲Ȱ")
                                .Width = 115
                            Case StringDecoder.Decode("牙颭"), StringDecoder.Decode("焣幣"), StringDecoder.Decode("殏婛偰圉"), StringDecoder.Decode("耕琬屷晲а")
                                .Width = 40
                                .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            Case StringDecoder.Decode("靡筏Ȱ"), StringDecoder.Decode("叓库屷搊а"), StringDecoder.Decode("于桩币瘪а")
                                .Width = 55
                                .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            Case StringDecoder.Decode("儚剰攜隑а")
                                .Width = 65
                                .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            Case StringDecoder.Decode("匹匄Ȱ")
                                .Width = 70
                                .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                            Case StringDecoder.Decode("儚剰枺濗а"), StringDecoder.Decode("儛剷熅̰")
                                .Width = 85
                                .Style.HorizontalAlignment = C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                                ' These three settings apply only to the two fields of this case;
                                ' one of them is the field given drpList1 above.
                                .AutoDropDown = False
                                .AutoComplete = False
                                .DropDownList = False
                            Case "", StringDecoder.Decode("埿砊鏒魏а"), StringDecoder.Decode("望颕榉駙"), StringDecoder.Decode("晫鄞匜偶а"), StringDecoder.Decode("剷妓匜偶а"), StringDecoder.Decode("儚剰躸褊а"), StringDecoder.Decode("忀袅罏边а"), StringDecoder.Decode("朮倜其̰"), "…šĩ" & ChrW(&H201D) & "Ë", "ŠĄŠ\", StringDecoder.Decode("攽媙凔岖")
                                .Width = 85
                            Case StringDecoder.Decode("遪琪Ȱ")
                                .Width = 93
                        End Select
                    End With
                Next
            Next
            '----------------------------------------------------------------------------------------
            'Horizontal Split
            '----------------------------------------------------------------------------------------
            Grid.ScaleRowCol(AppSettings.RowScale, AppSettings.ColumnScale)
            ' The grid is scaled by the application's row and column factors after the pixel
            ' widths above are set. Split 0 then hides every column except display column 1 and
            ' sizes itself to exactly that one column. ExtendRightColumn stretches that column to
            ' fill the pane, and the footer height of -1 is applied to this split.
            With .Splits(0)
                For Each col2 As C1.Win.C1TrueDBGrid.C1DisplayColumn In .DisplayColumns
                    col2.Visible = False
                    col2.AllowSizing = False
                Next col2

                .DisplayColumns(1).Visible = True
                .SplitSizeMode = C1.Win.C1TrueDBGrid.SizeModeEnum.NumberOfColumns
                .SplitSize = 1
                .AllowHorizontalSizing = True
                .ExtendRightColumn = True
                .ColumnFooterHeight = -1

            End With
            '----------------------------------------------------------------------------------------
            'Vertical Split
            '----------------------------------------------------------------------------------------
            With .Splits(1)
                ' Hiding display columns 0 and 1 in the right pane means column 1 appears only in
                ' the left pane. With record selectors off here, the row selectors show only on
                ' the left.
                .DisplayColumns(0).Visible = False
                .DisplayColumns(1).Visible = False
                .DisplayColumns(0).AllowSizing = False
                .DisplayColumns(1).AllowSizing = False
                .RecordSelectors = False
            End With
            '-------------------------------------------------------
            '[ŠķĖŲūėÉ°ŠķŠÅšðŦŪÉĖĩÄēé­Ū­
            '-------------------------------------------------------

            For Each spl As C1.Win.C1TrueDBGrid.Split In .Splits
                ' FetchStyle makes the grid raise its FetchCellStyle event for each cell of these
                ' columns, which allows styles to be changed cell by cell while the grid is drawn.
                For Each col As C1.Win.C1TrueDBGrid.C1DisplayColumn In spl.DisplayColumns

                    With col
                        .FetchStyle = True
                    End With
                Next col
            Next spl
            ' The grid is redrawn once, after all layout and style settings are in place.
            .Refresh()
        End With
    End Sub

#End Region

End Class
