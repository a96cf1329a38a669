' Attaches hover help to 49 custom label controls on the expense form, using one ToolTip
' component. InitializeTooltips gathers the labels into a 1-based array and fills a parallel table
' with four text parts per label, some copied from the labels' current captions. A single loop
' then adjusts some rows, builds one caption per label from its parts, and registers it. The
' labels must already exist and carry their final Text before the call, because captions are
' copied at that moment and a later Text change does not reach the tip. Calling the method again
' discards the previous ToolTip and rebuilds every caption.
Partial Public Class ExpenseForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeTooltips()

        ' Indexes run 0 to 49, and slot 0 stays Nothing so that each label's index equals its row
        ' in aryText. The loop below starts at 1, so slot 0 is never read. Enlarging this array
        ' also enlarges aryText, because that table is sized with UBound.
        Dim myLabelList(49) As UserControl.myLabel
        myLabelList(0) = Nothing

        ' Slots 1 to 49 must all hold live controls. The loop hands each one to SetToolTip, and
        ' some rows read its Text, which throws if the slot is Nothing.
        myLabelList(1) = lblName01
        myLabelList(2) = lblName02
        myLabelList(3) = lblName03
        myLabelList(4) = lblName04
        myLabelList(5) = lblName05
        myLabelList(6) = lblName06
        myLabelList(7) = lblName07

        ' Slots 8 to 30 hold the lblKeihi series in order, so lblKeihi01 is slot 8 and lblKeihi23
        ' is slot 30. The row numbers in the Select Case below depend on this placement.
        myLabelList(8) = lblKeihi01
        myLabelList(9) = lblKeihi02
        myLabelList(10) = lblKeihi03
        myLabelList(11) = lblKeihi04
        myLabelList(12) = lblKeihi05
        myLabelList(13) = lblKeihi06
        myLabelList(14) = lblKeihi07
        myLabelList(15) = lblKeihi08
        myLabelList(16) = lblKeihi09
        myLabelList(17) = lblKeihi10
        myLabelList(18) = lblKeihi11
        myLabelList(19) = lblKeihi12
        myLabelList(20) = lblKeihi13
        myLabelList(21) = lblKeihi14
        myLabelList(22) = lblKeihi15
        myLabelList(23) = lblKeihi16
        myLabelList(24) = lblKeihi17
        myLabelList(25) = lblKeihi18
        myLabelList(26) = lblKeihi19
        myLabelList(27) = lblKeihi20
        myLabelList(28) = lblKeihi21
        myLabelList(29) = lblKeihi22
        myLabelList(30) = lblKeihi23

        myLabelList(31) = lblName31
        myLabelList(32) = lblName32
        myLabelList(33) = lblName33
        myLabelList(34) = lblName34
        myLabelList(35) = lblName35
        myLabelList(36) = lblName36
        myLabelList(37) = lblName37

        ' The Kamoku controls sit in slots 38, 39, 43 and 44, between the lblName entries. Rows
        ' 38, 39, 43 and 44 use the same caption-copying pattern as the lblKeihi rows.
        myLabelList(38) = Kamoku05
        myLabelList(39) = Kamoku06
        myLabelList(40) = lblName40
        myLabelList(41) = lblName41
        myLabelList(42) = lblName42

        myLabelList(43) = Kamoku07
        myLabelList(44) = Kamoku08
        myLabelList(45) = lblName45
        myLabelList(46) = lblName46
        myLabelList(47) = lblName47
        myLabelList(48) = lblName48
        myLabelList(49) = lblName49

        ' UBound(myLabelList) is 49, so the table has 50 rows of 4 columns (0 to 3). Column 0 is
        ' the leading part. Column 1 decides whether the label gets any tip. Columns 2 and 3 are
        ' optional trailing parts.
        Dim aryText(UBound(myLabelList), 3) As String
        ' The caption is read once, when the method runs. If the label's Text changes afterwards,
        ' this row keeps the old text.
        aryText(1, 0) = myLabelList(1).Text
        aryText(1, 1) = TextTransformer.TransformAndIntern("")
        aryText(1, 2) = TextTransformer.TransformAndIntern("〇勆卢鋗鱈㕪垆贱㠎")
        aryText(1, 3) = TextTransformer.TransformAndIntern("〇趡嫵鋗鱈㔋㙭匊舉")

        aryText(2, 0) = TextTransformer.TransformAndIntern("宱侍㋾䶏浮梊誺")
        aryText(2, 1) = TextTransformer.TransformAndIntern("")
        aryText(2, 2) = TextTransformer.TransformAndIntern("〇勆卢鋗鱈㕪垆贱㠎")
        aryText(2, 3) = TextTransformer.TransformAndIntern("〇沀躼圎踍㔋㙭匊舉")

        aryText(3, 0) = myLabelList(3).Text
        aryText(3, 1) = TextTransformer.TransformAndIntern("")
        aryText(3, 2) = TextTransformer.TransformAndIntern("〆韖凈剠㑪咆谱㜎")
        aryText(3, 3) = TextTransformer.TransformAndIntern("〉郗驈㌋㑭儊谉")

        aryText(4, 0) = TextTransformer.TransformAndIntern("将謀ȧ̮埋呡韒齏ࠨ")
        aryText(4, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(4, 2) = TextTransformer.TransformAndIntern("")
        aryText(4, 3) = TextTransformer.TransformAndIntern("")

        aryText(5, 0) = TextTransformer.TransformAndIntern("达琨灣㍧泒噿鳞ܥࠬ渜鎔ନ")
        aryText(5, 1) = TextTransformer.TransformAndIntern("")
        aryText(5, 2) = TextTransformer.TransformAndIntern("〇勆卢鋗鱈㕪垆贱㠎")
        aryText(5, 3) = TextTransformer.TransformAndIntern("、昑鮛毖坳鿒㘆㝦㠉飗鉈㬋㱭夊萉")

        aryText(6, 0) = TextTransformer.TransformAndIntern("达琨灣㍧泒噿鳞ܥࠬ渜洩ନ")
        aryText(6, 1) = TextTransformer.TransformAndIntern("")
        aryText(6, 2) = TextTransformer.TransformAndIntern("〇勆卢鋗鱈㕪垆贱㠎")
        aryText(6, 3) = TextTransformer.TransformAndIntern("、昑攦毖坳鿒㘆㝦㠉飗鉈㬋㱭夊萉")

        aryText(7, 0) = TextTransformer.TransformAndIntern("言ħȮ僋啡铒鹏ܨ")
        aryText(7, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(7, 2) = TextTransformer.TransformAndIntern("")
        aryText(7, 3) = TextTransformer.TransformAndIntern("")

        ' Most rows from 8 to 44 follow this pattern: the label's own caption goes in both column
        ' 0 and column 2, and columns 1 and 3 hold shared literals. Column 2 holds the raw
        ' caption, with no transform applied, so the loop can test it to learn whether the label
        ' currently has any text.
        aryText(8, 0) = myLabelList(8).Text
        aryText(8, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(8, 2) = myLabelList(8).Text
        aryText(8, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(9, 0) = myLabelList(9).Text
        aryText(9, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(9, 2) = myLabelList(9).Text
        aryText(9, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(10, 0) = myLabelList(10).Text
        aryText(10, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(10, 2) = myLabelList(10).Text
        aryText(10, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(11, 0) = myLabelList(11).Text
        aryText(11, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(11, 2) = myLabelList(11).Text
        aryText(11, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(12, 0) = myLabelList(12).Text
        aryText(12, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(12, 2) = myLabelList(12).Text
        aryText(12, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(13, 0) = myLabelList(13).Text
        aryText(13, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(13, 2) = myLabelList(13).Text
        aryText(13, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(14, 0) = myLabelList(14).Text
        aryText(14, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(14, 2) = myLabelList(14).Text
        aryText(14, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(15, 0) = myLabelList(15).Text
        aryText(15, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(15, 2) = myLabelList(15).Text
        aryText(15, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(16, 0) = myLabelList(16).Text
        aryText(16, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(16, 2) = myLabelList(16).Text
        aryText(16, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(17, 0) = myLabelList(17).Text
        aryText(17, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(17, 2) = myLabelList(17).Text
        aryText(17, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(18, 0) = myLabelList(18).Text
        aryText(18, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(18, 2) = myLabelList(18).Text
        aryText(18, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(19, 0) = myLabelList(19).Text
        aryText(19, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(19, 2) = myLabelList(19).Text
        aryText(19, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        ' Row 20 takes only its column 0 from the caption, and the rest are literals. Its row is
        ' in the no-action Case below, so these values reach the caption unchanged.
        aryText(20, 0) = myLabelList(20).Text
        aryText(20, 1) = TextTransformer.TransformAndIntern("〆倘兲迂焧図報㜎")
        aryText(20, 2) = TextTransformer.TransformAndIntern("〄漒䶩刘坲覾㙪贋玕㤎")
        aryText(20, 3) = TextTransformer.TransformAndIntern("、ŕ㋧͑寎貋筅讳玐塣鉈㬋㱭夊萉")

        aryText(21, 0) = myLabelList(21).Text
        aryText(21, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(21, 2) = myLabelList(21).Text
        aryText(21, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(22, 0) = myLabelList(22).Text
        aryText(22, 1) = TextTransformer.TransformAndIntern("")
        aryText(22, 2) = TextTransformer.TransformAndIntern("〆韀䲼达㑪咆谱㜎")
        aryText(22, 3) = TextTransformer.TransformAndIntern("〃搣罭魇㐆㕦㘉匎舍㤋㩭弊蘉")

        aryText(23, 0) = myLabelList(23).Text
        aryText(23, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(23, 2) = myLabelList(23).Text
        aryText(23, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(24, 0) = myLabelList(24).Text
        aryText(24, 1) = TextTransformer.TransformAndIntern("")
        aryText(24, 2) = TextTransformer.TransformAndIntern("々嘺䳪㏳裄唙掜㝪妆茱㨎")
        aryText(24, 3) = TextTransformer.TransformAndIntern("〆搨恓魈㐋㕭刊贉")

        aryText(25, 0) = myLabelList(25).Text
        aryText(25, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(25, 2) = myLabelList(25).Text
        aryText(25, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(26, 0) = myLabelList(26).Text
        aryText(26, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(26, 2) = myLabelList(26).Text
        aryText(26, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(27, 0) = myLabelList(27).Text
        aryText(27, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(27, 2) = myLabelList(27).Text
        aryText(27, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(28, 0) = myLabelList(28).Text
        aryText(28, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(28, 2) = myLabelList(28).Text
        aryText(28, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(29, 0) = myLabelList(29).Text
        aryText(29, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(29, 2) = myLabelList(29).Text
        aryText(29, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(30, 0) = myLabelList(30).Text
        aryText(30, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(30, 2) = myLabelList(30).Text
        aryText(30, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(31, 0) = TextTransformer.TransformAndIntern("")
        aryText(31, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(31, 2) = TextTransformer.TransformAndIntern("")
        aryText(31, 3) = TextTransformer.TransformAndIntern("")

        aryText(32, 0) = TextTransformer.TransformAndIntern("")
        aryText(32, 1) = TextTransformer.TransformAndIntern("")
        aryText(32, 2) = TextTransformer.TransformAndIntern("〄躻眫煮䫣尓㙪濙孺㤎")
        aryText(32, 3) = TextTransformer.TransformAndIntern("、昑鮛毖坳鿒㘆㝦㠉飗鉈㬋㱭夊萉")

        aryText(33, 0) = TextTransformer.TransformAndIntern("")
        aryText(33, 1) = TextTransformer.TransformAndIntern("")
        aryText(33, 2) = TextTransformer.TransformAndIntern("〄躻眫煮䫣尓㙪濙孺㤎")
        aryText(33, 3) = TextTransformer.TransformAndIntern("、昑攦毖坳鿒㘆㝦㠉飗鉈㬋㱭夊萉")

        aryText(34, 0) = TextTransformer.TransformAndIntern("絞趪㉛㎆姠㕚夙㝄澖挰硓銫睏㵫躶洓鲹搩")
        aryText(34, 1) = TextTransformer.TransformAndIntern("")
        aryText(34, 2) = TextTransformer.TransformAndIntern("〞暓样㏶癗鲧絃㝧袺欗蚽縭㱪蜋疕㼎")
        aryText(34, 3) = TextTransformer.TransformAndIntern("")

        aryText(35, 0) = TextTransformer.TransformAndIntern("")
        aryText(35, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(35, 2) = TextTransformer.TransformAndIntern("")
        aryText(35, 3) = TextTransformer.TransformAndIntern("")

        aryText(36, 0) = TextTransformer.TransformAndIntern("巪帖鏓魌")
        aryText(36, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(36, 2) = TextTransformer.TransformAndIntern("")
        aryText(36, 3) = TextTransformer.TransformAndIntern("")

        aryText(37, 0) = TextTransformer.TransformAndIntern("貲儛崝屔闗ԥج祳樹न")
        aryText(37, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(37, 2) = TextTransformer.TransformAndIntern("貿儔崐屗闒筲携")
        aryText(37, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        ' Rows 38 and 39 copy the Kamoku captions exactly as the lblKeihi rows do, and the first
        ' Case below lists them for the same treatment.
        aryText(38, 0) = myLabelList(38).Text
        aryText(38, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(38, 2) = myLabelList(38).Text
        aryText(38, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(39, 0) = myLabelList(39).Text
        aryText(39, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(39, 2) = myLabelList(39).Text
        aryText(39, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(40, 0) = TextTransformer.TransformAndIntern("言ħȮ絵昿鵎絋ܨ")
        aryText(40, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(40, 2) = TextTransformer.TransformAndIntern("")
        aryText(40, 3) = TextTransformer.TransformAndIntern("")

        aryText(41, 0) = myLabelList(41).Text
        aryText(41, 1) = TextTransformer.TransformAndIntern("")
        aryText(41, 2) = TextTransformer.TransformAndIntern("〄崋嶛茂祠䬋㙪嚆舱㤎")
        aryText(41, 3) = TextTransformer.TransformAndIntern("〃搣罭魇㐆㕦㘉匎舍㤋㩭弊蘉")

        aryText(42, 0) = TextTransformer.TransformAndIntern("貲儛崝屔闗ԥج祳奧न")
        aryText(42, 1) = TextTransformer.TransformAndIntern("")
        aryText(42, 2) = TextTransformer.TransformAndIntern("〃趴则尟孚铙硷噣遈㥪耋炕㰎")
        aryText(42, 3) = TextTransformer.TransformAndIntern("〟昼屻儈㑣覴嘙堟坚飙瑷婣鑈ൟ㻘ཟ" & ChrW(&H200E))

        ' Rows 43 and 44 also copy their captions into columns 0 and 2, and the loop tests them
        ' just like rows 8 to 19.
        aryText(43, 0) = myLabelList(43).Text
        aryText(43, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(43, 2) = myLabelList(43).Text
        aryText(43, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(44, 0) = myLabelList(44).Text
        aryText(44, 1) = TextTransformer.TransformAndIntern("名僲缊崵㓾昫惼䠟煩")
        aryText(44, 2) = myLabelList(44).Text
        aryText(44, 3) = TextTransformer.TransformAndIntern("箑偠驉㍭倊載")

        aryText(45, 0) = TextTransformer.TransformAndIntern("言ħȮ絵啡鵎絋ܨ")
        aryText(45, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(45, 2) = TextTransformer.TransformAndIntern("")
        aryText(45, 3) = TextTransformer.TransformAndIntern("")

        aryText(46, 0) = TextTransformer.TransformAndIntern("靜荿眿坁癳圬斯酣婋㥫桄咔鷓镌")
        aryText(46, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(46, 2) = TextTransformer.TransformAndIntern("")
        aryText(46, 3) = TextTransformer.TransformAndIntern("")

        aryText(47, 0) = myLabelList(47).Text
        aryText(47, 1) = TextTransformer.TransformAndIntern("")
        aryText(47, 2) = TextTransformer.TransformAndIntern(ChrW(&H3000) & "陟聾瘸偀睰吭撠鹢酈㩪脋瞕㴎")
        aryText(47, 3) = TextTransformer.TransformAndIntern("")

        aryText(48, 0) = TextTransformer.TransformAndIntern("扄应鏓魌")
        aryText(48, 1) = TextTransformer.TransformAndIntern("〉攋瓏褌羔揺㘎")
        aryText(48, 2) = TextTransformer.TransformAndIntern("")
        aryText(48, 3) = TextTransformer.TransformAndIntern("")

        ' Row 49, like rows 1 to 7 and 45 to 48, appears in neither Case list. The loop therefore
        ' uses its table values exactly as filled here.
        aryText(49, 0) = TextTransformer.TransformAndIntern("AĭȠ͊㑸㕓㙵㜒袛簹硋㭤㱪㵉㹪絲征Ⅷ艡是⒔䛒♕➈觓腌")
        aryText(49, 1) = TextTransformer.TransformAndIntern("扈偧傚")
        aryText(49, 2) = TextTransformer.TransformAndIntern("")
        aryText(49, 3) = TextTransformer.TransformAndIntern("")

        ' A Static local in an instance method keeps its value between calls on the same form
        ' instance. That lets a later call find and dispose the ToolTip an earlier call created.
        Static _helpTips As ToolTip = Nothing
        ' The old component is disposed before a new one is made. Without this step, each call
        ' would leave one more ToolTip attached to the same labels, still showing the earlier
        ' captions.
        If IsNothing(_helpTips) = False Then
            _helpTips.Dispose()
            _helpTips = Nothing
        End If
        _helpTips = New ToolTip()
        ' With zero initial and reshow delays, a tip appears as soon as the pointer rests on a
        ' label and switches at once when it moves to the next label.
        _helpTips.InitialDelay = 0
        _helpTips.ReshowDelay = 0
        ' ShowAlways lets tips appear even when the form is not the active window.
        _helpTips.ShowAlways = True
        ' AutoPopDelay is in milliseconds, so 32767 keeps a tip on screen for about 32.8 seconds
        ' before it hides.
        _helpTips.AutoPopDelay = 32767

        ' Runs once per label, from 1 to 49. Each pass finishes its row and registers that label's
        ' tip before moving on.
        For idx = 1 To UBound(myLabelList)
            Select Case idx
                ' These rows hold a raw caption in column 2, except row 37, which holds a literal.
                ' Suppose lblKeihi01 (row 8) has a blank caption at call time: column 2 has length
                ' 0, so column 1 is cleared, and the check further down then gives that label an
                ' empty tip. If the caption is not blank, column 2 is wrapped between the two
                ' transformed pieces instead.
                Case 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 21, 23, 25, 26, 27, 28, 29, 30, 37, 38, 39, 43, 44
                    ' The length is tested before the wrapping. Once wrapped, column 2 would carry
                    ' the added pieces, so the test could no longer show that the caption was
                    ' blank.
                    If aryText(idx, 2).Length = 0 Then
                        aryText(idx, 1) = String.Empty
                    Else
                        aryText(idx, 2) = TextTransformer.TransformAndIntern("」") & aryText(idx, 2) & TextTransformer.TransformAndIntern("")
                    End If
                ' These rows take no action. Their table values go straight to the caption, just
                ' as they do for rows not listed in either Case.
                Case 20, 22, 24, 31, 32, 33, 34, 35, 36, 40, 41, 42
            End Select
            ' A fresh caption starts each pass. It is passed to SetToolTip even when nothing is
            ' appended, so every label receives exactly one SetToolTip call.
            Dim tipText As String = String.Empty
            ' Column 1 gates the whole caption. When it is empty, no part is added, even if
            ' columns 0, 2 or 3 hold text, and the label ends up with an empty tip.
            If aryText(idx, 1).Length <> 0 Then
                tipText += TextTransformer.TransformAndIntern("") & aryText(idx, 0) & TextTransformer.TransformAndIntern("")
                ' Column 1 is placed after column 0, between a transformed separator and a
                ' transformed closing piece.
                tipText += TextTransformer.TransformAndIntern(ChrW(11) & "ďȉ̉㐂㔁") & aryText(idx, 1) & TextTransformer.TransformAndIntern("、")

                ' Column 2 is added only when it has text. Column 3 is checked only inside this
                ' branch, so text in column 3 is dropped whenever column 2 is empty.
                If aryText(idx, 2).Length <> 0 Then
                    tipText += TextTransformer.TransformAndIntern("") & aryText(idx, 2) & TextTransformer.TransformAndIntern("、")
                    If aryText(idx, 3).Length <> 0 Then
                        tipText += TextTransformer.TransformAndIntern("") & aryText(idx, 3) & TextTransformer.TransformAndIntern("、")
                    End If
                End If

                ' A single closing piece ends the caption once, after every part that was added.
                tipText += TextTransformer.TransformAndIntern("")
            End If

            ' Because the ToolTip was just created, this call gives the label its only caption. A
            ' label whose tipText stayed empty gets no visible tip.
            _helpTips.SetToolTip(myLabelList(idx), tipText)

        Next
    End Sub

End Class
